' The form edits one device's settings, which live in myowner.o_stoarage. On load, it fills the
' controls from bytes and bit fields in row 0 of that storage. Each control's change handler then
' writes its value straight back to the same location. The load is bracketed by raising the
' storage's resistent flag and later restoring its saved Status, because filling the controls
' fires those handlers. Closing the form clears the owner's is_visible flag, and the OSD button
' sends serial commands around a modal preset dialog.
Option Compare Text
Public Class dialog_fbi4500

    Public myowner As Fbi4500Device

    Private Sub dialog_fbi4500_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub dialog_fbi4500_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        l_Bezeichnung.Text = set_string(111, "Bezeichnung:")
        l_Bemerkung.Text = set_string(110, "Bemerkung:")
        l_preselectas1.Text = set_string(1327, "Preset1 AS Adresse")
        l_preselectas2.Text = set_string(1328, "Preset2 AS Adresse")
        l_ubertragungsrate.Text = set_string(1329, "Übertragungsrate")
        l_kamera.Text = set_string(252, "Kamera").Split(" ")(0)
        l_step_sfkt.Text = set_string(1330, "Step Steuerfunktion")
        cb_stop_pen.Text = set_string(1331, "Automatisches Stop Protokoll nach schwenken bzw. neigen")
        cb_stop_zoom.Text = set_string(1332, "Automatisches Stop Protokoll nach zoom")
        l_geschw_kamera.Text = set_string(1333, "Kamerageschwindigkeit")
        l_rs485.Text = set_string(1334, "RS485 Kameraadresse")
        l_stfkt.Text = set_string(52, "Steuerfunktion") & ":"
        b_kamera_osd.Text = set_string(1335, "Kamera OSD Menu")

        ' Status is saved before any control is filled, because setting SelectedIndex, Checked or
        ' Text below raises the change handlers, which write back into storage; the saved value is
        ' put back at the end.
        Dim old_value As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True

        Dim ind As Int16 = 1
        ' Presets are numbered from 1 in the order the controls appear in
        ' GroupBox_Preselect.Controls, counting only those whose ToString contains "US_preselect".
        For Each box As Control In GroupBox_Preselect.Controls

            If box.ToString.Contains("US_preselect") Then
                CType(box, US_preselect).InitializePreset(ind, myowner)
                ind += 1
            End If
        Next

        As_preset_1.init(0, 63, "", -1, False)
        As_preset_1.load_my_address(0, 0, myowner.o_stoarage)

        As_preset_2.init(0, 63, "", -1, False)
        ' This entry is appended after the address entries, so the load code and the selection
        ' handler treat it as index 64.
        As_preset_2.Items.Add("deaktiviert")

        stfk_step.load_my_address(0, 3, myowner.o_stoarage)
        stfk_step.max = 199
        ' The value 239 in the step byte means the image switch key is active, and checking the
        ' box runs its handler, which disables the step field.
        If stfk_step.Text = "239" Then cb_Bildumschalttaste.Checked = True

        'Übertragungsrate
        ind = Bin2Dec(myowner.o_stoarage.get_bits(0, 4, 7, 4))
        If ind < 4 Then
            cbox_uebertragungsrate.SelectedIndex = ind
        End If

        'RS485 kamera
        ind = Bin2Dec(myowner.o_stoarage.get_bits(0, 4, 3, 4))
        If ind < 3 Then
            cbox_kamera.SelectedIndex = ind
        End If

        'Stop Protokoll
        cb_stop_pen.Checked = myowner.o_stoarage.get_bit(0, 5, 0)
        cb_stop_zoom.Checked = myowner.o_stoarage.get_bit(0, 5, 1)

        'Kameragesschwindigkeit
        tb_geschw_kamera.load_my_address(0, 6, myowner.o_stoarage)

        'Kameraadresse
        tb_rs485_kamera.load_my_address(0, 7, myowner.o_stoarage)

        ' When bit 7 of byte 1 is set, the disabled entry is shown; otherwise the byte is clamped,
        ' so 70 shows as 63.
        If myowner.o_stoarage.get_bit(0, 1, 7) Then
            '255 und disable
            As_preset_2.SelectedIndex = 64
        Else
            As_preset_2.SelectedIndex = Math.Min(CType(myowner.o_stoarage.get_byte(0, 1), Int32), 63)
        End If

        myowner.o_stoarage.resistent = False
        myowner.o_stoarage.Status = old_value

        form_main.UpdateTree(False)

        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung

        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        stfk_step.Tag = l_step_sfkt.Text
        tb_geschw_kamera.Tag = l_geschw_kamera.Text
        tb_rs485_kamera.Tag = l_rs485.Text

        As_preset_1.Tag = l_preselectas1.Text
        As_preset_2.Tag = l_preselectas2.Text

        cbox_kamera.Tag = l_kamera.Text
        cbox_uebertragungsrate.Tag = l_ubertragungsrate.Text
    End Sub


    Private Sub As_preset_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles As_preset_2.SelectedIndexChanged
        ' Index 64 writes 255, which sets bit 7 so the next load shows the disabled entry again;
        ' any other index is written as the address itself.
        If As_preset_2.SelectedIndex = 64 Then
            myowner.o_stoarage.set_byte(0, 1, 255, True)
        Else
            myowner.o_stoarage.set_byte(0, 1, CByte(As_preset_2.SelectedIndex), True)
        End If
    End Sub

    Private Sub cbox_uebertragungsrate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_uebertragungsrate.SelectedIndexChanged
        'Übertragungsrate
        myowner.o_stoarage.set_bits(0, 4, 7, Dec2Bin(cbox_uebertragungsrate.SelectedIndex), 4)
    End Sub

    Private Sub cbox_kamera_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_kamera.SelectedIndexChanged
        'Kamera
        myowner.o_stoarage.set_bits(0, 4, 3, Dec2Bin(cbox_kamera.SelectedIndex), 4)
    End Sub

    Private Sub cb_stop_pen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_stop_pen.CheckedChanged
        myowner.o_stoarage.set_bit(0, 5, 0, cb_stop_pen.Checked)
    End Sub

    Private Sub cb_stop_zoom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_stop_zoom.CheckedChanged
        myowner.o_stoarage.set_bit(0, 5, 1, cb_stop_zoom.Checked)
    End Sub

    Private Sub b_kamera_osd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_kamera_osd.Click
        If form_main.SP_Bus.IsOpen Then

            'Join Adress
            SerialPort_senden(" " & "6" & Modul_OBDAVIO.Right("00000" & Hex(CInt(myowner.serialnumber)), 5) & "CC")
            ' The next command goes out 300 ms after the join command.
            System.Threading.Thread.Sleep(300)
            SerialPort_senden(" " & "6" & "800B0CC")
            dialog_preset.Text = b_kamera_osd.Text
            dialog_preset.myowner = myowner
            dialog_preset.ShowDialog(Me)
            ' Runs only after the modal preset dialog closes, sending the same address with D7 to
            ' end the sequence that CC began.
            SerialPort_senden(" " & "6" & Modul_OBDAVIO.Right("00000" & Hex(CInt(myowner.serialnumber)), 5) & "D7")
        Else
            MessageBox.Show(set_string(1326, "Diese Funktion ist nur im Online-Modus möglich"))
        End If
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        ' The name is stored only when focus leaves the box, and the tree is then refreshed,
        ' whereas the remark above is stored on every keystroke.
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub cb_Bildumschalttaste_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_Bildumschalttaste.CheckedChanged
        ' Checking the box locks the step at 239, while unchecking always resets it to 8 rather
        ' than to its earlier value.
        If cb_Bildumschalttaste.Checked Then
            stfk_step.Enabled = False
            stfk_step.Text = "239"
            myowner.o_stoarage.set_byte(0, 3, 239, True)
        Else
            stfk_step.Enabled = True
            stfk_step.Text = "8"
            myowner.o_stoarage.set_byte(0, 3, 8, True)
        End If
    End Sub
End Class
