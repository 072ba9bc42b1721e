' Lets the user view and edit one BVS30-family device's configuration bits and bytes, which are
' held in the owner's o_stoarage and addressed by byte and bit position. Load fills the controls
' from storage while resistent is set, then restores the storage Status, so that the change
' handlers fired by populating do not leave it altered. After that, each control's change handler
' writes its value straight back to storage. The device name in s_name and fw_version decide which
' controls appear. The filter-mode button and FormClosed send serial commands when the bus port is
' open. Option Compare Text makes the Select Case on s_name in b_switch_bvs_Click
' case-insensitive.
Option Compare Text
Public Class dialog_bvs30
    Public myowner As Bvs30Device
    ''' <summary>
    ''' Tracks the filter mode as this dialog last set it. It starts True, is flipped only by
    ''' b_filtermodus_Click, and is checked on close.
    ''' </summary>
    Dim filteraktiv As Boolean = True

    Private Sub dialog_bvs30_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' If the user switched filter mode off and the port is still open, the dialog sends the
        ' same "DC" command that b_filtermodus_Click sends to switch it back on, so closing does
        ' not leave it off.
        If form_main.SP_Bus.IsOpen = True AndAlso filteraktiv = False Then
            ' The command is " 6" followed by the hex serial number, prefixed with five zeros and
            ' passed through Modul_OBDAVIO.Right with length 5, then "DC". For example, serial
            ' 1234 gives hex "4D2".
            SerialPort_senden(" 6" + Modul_OBDAVIO.Right("00000" + Hex(CInt(myowner.serialnumber)), 5) + "DC")
        End If
        myowner.is_visible = False
    End Sub

    Private Sub dialog_bvs30_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every caption comes from set_string with a text id; the second argument is the German
        ' text passed alongside that id.
        f1_0_199.Text = set_string(647, "Steuerfunktionen 0 - 199")
        f1_200_254.Text = set_string(648, "Steuerfunktionen 200 - 254")
        f1_alleinternrufe.Text = set_string(652, "Alle Internrufe")
        f1_bw.Text = set_string(649, "Funktionen Betreutes Wohnen")
        f1_gfa.Text = set_string(650, "GFA Funktionen")
        f1_tueroeffner.Text = set_string(651, "Türöffnerfunktion")
        F1_tuerrufe.Text = set_string(645, "Türrufe nach AS-Adresse")
        f2_0_199.Text = set_string(647, "Steuerfunktionen 0 - 199")
        f2_200_255.Text = set_string(654, "Steuerfunktionen 200 - 255")
        f2_etagenruf.Text = set_string(58, "Etagenruf")
        f2_internruf.Text = set_string(657, "Internrufe mit Seriennummer (x,x+1,x+2,x+3)")
        f2_licht.Text = set_string(399, "Lichtschaltfunktion")
        f2_tueroeffnerkurz.Text = set_string(656, "Türöffnerfunktion kurz")
        f2_tueroeffnerlang.Text = set_string(655, "Türöffnerfunktion lang")
        f2_tueruf.Text = set_string(658, "Türrufe mit Seriennummer (x,x+1,x+2,x+3)")
        filtermodus.Text = set_string(663, "Filtermodus")
        GroupBox1.Text = set_string(646, "Eingangsfilter vom C Bus zum L Bus")
        GroupBox2.Text = set_string(653, "Ausgangsfilter vom L Bus zum C Bus")
        GroupBox3.Text = set_string(816, "Geräteabfrage am L Bus")
        GroupBox4.Text = set_string(817, "Allgemeine Parameter")
        label_tuer.Text = set_string(666, "Türöffnerzeit:")
        Label1.Text = set_string(659, "AS min. für Eingangsfilter: ")
        Label10.Text = set_string(671, "max. Anzahl Innenstationen")
        Label11.Text = set_string(818, "Aktivierte Optionen werden vom Filter nicht gesperrt")
        Label12.Text = set_string(818, "Aktivierte Optionen werden vom Filter nicht gesperrt")
        Label2.Text = set_string(660, "AS max. für Eingangsfilter: ")
        Label3.Text = set_string(661, "SN für Ausgangsfilter:")
        Label4.Text = set_string(667, "Sprechzeitbegrenzung:")
        Label5.Text = set_string(668, "Intervall Geräteabfrage:")
        Label6.Text = set_string(826, "Bezeichnung:")
        Label7.Text = set_string(670, "max. Anzahl Funktionserweiterungen")
        Label8.Text = set_string(110, "Bemerkung:")
        Label9.Text = set_string(669, "max. Anzahl Türstationen")
        TabPage1.Text = set_string(913, "Allgemein")
        TabPage2.Text = set_string(915, "Eingangsfilter")
        TabPage3.Text = set_string(916, "Ausgangsfilter")
        tastensperre.Text = set_string(662, "Sperre Programmiertaster")
        tuer_ruf.Text = set_string(665, "lange Türöffnerfunktion als Rufprotokoll")
        videorelais.Text = set_string(664, "Videorelais als Lichtschaltrelais")
        b_filtermodus.Text = set_string(1322, "Filtermodus deaktivieren")
        f1_ptz.Text = set_string(1324, "PTZ Steuerung")
        f2_ptz.Text = set_string(1324, "PTZ Steuerung")
        f2_fehlerprotokolle.Text = set_string(1325, "Fehlerprotokolle")
        cb_FehlerprotokolleSenden.Text = set_string(1343, "Fehlerprotokolle senden")
        f1_4xxxxxxx.Text = set_string(1580, "4xxxxxxx Protokolle")
        f2_4xxxxxxx.Text = set_string(1580, "4xxxxxxx Protokolle")


        ' Setting Checked and SelectedIndex below fires the handlers that write into o_stoarage.
        ' Status is saved here and restored at the end of Load, and resistent stays True
        ' meanwhile; cbox_anzahlSNAF_SelectedIndexChanged reads it to skip its label refresh.
        Dim tempstorage As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True
        ' GFA and NBV3210 names are kept as they are. For all other names, bit 2 of byte 8 (the
        ' same bit as videorelais) decides the name: set gives "BVS30:", clear gives "VBVS30:".
        ' The switch button then offers conversion to the other type.
        If myowner.s_name.Contains("GFA") = False And myowner.s_name.Contains("NBV3210") = False Then
            If myowner.o_stoarage.get_bit(0, 8, 2) = True Then
                myowner.s_name = "BVS30:"
                Dim temp_string As String = set_string(1628, "{device1} zu {device2} konfigurieren")
                temp_string = temp_string.Replace("{device1}", "BVS30")
                temp_string = temp_string.Replace("{device2}", "VBVS30")
                b_switch_bvs.Text = temp_string
            Else
                myowner.s_name = "VBVS30:"
                Dim temp_string As String = set_string(1628, "{device1} zu {device2} konfigurieren")
                temp_string = temp_string.Replace("{device1}", "VBVS30")
                temp_string = temp_string.Replace("{device2}", "BVS30")
                b_switch_bvs.Text = temp_string

            End If
        End If

        ' As_min and As_max are initialised for 0 to 63 before bytes 3 and 4 are used as their
        ' indices.
        As_max.init(0, 63)
        As_min.init(0, 63)
        ' Index 0 of these three lists means disabled. Index n (1 to 254) shows n×0.5 s, or n×10 s
        ' for intervall, and the index is stored as the byte. For example, byte 6 shows "3 Sec."
        ' for door time and "60 Sec." for the interval.
        tueroeffnerzeit.Items.Add(set_string(791, "deaktiviert"))
        sprechzeit.Items.Add(set_string(791, "deaktiviert"))
        intervall.Items.Add(set_string(791, "deaktiviert"))


        For i As Integer = 1 To 254
            tueroeffnerzeit.Items.Add(i * 0.5 & " Sec.")
            sprechzeit.Items.Add(i * 0.5 & " Sec.")
            intervall.Items.Add(i * 10 & " Sec.")
        Next
        ' These lists start at 0, so a list index equals the stored count: 0 to 63 door stations,
        ' and 0 to 255 for the other two.
        For i As Integer = 0 To 63
            maxtuer.Items.Add(i)
        Next
        For i As Integer = 0 To 255
            maxinnen.Items.Add(i)
            maxzusatz.Items.Add(i)
        Next


        ' Byte 1 holds the input-filter flags: bit 0 door calls, 1 all intercom calls, 3 door
        ' opener, 4 GFA, 5 assisted living, 6 functions 200–254, 7 functions 0–199. This form
        ' reads and writes no bit 2.
        F1_tuerrufe.Checked = myowner.o_stoarage.get_bit(0, 1, 0)
        f1_alleinternrufe.Checked = myowner.o_stoarage.get_bit(0, 1, 1)
        f1_tueroeffner.Checked = myowner.o_stoarage.get_bit(0, 1, 3)
        f1_gfa.Checked = myowner.o_stoarage.get_bit(0, 1, 4)
        f1_bw.Checked = myowner.o_stoarage.get_bit(0, 1, 5)
        f1_0_199.Checked = myowner.o_stoarage.get_bit(0, 1, 7)
        f1_200_254.Checked = myowner.o_stoarage.get_bit(0, 1, 6)

        ' Byte 2 holds the output-filter flags in the same order, with bit 5 for light switching,
        ' bit 6 for 200–255 and bit 7 for 0–199.
        f2_tueruf.Checked = myowner.o_stoarage.get_bit(0, 2, 0)
        f2_internruf.Checked = myowner.o_stoarage.get_bit(0, 2, 1)
        f2_etagenruf.Checked = myowner.o_stoarage.get_bit(0, 2, 2)
        f2_tueroeffnerkurz.Checked = myowner.o_stoarage.get_bit(0, 2, 3)
        f2_tueroeffnerlang.Checked = myowner.o_stoarage.get_bit(0, 2, 4)
        f2_licht.Checked = myowner.o_stoarage.get_bit(0, 2, 5)
        f2_0_199.Checked = myowner.o_stoarage.get_bit(0, 2, 7)
        f2_200_255.Checked = myowner.o_stoarage.get_bit(0, 2, 6)

        ' Stored bytes are used directly as list indices here and below, so each byte must lie
        ' within the filled range of its list.
        As_min.SelectedIndex = myowner.o_stoarage.get_byte(0, 3)
        As_max.SelectedIndex = myowner.o_stoarage.get_byte(0, 4)

        tastensperre.Checked = myowner.o_stoarage.get_bit(0, 8, 0)
        filtermodus.Checked = myowner.o_stoarage.get_bit(0, 8, 1)
        videorelais.Checked = myowner.o_stoarage.get_bit(0, 8, 2)
        tuer_ruf.Checked = myowner.o_stoarage.get_bit(0, 8, 3)
        cb_FehlerprotokolleSenden.Checked = myowner.o_stoarage.get_bit(0, 8, 4)

        ' GFA and NBV3210 devices hide the door-opener time and the device-query group, and byte 9
        ' is not loaded for them.
        If myowner.s_name.Contains("GFA") = True Or myowner.s_name.Contains("NBV3210") = True Then
            tueroeffnerzeit.Visible = False
            label_tuer.Visible = False
            GroupBox3.Visible = False

        Else
            tueroeffnerzeit.SelectedIndex = myowner.o_stoarage.get_byte(0, 9)
        End If
        ' Index 0 in either list stands for disabled, as set up above.
        sprechzeit.SelectedIndex = myowner.o_stoarage.get_byte(0, 10)
        intervall.SelectedIndex = myowner.o_stoarage.get_byte(0, 11)


        maxtuer.SelectedIndex = myowner.o_stoarage.get_byte(0, 12)
        maxinnen.SelectedIndex = myowner.o_stoarage.get_byte(0, 13)
        maxzusatz.SelectedIndex = myowner.o_stoarage.get_byte(0, 14)

        ' For GFA and NBV3210 from firmware 294, bit 1 of byte 17 and bits 0–1 of byte 18 are
        ' shown as PTZ and error-log options. The key lock is hidden and the filter-mode button is
        ' shown.
        If myowner.s_name.Contains("GFA") = True Or myowner.s_name.Contains("NBV3210") = True Then
            b_switch_bvs.Visible = False
            label_tuer.Visible = False
            tueroeffnerzeit.Visible = False
            videorelais.Visible = False


            If myowner.fw_version >= 294 Then
                f1_ptz.Checked = myowner.o_stoarage.get_bit(0, 17, 1)
                f2_ptz.Checked = myowner.o_stoarage.get_bit(0, 18, 1)
                f2_fehlerprotokolle.Checked = myowner.o_stoarage.get_bit(0, 18, 0)
                f1_ptz.Visible = True
                f2_ptz.Visible = True
                f2_fehlerprotokolle.Visible = True
                tastensperre.Visible = False
                b_filtermodus.Visible = True
            End If

        End If


        ' From firmware 304, the error-log output option is shown for every device name, not only
        ' GFA/NBV3210.
        If myowner.fw_version >= 304 Then
            f2_fehlerprotokolle.Visible = True
            f2_fehlerprotokolle.Checked = myowner.o_stoarage.get_bit(0, 18, 0)
        End If

        ' Any name containing "BVS30" passes this test, which includes "VBVS30". Here byte 17 is a
        ' whole byte (the serial-number range size) and bit 1 of byte 18 is f1_4xxxxxxx. For
        ' GFA/NBV3210 the same positions carry the PTZ flags, so their meaning depends on the
        ' device name.
        If myowner.fw_version >= 306 And (myowner.s_name.Contains("BVS30") = True Or myowner.s_name.Contains("VBVS30") = True) Then
            f2_4xxxxxxx.Visible = True
            f2_4xxxxxxx.Checked = myowner.o_stoarage.get_bit(0, 18, 2)
            f1_4xxxxxxx.Visible = True
            f1_4xxxxxxx.Checked = myowner.o_stoarage.get_bit(0, 18, 1)
            ' The list is cleared before it is filled, so repeated loads do not duplicate entries.
            ' Entry "+n" at index n is the offset added to the output-filter serial number.
            cbox_anzahlSNAF.Items.Clear()
            For i As Integer = 0 To 255
                cbox_anzahlSNAF.Items.Add("+" + i.ToString)
            Next
            cbox_anzahlSNAF.Visible = True
            cbox_anzahlSNAF.SelectedIndex = myowner.o_stoarage.get_byte(0, 17)

        End If

        ' The output-filter serial number is a 20-bit field starting at byte 5, bit 3, so it can
        ' hold 0 to 1048575. Setting Text here fires Seriennummer_AF_TextChanged, which builds the
        ' f2 call captions. Seriennummer_AF_Leave writes the field back with the same position and
        ' width.
        Seriennummer_AF.Text = Bin2Dec(myowner.o_stoarage.get_bits(0, 5, 3, 20))

        ' Populating is finished. From here on, handler writes count as user edits, and the tree
        ' is refreshed to show any s_name change made above.
        myowner.o_stoarage.resistent = False
        myowner.o_stoarage.Status = tempstorage
        form_main.UpdateTree()

        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung

        gb_version.Text = set_string(4, "Version")
        ' When no software version has been read, the "not read" text is shown and the hardware
        ' line is blanked.
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        ' Each value control receives its label's caption as Tag. cbox_anzahlSNAF is tagged
        ' "dontprint" instead.
        intervall.Tag = Label5.Text
        maxtuer.Tag = Label9.Text
        maxinnen.Tag = Label10.Text
        maxzusatz.Tag = Label7.Text
        tueroeffnerzeit.Tag = label_tuer.Text
        sprechzeit.Tag = Label4.Text
        As_min.Tag = Label1.Text
        As_max.Tag = Label2.Text
        If myowner.fw_version >= 306 And (myowner.s_name.Contains("BVS30") = True Or myowner.s_name.Contains("VBVS30") = True) Then
            ' The colon is trimmed and the range offset inserted. For example, "SN für
            ' Ausgangsfilter:" with "+3" selected gives "SN für Ausgangsfilter(+3):".
            Seriennummer_AF.Tag = Label3.Text.Trim(New Char() {":"c}) + "(" + cbox_anzahlSNAF.SelectedItem.ToString + "):"
        Else
            Seriennummer_AF.Tag = Label3.Text
        End If
        cbox_anzahlSNAF.Tag = "dontprint"

    End Sub


    Private Sub anpassen()

    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        ' The remark is copied on every keystroke. The name below is copied only on Leave, and the
        ' tree is refreshed then.
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree()
    End Sub

    Private Sub As_min_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles As_min.SelectedIndexChanged
        ' The min and max handlers rebuild the same caption from both indices, so it stays current
        ' whichever one changes. For example, min 2 and max 10 give "Türrufe von AS 2 bis AS 10
        ' durchlassen".
        myowner.o_stoarage.set_byte(0, 3, As_min.SelectedIndex, True)
        F1_tuerrufe.Text = set_string(820, "Türrufe von AS ") & As_min.SelectedIndex & set_string(821, " bis AS ") & As_max.SelectedIndex & set_string(822, " durchlassen")
    End Sub
    Private Sub As_max_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles As_max.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 4, As_max.SelectedIndex, True)
        F1_tuerrufe.Text = set_string(820, "Türrufe von AS ") & As_min.SelectedIndex & set_string(821, " bis AS ") & As_max.SelectedIndex & set_string(822, " durchlassen")
    End Sub

    Private Sub Seriennummer_AF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Seriennummer_AF.TextChanged
        ' The captions are only rebuilt for non-empty text that parses as an Integer; otherwise
        ' the previous captions stay.
        If Not Seriennummer_AF.Text.Length = 0 AndAlso Integer.TryParse(Seriennummer_AF.Text, 0) Then
            Dim x As Integer

            If myowner.fw_version >= 306 And (myowner.s_name.Contains("BVS30") = True Or myowner.s_name.Contains("VBVS30") = True) Then
                x = CInt(Seriennummer_AF.Text)
                ' Newer BVS30/VBVS30 firmware shows a range from x to x plus the chosen offset.
                ' For example, x 100 with "+3" gives "(100 - 103)".
                f2_tueruf.Text = set_string(823, "Türrufe mit SN (") & x & " - " & x + cbox_anzahlSNAF.SelectedIndex & ")"
                f2_internruf.Text = set_string(825, "Internrufe mit SN (") & x & " - " & x + cbox_anzahlSNAF.SelectedIndex & ")"
            Else
                x = CInt(Seriennummer_AF.Text)
                ' Older firmware or other names always list four consecutive numbers. For example,
                ' x 100 gives 100,101,102,103, separated by text 402.
                f2_tueruf.Text = set_string(823, "Türrufe mit SN (") & x & set_string(402, ",") & (x + 1) & set_string(402, ",") & (x + 2) & set_string(402, ",") & (x + 3) & set_string(824, ")")
                f2_internruf.Text = set_string(825, "Internrufe mit SN (") & x & set_string(402, ",") & (x + 1) & set_string(402, ",") & (x + 2) & set_string(402, ",") & (x + 3) & set_string(824, ")")
            End If
        End If
    End Sub

    Private Sub tastensperre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tastensperre.CheckedChanged
        ' Byte 8 holds the general flags: bit 0 key lock, 1 filter mode, 2 video relay, 3 long
        ' door opener as call, 4 send error logs.
        myowner.o_stoarage.set_bit(0, 8, 0, tastensperre.Checked)
    End Sub
    Private Sub filtermodus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filtermodus.CheckedChanged
        myowner.o_stoarage.set_bit(0, 8, 1, filtermodus.Checked)

    End Sub
    Private Sub videorelais_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles videorelais.CheckedChanged
        ' This bit also decides on the next Load whether the device is named BVS30 (set) or VBVS30
        ' (clear).
        myowner.o_stoarage.set_bit(0, 8, 2, videorelais.Checked)

    End Sub
    Private Sub tuer_ruf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tuer_ruf.CheckedChanged
        myowner.o_stoarage.set_bit(0, 8, 3, tuer_ruf.Checked)

    End Sub

    'EINGANGSFILTER

    Private Sub F1_tuerrufe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F1_tuerrufe.CheckedChanged
        myowner.o_stoarage.set_bit(0, 1, 0, F1_tuerrufe.Checked)

    End Sub
    Private Sub f1_alleinternrufe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f1_alleinternrufe.CheckedChanged
        myowner.o_stoarage.set_bit(0, 1, 1, f1_alleinternrufe.Checked)
    End Sub

    Private Sub f1_tueroeffner_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f1_tueroeffner.CheckedChanged
        myowner.o_stoarage.set_bit(0, 1, 3, f1_tueroeffner.Checked)
    End Sub
    Private Sub f1_gfa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f1_gfa.CheckedChanged
        myowner.o_stoarage.set_bit(0, 1, 4, f1_gfa.Checked)

    End Sub
    Private Sub f1_bw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f1_bw.CheckedChanged
        myowner.o_stoarage.set_bit(0, 1, 5, f1_bw.Checked)

    End Sub
    Private Sub f1_200_254_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f1_200_254.CheckedChanged
        myowner.o_stoarage.set_bit(0, 1, 6, f1_200_254.Checked)

    End Sub
    Private Sub f1_0_199_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f1_0_199.CheckedChanged
        myowner.o_stoarage.set_bit(0, 1, 7, f1_0_199.Checked)

    End Sub

    'Ausgangsfilter
    Private Sub f2_tueruf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f2_tueruf.CheckedChanged
        myowner.o_stoarage.set_bit(0, 2, 0, f2_tueruf.Checked)
    End Sub
    Private Sub f2_internruf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f2_internruf.CheckedChanged
        myowner.o_stoarage.set_bit(0, 2, 1, f2_internruf.Checked)

    End Sub
    Private Sub f2_etagenruf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f2_etagenruf.CheckedChanged
        myowner.o_stoarage.set_bit(0, 2, 2, f2_etagenruf.Checked)

    End Sub
    Private Sub f2_tueroeffnerkurz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f2_tueroeffnerkurz.CheckedChanged
        myowner.o_stoarage.set_bit(0, 2, 3, f2_tueroeffnerkurz.Checked)

    End Sub
    Private Sub f2_tueroeffnerlang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f2_tueroeffnerlang.CheckedChanged
        myowner.o_stoarage.set_bit(0, 2, 4, f2_tueroeffnerlang.Checked)

    End Sub
    Private Sub f2_200_255_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f2_200_255.CheckedChanged
        myowner.o_stoarage.set_bit(0, 2, 6, f2_200_255.Checked)

    End Sub
    Private Sub f2_0_199_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f2_0_199.CheckedChanged
        myowner.o_stoarage.set_bit(0, 2, 7, f2_0_199.Checked)
    End Sub
    Private Sub f2_licht_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f2_licht.CheckedChanged
        myowner.o_stoarage.set_bit(0, 2, 5, f2_licht.Checked)
    End Sub

    Private Sub tueroeffnerzeit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tueroeffnerzeit.SelectedIndexChanged
        ' The list index is stored as the byte. CByte raises OverflowException for -1, so a
        ' selection must exist when this runs.
        myowner.o_stoarage.set_byte(0, 9, CByte(tueroeffnerzeit.SelectedIndex), True)
    End Sub
    Private Sub sprechzeit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprechzeit.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 10, CByte(sprechzeit.SelectedIndex), True)
    End Sub
    Private Sub intervall_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles intervall.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 11, CByte(intervall.SelectedIndex), True)

    End Sub

    Private Sub maxtuer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxtuer.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 12, CByte(maxtuer.SelectedIndex), True)

    End Sub
    Private Sub maxinnen_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxinnen.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 13, CByte(maxinnen.SelectedIndex), True)

    End Sub
    Private Sub maxzusatz_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxzusatz.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 14, CByte(maxzusatz.SelectedIndex), True)

    End Sub

    Private Sub Seriennummer_AF_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Seriennummer_AF.Leave
        Dim x As Integer
        ' Only text that parses as an Integer is written; anything else leaves the stored 20-bit
        ' field unchanged.
        If Integer.TryParse(Seriennummer_AF.Text, x) Then
            myowner.o_stoarage.set_bits(0, 5, 3, Dec2Bin(x), 20)
        End If
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub


    Private Sub b_switch_bvs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_switch_bvs.Click
        ' The case is chosen by the name Load assigned. GFA/NBV3210 names match neither case, so
        ' nothing happens for them.
        Select Case myowner.s_name
            Case "BVS30:"
                If MessageBox.Show(set_string(975, "Achtung! Sie sind dabei ein BVS30 zu einem VBVS30 zu konfigurieren. Damit wird das Lichtschaltrelais als Videorelais genutzt."), "", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2, CType(0, MessageBoxOptions), False) = Windows.Forms.DialogResult.OK Then
                    ' Clearing bit 2 makes the next Load name the device VBVS30. The form closes
                    ' and the owner's display is called, so the device is shown again under its
                    ' new type.
                    myowner.o_stoarage.set_bit(0, 8, 2, False)
                    Me.Close()
                    myowner.display(myowner.myprojekt)
                End If
            Case "VBVS30:"
                If MessageBox.Show(set_string(976, "Achtung! Sie sind dabei ein VBVS30 zu einem BVS30 zu konfigurieren. Damit wird das Videorelais als Lichtschaltrelais genutzt."), "", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2, CType(0, MessageBoxOptions), False) = Windows.Forms.DialogResult.OK Then
                    ' Setting bit 2 makes the next Load name the device BVS30.
                    myowner.o_stoarage.set_bit(0, 8, 2, True)
                    Me.Close()
                    myowner.display(myowner.myprojekt)
                End If

        End Select

    End Sub

    Private Sub b_filtermodus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_filtermodus.Click
        ' The command works only online. Each click sends "DB" when the filter is active and "DC"
        ' when it is not, then flips filteraktiv and the button caption. FormClosed reads that
        ' flag.
        If form_main.SP_Bus.IsOpen = True Then
            Dim message As String
            If filteraktiv Then
                message = " 6" + Modul_OBDAVIO.Right("00000" + Hex(CInt(myowner.serialnumber)), 5) + "DB"
                b_filtermodus.Text = set_string(1323, "Filtermodus aktivieren")
                filteraktiv = False
            Else
                message = " 6" + Modul_OBDAVIO.Right("00000" + Hex(CInt(myowner.serialnumber)), 5) + "DC"
                b_filtermodus.Text = set_string(1322, "Filtermodus deaktivieren")
                filteraktiv = True
            End If
            SerialPort_senden(message)
        Else
            MessageBox.Show(set_string(1326, "Diese Funktion ist nur im Online-Modus möglich"))
        End If
    End Sub

    Private Sub f1_ptz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f1_ptz.CheckedChanged
        ' Bit 1 of byte 17 is used here as input PTZ; for BVS30 from firmware 306, byte 17 is also
        ' written whole by cbox_anzahlSNAF.
        myowner.o_stoarage.set_bit(0, 17, 1, f1_ptz.Checked)
    End Sub
    Private Sub f2_ptz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f2_ptz.CheckedChanged
        ' Bit 1 of byte 18 is also written by f1_4xxxxxxx_CheckedChanged; which checkbox is shown
        ' depends on device name and firmware.
        myowner.o_stoarage.set_bit(0, 18, 1, f2_ptz.Checked)
    End Sub
    Private Sub f2_fehlerprotokolle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f2_fehlerprotokolle.CheckedChanged
        myowner.o_stoarage.set_bit(0, 18, 0, f2_fehlerprotokolle.Checked)
    End Sub
    Private Sub cb_FehlerprotokolleSenden_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_FehlerprotokolleSenden.CheckedChanged
        myowner.o_stoarage.set_bit(0, 8, 4, cb_FehlerprotokolleSenden.Checked)
    End Sub
    Private Sub f2_4xxxxxxx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f2_4xxxxxxx.CheckedChanged
        myowner.o_stoarage.set_bit(0, 18, 2, f2_4xxxxxxx.Checked)
    End Sub

    Private Sub f1_4xxxxxxx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f1_4xxxxxxx.CheckedChanged
        myowner.o_stoarage.set_bit(0, 18, 1, f1_4xxxxxxx.Checked)
    End Sub
    Private Sub cbox_anzahlSNAF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_anzahlSNAF.SelectedIndexChanged
        ' Stores the range offset as byte 17. The SN captions are refreshed only outside Load,
        ' where resistent is False; during Load, setting Seriennummer_AF.Text afterwards builds
        ' them instead.
        myowner.o_stoarage.set_byte(0, 17, CByte(cbox_anzahlSNAF.SelectedIndex), True)
        If myowner.o_stoarage.resistent = False Then
            Seriennummer_AF_TextChanged(sender, e)
        End If


    End Sub
End Class
