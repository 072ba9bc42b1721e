''' <summary>
''' A settings dialog for an fvm1000 owner: on Load it labels the controls through set_string and
''' fills them from row 0 of the owner's o_stoarage, and afterwards its event handlers write each
''' edit straight back to that storage or to the owner. Load also adds 32 dataset_fvm1000 rows to
''' the serial-number tab, and their visibility follows the operating mode. Filling the controls
''' fires the same change handlers, so Load saves the storage Status first, sets resistent, and
''' restores both at the end. The date/time button sends the PC clock over the serial bus as two
''' frames.
''' </summary>
Public Class dialog_fvm1000
    Public myowner As fvm1000
    ''' <summary>
    ''' Holds the 32 serial-number rows so that a mode change can show or hide them all together.
    ''' </summary>
    Private mysndatasets As New Collection

    Private Sub tb_bemerkung_TextChanged(sender As Object, e As EventArgs) Handles tb_bemerkung.TextChanged
        ' The remark is copied on every keystroke, but the name is only copied when the text box
        ' loses focus, followed by a tree refresh.
        myowner.bemerkung = tb_bemerkung.Text
    End Sub
    Private Sub tb_bezeichnung_Leave(sender As Object, e As EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub
    Private Sub dialog_fvm1000_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        l_Bezeichnung.Text = set_string(704, "Bezeichnung:")
        l_Bemerkung.Text = set_string(695, "Bemerkung:")
        l_Betriebsmodus.Text = set_string(1272, "Betriebsmodus") & ":"
        l_GrenzVideoAS.Text = set_string(234, "Grenz-Video-AS:")
        l_AnzahlBilder.Text = set_string(1273, "Anzahl Bilder pro Türruf:")
        l_Annahmeverzoegerung.Text = set_string(1274, "Aufnahmeverzögerung:")
        l_weitereBilder.Text = set_string(1497, "weitere Bilder speichern in:")
        l_TimeoutBildwiedergabe.Text = set_string(1275, "Timeout Bildwiedergabe:")
        l_mastercode.Text = set_string(747, "Mastercode:")
        cb_Encryption.Text = set_string(1276, "Bildverschlüsselung") ' Bildverschlüsselung
        cb_SummerWinterTime.Text = set_string(1277, "Sommerzeit automatisch") 'Sommerzeit automatisch
        cb_SMS_Feature.Text = set_string(1278, "Kurzmitteilungen empfangen") 'Kurzmitteilungen empfangen
        l_Kurzmitteilungsgruppe.Text = set_string(1279, "Kurzmitteilungsgruppe:")     'Kurzmitteilungsgruppe:
        l_Datumsformat.Text = set_string(1280, "Datumsformat:") ' Datumsformat:
        b_DatumZeit.Text = set_string(1281, "Datum / Uhrzeit stellen") 'Datum / Uhrzeit stellen

        l_Bezeichnung_SN.Text = set_string(704, "Bezeichnung:").Replace(":", "") ' Bezeichnung:
        l_SN1.Text = set_string(697, "Seriennummer 1") ' Seriennummer 1
        l_SN2.Text = set_string(698, "Seriennummer 2") ' Seriennummer 2

        tp_Allgemein.Text = set_string(913, "Allgemein") ' Allgemein
        tp_Seriennummern.Text = set_string(691, "Seriennummern").Replace(":", "") ' Seriennummern

        cb_prog_ir.Text = set_string(1283, "Programmierung mit IR-Fernbedienung") 'Programmierung mit IR-Fernbedienung


        ' Setting SelectedIndex and Checked below triggers handlers that call set_byte and
        ' set_bit; whatever those writes do to Status is undone by restoring this saved value
        ' after the rows are built.
        Dim mystatus As Char = myowner.o_stoarage.Status

        myowner.o_stoarage.resistent = True ' keine Daten lesen

        cbox_SMS_Group.init(0, 63, "", -1, False)
        cbox_grenzas.init(0, 63, "", -1, False)

        cbox_grenzas.load_my_address(0, 0, myowner.o_stoarage)
        ' The stored byte is capped at 3, so a stored 5 selects index 3. If the index changes, the
        ' mode handler writes the capped value back to byte 1.
        cbox_mode.SelectedIndex = Math.Min(CInt(myowner.o_stoarage.get_byte(0, 1)), 3)
        cbox_pictureseries.init(1, 4, "", -1, False)
        cbox_pictureseries.load_my_address(0, 3, myowner.o_stoarage)
        cbox_picturetimeout.init(1, 30, " sec.", -1, False)
        cbox_picturetimeout.load_my_address(0, 2, myowner.o_stoarage)

        cbox_TimeBetweenPicture.init(1, 20, " sec.", -1, False) ' Zeit zwischen zwei Aufnahmen
        cbox_TimeBetweenPicture.load_my_address(0, 14, myowner.o_stoarage)

        cbox_ShowTimeout.init(5, 90, " sec.", 255, False)
        cbox_ShowTimeout.load_my_address(0, 8, myowner.o_stoarage)
        cbox_SMS_Group.init(0, 63, "", -1, False)
        cbox_SMS_Group.load_my_address(0, 11, myowner.o_stoarage)
        tb_mastercode.load_my_address(0, 21, myowner.o_stoarage)
        cbox_DateLayout.Items.Clear()
        cbox_DateLayout.Items.Add("dd.mm.yyyy")
        cbox_DateLayout.Items.Add("mm.dd.yyyy")
        cbox_DateLayout.Items.Add("yyyy-mm-dd")
        cbox_DateLayout.load_my_address(0, 5, myowner.o_stoarage)

        ' Each flag is bit 0 of its own byte (4, 9, 10 and 13), the same positions that the
        ' CheckedChanged handlers write.
        cb_Encryption.Checked = myowner.o_stoarage.get_bit(0, 4, 0)
        cb_SummerWinterTime.Checked = myowner.o_stoarage.get_bit(0, 9, 0)
        cb_SMS_Feature.Checked = myowner.o_stoarage.get_bit(0, 10, 0)
        cb_prog_ir.Checked = myowner.o_stoarage.get_bit(0, 13, 0)

        ' Rows 0 to 31 are stacked 25 pixels apart from y=25, so row 31 sits at y=800. They are
        ' visible only when the mode index is above 0.
        Dim i As Int16 = 0
        While i <= 31
            Dim myds As New dataset_fvm1000(i, myowner)
            myds.Location = New Point(50, 25 + i * 25)
            tp_Seriennummern.Controls.Add(myds)
            myds.Visible = cbox_mode.SelectedIndex > 0
            mysndatasets.Add(myds)
            i += 1
        End While
        myowner.o_stoarage.Status = mystatus
        myowner.o_stoarage.resistent = False
        form_main.UpdateTree(False)
        ' Filling tb_bemerkung fires TextChanged, which writes the same text back to the owner.
        tb_bezeichnung.Text = CStr(myowner.bezeichung)
        tb_bemerkung.Text = CStr(myowner.bemerkung)

        'Version
        gb_version.Text = set_string(4, "Version") ' Version
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen") ' nicht ausgelesen
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        ' Each bound control gets its label's caption in Tag.
        cbox_mode.Tag = l_Betriebsmodus.Text
        cbox_grenzas.Tag = l_GrenzVideoAS.Text
        cbox_pictureseries.Tag = l_AnzahlBilder.Text
        cbox_picturetimeout.Tag = l_Annahmeverzoegerung.Text
        cbox_ShowTimeout.Tag = l_TimeoutBildwiedergabe.Text
        tb_mastercode.Tag = l_mastercode.Text
        cbox_SMS_Group.Tag = l_Kurzmitteilungsgruppe.Text
        cbox_DateLayout.Tag = l_Datumsformat.Text
        cbox_TimeBetweenPicture.Tag = l_weitereBilder.Text
    End Sub
    Private Sub dialog_fvm1000_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the owner's is_visible flag when the dialog is closed.
        myowner.is_visible = False
    End Sub

    Private Sub cbox_mode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbox_mode.SelectedIndexChanged
        ' Stores the selected index as byte 1, then shows the serial-number rows only for a mode
        ' other than index 0.
        myowner.o_stoarage.set_byte(0, 1, CByte(cbox_mode.SelectedIndex), True)
        For Each tmp As dataset_fvm1000 In mysndatasets
            tmp.Visible = cbox_mode.SelectedIndex > 0
        Next
    End Sub
    Private Sub cb_Encryption_CheckedChanged(sender As Object, e As EventArgs) Handles cb_Encryption.CheckedChanged
        myowner.o_stoarage.set_bit(0, 4, 0, cb_Encryption.Checked)
    End Sub
    Private Sub cb_SummerWinterTime_CheckedChanged(sender As Object, e As EventArgs) Handles cb_SummerWinterTime.CheckedChanged
        myowner.o_stoarage.set_bit(0, 9, 0, cb_SummerWinterTime.Checked)
    End Sub
    Private Sub cb_SMS_Feature_CheckedChanged(sender As Object, e As EventArgs) Handles cb_SMS_Feature.CheckedChanged
        myowner.o_stoarage.set_bit(0, 10, 0, cb_SMS_Feature.Checked)
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles b_DatumZeit.Click
        ' Nothing is sent unless the main form's bus port is open.
        If form_main.SP_Bus.IsOpen Then

            ' The frame is " 6", then the month as one hex digit (11 gives B), the year minus 2000
            ' and the day as two hex digits each (day 5 gives 05), and then "CE".
            SerialPort_senden(" 6" & Hex(Date.Now.Month) & Modul_OBDAVIO.Right("00" & Hex(Date.Now.Year - 2000), 2) & Modul_OBDAVIO.Right("00" & Hex(Date.Now.Day), 2) & "CE")
            Dim values As ULong
            ' The second sits below 256 and the minute times 256 stays below 16384, so the fields
            ' never overlap. For 13:45:30 the value is 30+11520+212992=224542, hex 36D1E; the
            ' largest value, 5FB3B, still fits the five padded digits.
            values = Date.Now.Second + (CInt(Date.Now.Minute) * 256) + (CInt(Date.Now.Hour) * 16384)
            SerialPort_senden(" 6" & Modul_OBDAVIO.Right("00000" & Hex(values), 5) & "CD")
        End If
    End Sub
    Private Sub cb_prog_ir_CheckedChanged(sender As Object, e As EventArgs) Handles cb_prog_ir.CheckedChanged
        myowner.o_stoarage.set_bit(0, 13, 0, cb_prog_ir.Checked)
    End Sub
    Private Sub cbox_pictureseries_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbox_pictureseries.SelectedIndexChanged
        ' Index 0 hides the interval label and box for further pictures; any other index shows
        ' them.
        If (cbox_pictureseries.SelectedIndex = 0) Then
            l_weitereBilder.Visible = False
            cbox_TimeBetweenPicture.Visible = False
        Else
            l_weitereBilder.Visible = True
            cbox_TimeBetweenPicture.Visible = True
        End If
    End Sub

End Class
