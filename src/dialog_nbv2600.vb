' Edits one nbv2600 device's settings, which live in block 0 of the owner's o_stoarage. Bytes 0
' and 1 hold the door-opener and light durations as list indices, and byte 2 holds option flags.
' Bytes 3–6 hold the light-switching protocol as hex values, with matching mask bytes 7–10, and
' twenty serial-number controls are bound from byte 32. Load copies every field into the controls,
' and each change handler writes its control back to storage at once. The protocol box shows
' masked digits as X; Enter records its text, and Leave pads it and writes value and mask only if
' the text changed.
Option Compare Text
Imports System.IO.Ports
Public Class dialog_nbv2600
    Public myowner As nbv2600
    ''' <summary>
    ''' Protocol text as it was when the box gained focus; Leave compares against it so unchanged
    ''' text is not written again.
    ''' </summary>
    Dim oldprotokoll As String
    Private Sub dialog_nbv2600_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ram_status As Char
        ' Status is saved and resistent set before filling the controls, because assigning
        ' SelectedIndex and Checked below fires the change handlers, which write the same values
        ' back; both are restored at the end of Load.
        ram_status = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True

        Label7.Text = set_string(192, "Türöffner-Dauer:")
        Label1.Text = set_string(1591, "Lichtschalt-Dauer:")
        l_protokoll.Text = set_string(1395, "Protokoll")
        l_protokoll2.Text = set_string(1425, "Eingabe von X Stellt eine Variable dar")
        b_readout_protocols.Text = set_string(1619, "Busprotokolle auslesen")
        b_protokoll.Text = set_string(76, "Protokoll eingeben")
        cb_LightRelais.Text = set_string(1620, "Freies Lichtschaltprotokoll")
        Label6.Text = set_string(696, "Bezeichnung:")
        Label8.Text = set_string(695, "Bemerkung:")

        ' Must run before the SelectedIndex assignments, since an empty item list would reject the
        ' stored index.
        dialog_init()

        cb_tdauer.SelectedIndex = myowner.o_stoarage.get_byte(0, 0)
        cb_ldauer.SelectedIndex = myowner.o_stoarage.get_byte(0, 1)
        Dim b_menge As String = ""
        Dim b_data As String = ""
        Dim l_bits As Integer
        ' Bit 6 of byte 2 selects an 8-digit protocol (4 bytes) over a 4-digit one (2 bytes).
        If (myowner.o_stoarage.get_bit(0, 2, 6)) Then
            l_bits = 8
        Else
            l_bits = 4
        End If
        Dim i As Integer
        ' i is always even, so i / 2 lands on whole byte offsets: for 4 digits this reads value
        ' bytes 3 and 4 and mask bytes 7 and 8.
        For i = 0 To l_bits - 1 Step 2
            b_menge += myowner.o_stoarage.get_byte_hex(0, 3 + i / 2)
            b_data += myowner.o_stoarage.get_byte_hex(0, 7 + i / 2)
        Next
        Dim y As Integer
        ' Any mask digit other than F marks that digit as variable; with Option Compare Text, "f"
        ' also counts as F. Example: value 12 34 with mask FF 00 is shown as "12XX".
        For y = 0 To l_bits - 1
            If (b_data(y) <> "F") Then
                b_menge = b_menge.Substring(0, y) + "X" + b_menge.Substring(y + 1)
            End If
        Next

        tb_lichtschaltprotokoll.Text = b_menge
        cb_LightRelais.Checked = myowner.o_stoarage.get_bit(0, 2, 5)
        l_protokoll.Visible = cb_LightRelais.Checked
        l_protokoll2.Visible = cb_LightRelais.Checked
        tb_lichtschaltprotokoll.Visible = cb_LightRelais.Checked
        b_protokoll.Visible = cb_LightRelais.Checked

        cb_securityMode.Checked = myowner.o_stoarage.get_bit(0, 2, 7)

        Dim i2 As Integer
        ' First ten entries form a left column 30 px apart; from index 10 the x shifts by 240 and
        ' y moves back 300 to restart at the top. Example: i2 = 12 puts the label at (250, 80),
        ' bound to storage byte 68, with each serial taking 3 bytes.
        For i2 = 0 To 19
            Dim my_num As New seriennummer
            Dim my_label As New Label
            Dim y_pos As Integer
            Dim x_pos As Integer
            my_label.Text = i2 + 1 & ". Seriennummer"
            y_pos = (i2 * 30)
            If i2 > 9 Then
                x_pos = 240
                y_pos += -300
            Else
                x_pos = 0
            End If
            my_label.Location = New Point(10 + x_pos, 20 + y_pos)

            my_num.Location = New Point(120 + x_pos, 20 + y_pos)

            gb_securityMode.Controls.Add(my_label)
            gb_securityMode.Controls.Add(my_num)
            my_num.load_my_address(0, 32 + 3 * i2, myowner.o_stoarage)
            my_num.Tag = my_label.Text

        Next

        gb_securityMode.Visible = cb_securityMode.Checked

        myowner.o_stoarage.Status = ram_status
        myowner.o_stoarage.resistent = False

        form_main.UpdateTree(False)
        tb_bezeichnung.Text = CStr(myowner.bezeichung)
        tb_bemerkung.Text = CStr(myowner.bemerkung)
        gb_version.Text = set_string(4, "Version")
        If Not String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        Else
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        End If
        cb_tdauer.Tag = Label7.Text
        cb_ldauer.Tag = Label1.Text
        tb_lichtschaltprotokoll.Tag = l_protokoll.Text

    End Sub
    ''' <summary>
    ''' The stored byte is the item index. cb_tdauer index n means (n + 1) × 0.5 s, from 0.5 to 128
    ''' s. cb_ldauer index 0 means 0.5 s and index n ≥ 1 means 2n s, up to 510 s; 256 items per list
    ''' fit byte values 0–255.
    ''' </summary>
    Sub dialog_init()
        Dim i As Integer
        For i = 1 To 256
            cb_tdauer.Items.Add(CStr(i * 0.5) + " Sec.")
        Next
        cb_ldauer.Items.Add(CStr(0.5) + " Sec.")
        For i = 1 To 255
            cb_ldauer.Items.Add(CStr(i * 2) + " Sec.")
        Next
    End Sub

    Private Sub cb_tdauer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_tdauer.SelectedIndexChanged
        ' Stores the list index, not a time in seconds.
        myowner.o_stoarage.set_byte(0, 0, cb_tdauer.SelectedIndex, True)
    End Sub

    Private Sub cb_ldauer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ldauer.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 1, cb_ldauer.SelectedIndex, True)
    End Sub

    Private Sub tb_direktprotokoll1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb_lichtschaltprotokoll.KeyPress
        ' Lets through digits, A–F, backspace and X; lowercase x and a–f are swapped for
        ' uppercase; any other key is dropped by setting Handled.
        Select Case Asc(e.KeyChar)
            Case 48 To 57
            Case 65 To 70
            Case 8
            Case 120
                e.KeyChar = ("X")
                Exit Sub
            Case 88
            Case 97
                e.KeyChar = ("A")
                Exit Sub
            Case 98
                e.KeyChar = ("B")
                Exit Sub
            Case 99
                e.KeyChar = ("C")
                Exit Sub
            Case 100
                e.KeyChar = ("D")
                Exit Sub
            Case 101
                e.KeyChar = ("E")
                Exit Sub
            Case 102
                e.KeyChar = ("F")
                Exit Sub
            Case Else
                e.Handled = True
                Exit Sub
        End Select
    End Sub
    Private Sub tb_direktprotokoll1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_lichtschaltprotokoll.Enter
        Dim my_box As TextBox
        my_box = CType(sender, TextBox)
        oldprotokoll = my_box.Text
    End Sub

    Private Sub tb_direktprotokoll1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_lichtschaltprotokoll.Leave
        Dim my_box As TextBox
        Dim i As Short
        my_box = CType(sender, TextBox)
        ' Pads with X to 4 digits, or to 8 once past 4: "123" becomes "123X" and "12345" becomes
        ' "12345XXX".
        While my_box.Text.Length < 4
            my_box.Text += "X"
        End While
        If my_box.Text.Length > 4 Then
            While my_box.Text.Length < 8
                my_box.Text += "X"
            End While
        End If

        If my_box.Text <> oldprotokoll Then
            Dim telegramm1 As String
            Dim telegramm2 As String

            telegramm1 = ""
            telegramm2 = ""
            ' Builds value and mask side by side: X gives 0 in both, and a hex digit gives itself
            ' and F. Example: "12XX" gives "1200" and "FF00".
            For i = 0 To my_box.Text.Length - 1
                If my_box.Text(i) = "X" Then
                    telegramm1 += "0"
                    telegramm2 += "0"

                Else
                    telegramm1 += my_box.Text(i)
                    telegramm2 += "F"
                End If
            Next
            ' Two characters per byte; a 4-digit protocol writes only bytes 3, 4, 7 and 8 and
            ' leaves bytes 5, 6, 9 and 10 untouched.
            For i = 0 To my_box.Text.Length - 1 Step 2
                myowner.o_stoarage.set_byte(0, 3 + i / 2, CInt("&H" + telegramm1.Substring(i, 2)), True)
                myowner.o_stoarage.set_byte(0, 7 + i / 2, CInt("&H" + telegramm2.Substring(i, 2)), True)
            Next

            ' Records the 8-digit length so Load knows how many bytes to read back.
            myowner.o_stoarage.set_bit(0, 2, 6, telegramm1.Length = 8)

        End If
    End Sub

    Private Sub dialog_nbv2600_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Tells the owner its dialog is no longer shown.
        myowner.is_visible = False
    End Sub

    Private Sub cb_LightRelais_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_LightRelais.CheckedChanged
        ' Bit 5 of byte 2 holds this flag, and the protocol controls follow it the same way Load
        ' sets them.
        myowner.o_stoarage.set_bit(0, 2, 5, cb_LightRelais.Checked)
        l_protokoll.Visible = cb_LightRelais.Checked
        l_protokoll2.Visible = cb_LightRelais.Checked
        tb_lichtschaltprotokoll.Visible = cb_LightRelais.Checked
        b_protokoll.Visible = cb_LightRelais.Checked
    End Sub

    Private Sub cb_securityMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_securityMode.CheckedChanged
        ' Bit 7 of byte 2 holds the security-mode flag, which also shows or hides the
        ' serial-number group.
        myowner.o_stoarage.set_bit(0, 2, 7, cb_securityMode.Checked)
        gb_securityMode.Visible = cb_securityMode.Checked
    End Sub
    Private Sub b_readout_protocols_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_readout_protocols.Click

        ' Reading protocols needs the bus port open; the shared readout dialog is given the owner
        ' before it is shown modally.
        If form_main.SP_Bus.IsOpen Then
            dialog_readout_protocols.myowner = myowner
            dialog_readout_protocols.ShowDialog()
        Else
            MessageBox.Show(set_string(799, "Funktion nur im Online Modus möglich!"))
        End If

    End Sub

    Private Sub b_protokoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_protokoll.Click
        ' The light protocol dialog is handed the text box itself rather than its text, so after
        ' OK the box's current content is what gets padded and stored.
        dialog_light_protocol.tb_melderprotokoll = tb_lichtschaltprotokoll
        Dim vorher As String = tb_lichtschaltprotokoll.Text
        If dialog_light_protocol.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Runs the same padding and storage write as leaving the box, compared with the text
            ' from before the dialog: Mono gives the focus back to the box, whose Enter handler
            ' has already taken the new text.
            oldprotokoll = vorher
            tb_direktprotokoll1_Leave(tb_lichtschaltprotokoll, e)
        End If
    End Sub
End Class
