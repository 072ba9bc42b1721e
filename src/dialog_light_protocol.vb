' A modal dialog that builds or edits a hex protocol string held in a caller's text box,
' tb_melderprotokoll, which the caller must assign before showing. On Shown, the dialog reads any
' existing string back into its radio buttons, address selector and numeric inputs, then enables
' options per the public flags _shortEnabled and lang. Each radio handler shows only the inputs
' its option needs. OK checks the visible inputs, writes the new string and closes; FormClosed
' resets both flags to True. Option Compare Text makes "=" string tests, such as the "41" check
' below, ignore case.
Option Compare Text

Public Class dialog_light_protocol
    ''' <summary>
    ''' Caller-owned target box: read in Shown and overwritten on OK, so it must be set before the
    ''' dialog opens.
    ''' </summary>
    Public tb_melderprotokoll As System.Windows.Forms.TextBox
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Only inputs made visible by the current option are checked, so hidden, empty fields
        ' never block OK.
        If AddressSelector.Visible And AddressSelector.SelectedIndex = -1 Then
            MessageBox.Show(set_string(800, "Bitte geben Sie eine AS-Adresse zwischen 0 und 63 ein!"))

            Exit Sub
        End If
        If SerialNumberInput.Visible And SerialNumberInput.Text.Length = 0 Then
            MessageBox.Show(set_string(801, "Bitte geben Sie eine gülitige Seriennummer von 0 bis 999.999 ein!"))

            Exit Sub
        End If
        If ControlFunctionInput.Visible And ControlFunctionInput.Text.Length = 0 Then
            MessageBox.Show(set_string(802, "Bitte eine Steuerfunktion im Bereich von 0 bis 200 vergeben!"))

            Exit Sub
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Addresses are the selector index plus an offset, written by Hex without padding. The
        ' index range 0 to 63 plus 128 gives 80 to BF, and plus 64 gives 40 to 7F, so the suffix
        ' is always two digits. For example, light with index 5 gives "12" & "85" = "1285". If no
        ' option is checked, the text is left unchanged, but the result is still OK.
        If r_licht.Checked = True Then
            tb_melderprotokoll.Text = "12" & Hex(Me.AddressSelector.SelectedIndex + 128)
        ElseIf DoorOpenerShortRadio.Checked = True Then
            tb_melderprotokoll.Text = "11" & Hex(Me.AddressSelector.SelectedIndex + 128)
        ElseIf r_tueroeffner_lang.Checked = True Then
            ' Shown reads the serial back as the five characters after the first one, in a string
            ' of eight characters, so these long forms rely on get_hex giving that width.
            tb_melderprotokoll.Text = "1" & SerialNumberInput.get_hex() & Hex(Me.AddressSelector.SelectedIndex + 128)
        ElseIf r_internruf.Checked = True Then
            ' The internal call alone uses offset 64. Shown tells it apart from a door call by
            ' whether the last byte is below 128.
            tb_melderprotokoll.Text = "0" & SerialNumberInput.get_hex() & Hex(Me.AddressSelector.SelectedIndex + 64)
        ElseIf r_tuerruf.Checked = True Then
            tb_melderprotokoll.Text = "0" & SerialNumberInput.get_hex() & Hex(Me.AddressSelector.SelectedIndex + 128)
        ElseIf r_steuer.Checked = True Then
            tb_melderprotokoll.Text = "6" & SerialNumberInput.get_hex() & ControlFunctionInput.get_hex()
        ElseIf r_etagenruf.Checked = True Then
            tb_melderprotokoll.Text = "1" & SerialNumberInput.get_hex() & "41"
        End If
        tb_melderprotokoll.Focus()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Both flags are set by the caller before showing and are applied only in Shown. Here
    ''' _shortEnabled gates the two four-character options and lang gates the five long ones.
    ''' </summary>
    Public _shortEnabled As Boolean = True
    Public lang As Boolean = True
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each visibility handler runs on both check and uncheck and doesn't test Checked. It only
    ''' sets the captions and inputs the OK validation and encoding use for its option.
    ''' </summary>
    Private Sub r_tuerruf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_tuerruf.CheckedChanged
        AddressCaption.Text = set_string(225, "AS-Adresse")
        AddressCaption.Visible = True
        AddressSelector.Visible = True
        SerialNumberCaption.Visible = True
        SerialNumberInput.Visible = True
        ControlFunctionCaption.Visible = False
        ControlFunctionInput.Visible = False
    End Sub

    Private Sub r_internruf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_internruf.CheckedChanged
        AddressCaption.Text = set_string(803, "Internadresse")
        AddressCaption.Visible = True
        AddressSelector.Visible = True
        SerialNumberCaption.Visible = True
        SerialNumberInput.Visible = True
        ControlFunctionCaption.Visible = False
        ControlFunctionInput.Visible = False
    End Sub

    Private Sub r_tueroeffner_lang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_tueroeffner_lang.CheckedChanged
        AddressCaption.Text = set_string(225, "AS-Adresse")
        AddressCaption.Visible = True
        AddressSelector.Visible = True
        SerialNumberCaption.Visible = True
        SerialNumberInput.Visible = True
        ControlFunctionCaption.Visible = False
        ControlFunctionInput.Visible = False
    End Sub

    Private Sub r_tueroeffnerkurz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoorOpenerShortRadio.CheckedChanged
        AddressCaption.Text = set_string(225, "AS-Adresse")
        AddressCaption.Visible = True
        AddressSelector.Visible = True
        SerialNumberCaption.Visible = False
        SerialNumberInput.Visible = False
        ControlFunctionCaption.Visible = False
        ControlFunctionInput.Visible = False
    End Sub

    Private Sub r_licht_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_licht.CheckedChanged
        AddressCaption.Text = set_string(225, "AS-Adresse")
        AddressCaption.Visible = True
        AddressSelector.Visible = True
        SerialNumberCaption.Visible = False
        SerialNumberInput.Visible = False
        ControlFunctionCaption.Visible = False
        ControlFunctionInput.Visible = False

    End Sub

    Private Sub r_steuer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_steuer.CheckedChanged
        AddressCaption.Visible = False
        AddressSelector.Visible = False
        SerialNumberCaption.Visible = True
        SerialNumberInput.Visible = True
        ControlFunctionCaption.Visible = True
        ControlFunctionInput.Visible = True
    End Sub

    ''' <summary>
    ''' Each caption gets its text from set_string, passing an id and a default text. The address
    ''' selector is set up for 0 to 63, the range that OK validates and encodes.
    ''' </summary>
    Private Sub dialog_light_protocol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Cancel_Button.Text = set_string(8, "Abbrechen")
        Me.Text = set_string(699, "Sensorprotokoll")
        AddressCaption.Text = set_string(225, "AS-Adresse")
        ControlFunctionCaption.Text = set_string(52, "Steuerfunktion")
        SerialNumberCaption.Text = set_string(59, "Seriennummer")
        OK_Button.Text = set_string(7, "OK")
        r_internruf.Text = set_string(56, "Internruf")
        r_licht.Text = set_string(131, "Lichtfunktion")
        r_steuer.Text = set_string(52, "Steuerfunktion")
        r_tueroeffner_lang.Text = set_string(700, "Türöffnerfunktion lang")
        DoorOpenerShortRadio.Text = set_string(701, "Türöffnerfunktion kurz")
        r_tuerruf.Text = set_string(57, "Türruf")
        r_etagenruf.Text = set_string(58, "Etagenruf")

        AddressSelector.init(0, 63, "", -1, False)
    End Sub

    Private Sub r_etagenruf_CheckedChanged(sender As Object, e As EventArgs) Handles r_etagenruf.CheckedChanged
        AddressCaption.Visible = False
        AddressSelector.Visible = False
        SerialNumberCaption.Visible = True
        SerialNumberInput.Visible = True
        ControlFunctionCaption.Visible = False
        ControlFunctionInput.Visible = False
    End Sub

    ''' <summary>
    ''' Resetting the flags here means a caller that reuses this instance gets every option enabled
    ''' unless it sets them again.
    ''' </summary>
    Private Sub dialog_light_protocol_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        lang = True
        _shortEnabled = True
    End Sub

    Private Sub dialog_light_protocol_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Text containing "X" is not parsed, and the dialog opens with no option restored.
        If tb_melderprotokoll IsNot Nothing AndAlso Not tb_melderprotokoll.Text.Contains("X") Then
            If tb_melderprotokoll.Text.Length = 4 Then   'Kurzrufprotokoll
                If tb_melderprotokoll.Text.StartsWith("11") Then
                    DoorOpenerShortRadio.Checked = True
                    Try
                        ' Val parses the two hex digits after the prefix, and 128 is taken off to
                        ' get the index, so "1285" gives 133 - 128 = 5. Any exception from setting
                        ' the index is swallowed, and the radio stays checked.
                        AddressSelector.SelectedIndex = Val("&H" & tb_melderprotokoll.Text.Substring(2, 2)) - 128
                    Catch ex As Exception
                    End Try

                End If
                If tb_melderprotokoll.Text.StartsWith("12") Then
                    r_licht.Checked = True
                    Try
                        AddressSelector.SelectedIndex = Val("&H" & tb_melderprotokoll.Text.Substring(2, 2)) - 128
                    Catch ex As Exception
                    End Try

                End If
            ElseIf tb_melderprotokoll.Text.Length = 8 Then   'Langprotokoll
                ' Eight-character strings are split as one prefix character, five hex serial
                ' digits and two hex digits for the last byte.
                If tb_melderprotokoll.Text.StartsWith("6") Then
                    r_steuer.Checked = True
                    SerialNumberInput.Text = Convert.ToInt32(tb_melderprotokoll.Text.Substring(1, 5), 16).ToString()
                    ' The control function is restored only within 0 to 200, the range OK asks
                    ' for. Otherwise the input keeps its prior text.
                    If Val("&H" & tb_melderprotokoll.Text.Substring(6, 2)) < 201 Then
                        ControlFunctionInput.Text = Val("&H" & tb_melderprotokoll.Text.Substring(6, 2))
                    End If
                ElseIf tb_melderprotokoll.Text.StartsWith("0") Then
                    Dim serialHex As String = tb_melderprotokoll.Text.Substring(1, 5)
                    SerialNumberInput.Text = Convert.ToInt32(serialHex, 16).ToString()
                    ' For example, "0004D285" gives serial 0x4D2 = 1234 and last byte 0x85 = 133,
                    ' which is at least 128, so it is a door call with index 5. With "45" the last
                    ' byte is 69, which is below 128, so it is an internal call with index 69 - 64
                    ' = 5.
                    If Val("&H" & tb_melderprotokoll.Text.Substring(6, 2)) >= 128 Then
                        Try
                            ' The index is set before the radio is checked, so if setting the
                            ' index throws, no option is selected for this string.
                            AddressSelector.SelectedIndex = Val("&H" & tb_melderprotokoll.Text.Substring(6, 2)) - 128
                            r_tuerruf.Checked = True
                        Catch ex As Exception
                        End Try

                    Else
                        Try
                            AddressSelector.SelectedIndex = Val("&H" & tb_melderprotokoll.Text.Substring(6, 2)) - 64
                            r_internruf.Checked = True
                        Catch ex As Exception
                        End Try

                    End If
                ElseIf tb_melderprotokoll.Text.StartsWith("1") Then
                    SerialNumberInput.Text = Convert.ToInt32(tb_melderprotokoll.Text.Substring(1, 5), 16).ToString()
                    ' A last byte of "41" marks the floor-call form written by OK. Any other last
                    ' byte is read as the long door opener with the +128 address offset.
                    If tb_melderprotokoll.Text.Length = 8 And tb_melderprotokoll.Text.Substring(6, 2) = "41" Then
                        Try
                            r_etagenruf.Checked = True

                        Catch ex As Exception
                        End Try

                    Else

                        Try
                            AddressSelector.SelectedIndex = Val("&H" & tb_melderprotokoll.Text.Substring(6, 2)) - 128
                            r_tueroeffner_lang.Checked = True
                        Catch ex As Exception
                        End Try
                    End If
                End If
            End If
        End If
        ' The flags are applied after restoring, so a restored option can end up checked while its
        ' radio is disabled.
        r_licht.Enabled = _shortEnabled
        DoorOpenerShortRadio.Enabled = _shortEnabled
        r_steuer.Enabled = lang
        r_tueroeffner_lang.Enabled = lang
        r_tuerruf.Enabled = lang
        r_internruf.Enabled = lang
        r_etagenruf.Enabled = lang
    End Sub
End Class
