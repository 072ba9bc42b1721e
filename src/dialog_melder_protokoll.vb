' Lets the user pick a sensor function and its address, serial number or control function, and
' encodes that choice as a hex code in the hexfield held in tb_melderprotokoll. When the dialog is
' shown, it decodes the field's existing code back into the radio buttons and inputs. On OK it
' checks only the visible inputs, rebuilds the code and notifies the field. Each radio button's
' CheckedChanged handler sets which inputs are visible, and that visibility decides both what is
' checked and what is encoded. Option Compare Text makes the = string comparisons here
' case-insensitive.
Option Compare Text

Public Class dialog_melder_protokoll
    ''' <summary>
    ''' Field whose Text is read in Shown and overwritten on OK, so it has to be assigned before OK
    ''' is pressed.
    ''' </summary>
    Public tb_melderprotokoll As hexfield
    ''' <summary>
    ''' When False, Shown disables the light and short door-opener options, which are the two
    ''' four-character codes. lang does the same for the serial-number options.
    ''' </summary>
    Public kurz As Boolean = True
    Public lang As Boolean = True
  
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Each check applies only while its input is visible, so an input hidden for the chosen
        ' function never blocks OK.
        If cb_as.Visible And cb_as.SelectedIndex = -1 Then

            MessageBox.Show(set_string(800, "Bitte geben Sie eine AS-Adresse zwischen 0 und 63 ein!"))
            Exit Sub

        End If

        If tb_sn.Visible And tb_sn.Text.Length = 0 Then

            MessageBox.Show(set_string(801, "Bitte geben Sie eine gülitige Seriennummer von 0 bis 999.999 ein!"))
            Exit Sub

        End If

      

        If tb_sfk.Visible And tb_sfk.Text.Length = 0 Then

            MessageBox.Show(set_string(802, "Bitte eine Steuerfunktion im Bereich von 0 bis 200 vergeben!"))
            Exit Sub

        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK


        ' Address codes add 128 to the index, so 0 to 63 becomes hex 80 to BF, always two digits.
        ' For example, index 5 with light gives "1285".
        If r_licht.Checked Then

            tb_melderprotokoll.Text = "12" & Hex(cb_as.SelectedIndex + 128)

        ElseIf r_tueroeffnerkurz.Checked Then

            tb_melderprotokoll.Text = "11" & Hex(cb_as.SelectedIndex + 128)

        ElseIf r_tueroeffner_lang.Checked Then

            tb_melderprotokoll.Text = "1" & tb_sn.get_hex() & Hex(cb_as.SelectedIndex + 128)

        ElseIf r_internruf.Checked Then

            ' Internal call uses an offset of 64 instead, giving hex 40 to 7F, so index 5 gives
            ' "45". Shown tells the two call types apart by whether this byte is at least 128.
            tb_melderprotokoll.Text = "0" & tb_sn.get_hex() & Hex(cb_as.SelectedIndex + 64)


        ElseIf r_tuerruf.Checked Then

            tb_melderprotokoll.Text = "0" & tb_sn.get_hex() & Hex(cb_as.SelectedIndex + 128)

        ElseIf r_steuer.Checked Then

            ' Control function encodes no address; tb_sfk's hex value takes the final position
            ' instead.
            tb_melderprotokoll.Text = "6" & tb_sn.get_hex() & tb_sfk.get_hex()

        ElseIf r_etagenruf.Checked Then

            ' Floor call ends in a fixed "41". Shown uses this to tell it apart from the long door
            ' opener, which has the same leading "1".
            tb_melderprotokoll.Text = "1" & tb_sn.get_hex() & "41"


        End If

        ' waschanged is called only once the new Text is in place, and focus returns to the field
        ' before the dialog closes.
        tb_melderprotokoll.waschanged()

        tb_melderprotokoll.Focus()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub r_tuerruf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_tuerruf.CheckedChanged
        ' The address label is reset here because the internal-call handler renames it.
        l_as.Text = set_string(225, "AS-Adresse")

        l_as.Visible = True
        cb_as.Visible = True
        l_sn.Visible = True
        tb_sn.Visible = True
        l_sfk.Visible = False
        tb_sfk.Visible = False
    End Sub

    Private Sub r_internruf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_internruf.CheckedChanged

        ' Same layout as door call, but the address box is labelled as an internal address.
        l_as.Text = set_string(803, "Internadresse")

        l_as.Visible = True
        cb_as.Visible = True
        l_sn.Visible = True
        tb_sn.Visible = True
        l_sfk.Visible = False
        tb_sfk.Visible = False
    End Sub

    Private Sub r_tueroeffner_lang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_tueroeffner_lang.CheckedChanged
        l_as.Text = set_string(225, "AS-Adresse")

        l_as.Visible = True
        cb_as.Visible = True
        l_sn.Visible = True
        tb_sn.Visible = True
        l_sfk.Visible = False
        tb_sfk.Visible = False
    End Sub

    Private Sub r_tueroeffnerkurz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_tueroeffnerkurz.CheckedChanged
        l_as.Text = set_string(225, "AS-Adresse")

        l_as.Visible = True
        cb_as.Visible = True
        ' Short door opener and light use only the address, so the serial number is hidden.
        l_sn.Visible = False
        tb_sn.Visible = False
        l_sfk.Visible = False
        tb_sfk.Visible = False

    End Sub

    Private Sub r_licht_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_licht.CheckedChanged
        l_as.Text = set_string(225, "AS-Adresse")

        l_as.Visible = True
        cb_as.Visible = True
        l_sn.Visible = False
        tb_sn.Visible = False
        l_sfk.Visible = False
        tb_sfk.Visible = False

    End Sub

    Private Sub r_steuer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_steuer.CheckedChanged
        ' Control function hides the address, so OK encodes only the serial number and control
        ' function.
        l_as.Visible = False
        cb_as.Visible = False
        l_sn.Visible = True
        tb_sn.Visible = True
        l_sfk.Visible = True
        tb_sfk.Visible = True

    End Sub

    Private Sub dialog_melder_protokoll_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Cancel_Button.Text = set_string(8, "Abbrechen")
        Me.Text = set_string(699, "Sensorprotokoll")
        l_as.Text = set_string(225, "AS-Adresse")
        l_sfk.Text = set_string(52, "Steuerfunktion")
        l_sn.Text = set_string(59, "Seriennummer")
        OK_Button.Text = set_string(7, "OK")
        r_internruf.Text = set_string(56, "Internruf")
        r_licht.Text = set_string(131, "Lichtfunktion")
        r_steuer.Text = set_string(52, "Steuerfunktion")
        r_tueroeffner_lang.Text = set_string(700, "Türöffnerfunktion lang")
        r_tueroeffnerkurz.Text = set_string(701, "Türöffnerfunktion kurz")
        r_tuerruf.Text = set_string(57, "Türruf")
        r_etagenruf.Text = set_string(58, "Etagenruf")

        ' Load runs before Shown, so cb_as is initialised before Shown assigns its SelectedIndex.
        cb_as.init(0, 63, "", -1, False)


    End Sub

    Private Sub r_etagenruf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_etagenruf.CheckedChanged

        l_as.Visible = False
        cb_as.Visible = False
        l_sn.Visible = True
        tb_sn.Visible = True
        l_sfk.Visible = False
        tb_sfk.Visible = False

    End Sub

    Private Sub dialog_melder_protokoll_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Resets both flags, so a reused instance shows every option enabled unless the flags are
        ' set again before it is next shown.
        lang = True
        kurz = True

    End Sub

    Private Sub dialog_melder_protokoll_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Codes containing "X" are not parsed; kurz and lang are applied to the radio buttons
        ' in any case.
        If Not tb_melderprotokoll Is Nothing AndAlso Not (tb_melderprotokoll.Text.Contains("X")) Then
            ' Four-character codes are "11" or "12" plus the address byte. For example, "1285"
            ' gives 0x85 = 133, minus 128, which is index 5. Checking the radio first runs its
            ' handler, which shows the address box.
            If tb_melderprotokoll.Text.Length = 4 Then
                If tb_melderprotokoll.Text.StartsWith("11") Then
                    r_tueroeffnerkurz.Checked = True
                    ' If cb_as rejects the derived index, the exception is ignored and the radio
                    ' button stays checked.
                    Try
                        cb_as.SelectedIndex = Val("&H" & tb_melderprotokoll.Text.Substring(2, 2)) - 128
                    Catch ex As Exception
                       
                    End Try
                End If

                If tb_melderprotokoll.Text.StartsWith("12") Then
                    r_licht.Checked = True
                    Try
                        cb_as.SelectedIndex = Val("&H" & tb_melderprotokoll.Text.Substring(2, 2)) - 128
                    Catch ex As Exception
                       
                    End Try
                End If

            ElseIf tb_melderprotokoll.Text.Length = 8 Then

                ' Eight-character codes consist of a leading digit, five hex digits of serial
                ' number, then a two-digit byte.
                If tb_melderprotokoll.Text.StartsWith("6") Then

                    r_steuer.Checked = True

                    tb_sn.Text = Convert.ToInt32(tb_melderprotokoll.Text.Substring(1, 5), 16).ToString

                    ' A control function of 201 or more is not copied, which keeps to the 0 to 200
                    ' range named in OK's message.
                    If Val("&H" & tb_melderprotokoll.Text.Substring(6, 2)) < 201 Then

                        tb_sfk.Text = (Val("&H" & tb_melderprotokoll.Text.Substring(6, 2)))

                    End If

                ElseIf tb_melderprotokoll.Text.StartsWith("0") Then

                    Dim tmp As String = tb_melderprotokoll.Text.Substring(1, 5)

                    tb_sn.Text = Convert.ToInt32(tmp, 16).ToString

                    ' The byte's range selects the call type. A value of 128 or more is a door
                    ' call (minus 128); anything lower is an internal call (minus 64). For
                    ' example, "45" gives 69 - 64 = 5.
                    If Val("&H" & tb_melderprotokoll.Text.Substring(6, 2)) >= 128 Then

                        Try
                            ' The radio is checked only after SelectedIndex succeeds, so a
                            ' rejected address leaves this call type unchosen.
                            cb_as.SelectedIndex = Val("&H" & tb_melderprotokoll.Text.Substring(6, 2)) - 128
                            r_tuerruf.Checked = True
                        Catch ex As Exception
                            
                        End Try

                    Else

                        Try
                            cb_as.SelectedIndex = Val("&H" & tb_melderprotokoll.Text.Substring(6, 2)) - 64
                            r_internruf.Checked = True
                        Catch ex As Exception
                            
                        End Try

                    End If

                ElseIf tb_melderprotokoll.Text.StartsWith("1") Then

                    tb_sn.Text = Convert.ToInt32(tb_melderprotokoll.Text.Substring(1, 5), 16).ToString

                    ' A trailing "41" marks a floor call. Long door-opener addresses encode as 80
                    ' to BF, so they never produce "41".
                    If tb_melderprotokoll.Text.Length = 8 And tb_melderprotokoll.Text.Substring(6, 2) = "41" Then
                        Try
                            r_etagenruf.Checked = True
                        Catch ex As Exception
                         
                        End Try

                    Else
                        Try
                            cb_as.SelectedIndex = Val("&H" & tb_melderprotokoll.Text.Substring(6, 2)) - 128
                            r_tueroeffner_lang.Checked = True
                        Catch ex As Exception
                         
                        End Try
                    End If

                End If

            End If

        End If

        ' Enabling is applied after decoding, so a decoded option can end up checked while
        ' disabled.
        r_licht.Enabled = kurz
        r_tueroeffnerkurz.Enabled = kurz

        r_steuer.Enabled = lang
        r_tueroeffner_lang.Enabled = lang
        r_tuerruf.Enabled = lang
        r_internruf.Enabled = lang
        r_etagenruf.Enabled = lang

    End Sub
End Class
