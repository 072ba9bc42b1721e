' Edits the configuration of one BreDevice, whose settings are held in its o_stoarage as bytes and
' bits on page 0. The Load handler labels every control through set_string, builds the two delay
' lists, and then reads each setting out of o_stoarage into its control. After that, each control
' writes its own bits back: check boxes, radio buttons and lists as soon as they change, text
' boxes when focus leaves them. Setting a control during Load fires those same write handlers, so
' Load saves the storage Status character first and restores it once all controls are filled.
' myowner must be assigned before the form loads, and closing the form clears the owner's
' is_visible flag.
Option Compare Text
Public Class dialog_bre
    ''' <summary>
    ''' Device whose o_stoarage, name, remark and version strings this form reads and writes. Load
    ''' and every handler dereference it, so it has to be set before the form loads.
    ''' </summary>
    Public myowner As BreDevice

    ''' <summary>
    ''' One entry of the pickup and release delay lists. It holds the caption shown in the list and
    ''' the delay counted in half seconds, already split into the low and high byte that go into two
    ''' separate storage bytes.
    ''' </summary>
    Private Class zeit_item
        Public Name As String
        Public HalbSekunden As Integer
        Private lbyte As Byte
        Private hbyte As Byte

        Sub New(ByVal sName As String, ByVal iHalbSekunden As Integer)
            Name = sName
            HalbSekunden = iHalbSekunden
            ' Example: 30 min. is 3600 half seconds, giving low byte 3600 Mod 256 = 16 and high
            ' byte 3600 \ 256 = 14. The largest list value, 3600, keeps the high byte far below
            ' 256.
            lbyte = HalbSekunden Mod 256
            hbyte = HalbSekunden \ 256
        End Sub

        ''' <summary>
        ''' The combo boxes display this text, so Name is what the user sees while HalbSekunden is
        ''' never shown.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Name
        End Function

        Public Function highbyte() As Byte
            Return hbyte
        End Function

        Public Function lowbyte() As Byte
            Return lbyte
        End Function
    End Class

    ''' <summary>
    ''' Clears the owner's is_visible flag whenever the form closes, however it is closed.
    ''' </summary>
    Private Sub dialog_bre_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub dialog_bre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every caption comes from set_string with a number and a German fallback text. Controls
        ' that share a caption reuse the same number, such as 52 for the four control-function
        ' controls.
        b_protokoll.Text = set_string(76, "Protokoll eingeben")
        b_snloeschen.Text = set_string(690, "Seriennummern löschen")
        cb_beioeffnen_melder.Text = set_string(688, "Protokoll bei Öffnen des Sensors senden")
        cb_beischliessen_melder.Text = set_string(689, "Protokoll bei Schließen des Sensors senden")
        cb_etagenruf_ausl.Text = set_string(58, "Etagenruf")
        cb_etagenruf_sn1.Text = set_string(58, "Etagenruf")
        cb_etagenruf_sn2.Text = set_string(58, "Etagenruf")
        cb_gespraech_ausl.Text = set_string(54, "Gesprächsanfang")
        cb_gespraech_sn1.Text = set_string(54, "Gesprächsanfang")
        cb_gespraech_sn2.Text = set_string(54, "Gesprächsanfang")
        cb_internruf_sn1.Text = set_string(56, "Internruf")
        cb_internruf_sn2.Text = set_string(56, "Internruf")
        cb_licht_ausl.Text = set_string(196, "Licht")
        cb_oeffnetrelais_melder.Text = set_string(686, "Öffnen des Sensors öffnet Aktor")
        cb_prosperre.Text = set_string(63, "Programmiersperre")
        cb_ruecksetzen_ausl.Text = set_string(680, "Rücksetzen bei Geprächsende")
        cb_schliesst_sensor1.Text = set_string(687, "Schließen des Sensors schließt Aktor")
        cb_schliesst_sensor2.Text = set_string(841, "Schließen des Sensors schaltet Aktor um")
        cb_sfk_ausl.Text = set_string(52, "Steuerfunktion")
        cb_steuer_sn1.Text = set_string(52, "Steuerfunktion")
        cb_steuer_sn2.Text = set_string(52, "Steuerfunktion")
        cb_steuer10_el.Text = set_string(398, "Steuerfunktion 10")
        cb_steuer8_el.Text = set_string(134, "Steuerfunktion 8")
        cb_steuer9_el.Text = set_string(397, "Steuerfunktion 9")
        cb_tuerkurz_ausl.Text = set_string(683, "Türöffnerfunktion kurz")
        cb_tuerlang_ausl.Text = set_string(682, "Türöffnerfunktion lang")
        cb_tueroeffner_sn1.Text = set_string(55, "Türöffnerfunktion")
        cb_tueroeffner_sn2.Text = set_string(55, "Türöffnerfunktion")
        cb_tuerruf_ausl.Text = set_string(57, "Türruf")
        cb_tuerruf_el.Text = set_string(57, "Türruf")
        cb_tuerruf_sn1.Text = set_string(57, "Türruf")
        cb_tuerruf_sn2.Text = set_string(57, "Türruf")
        cb_zutritt_ausl.Text = set_string(681, "Zutritt erteilt")
        GroupBox1.Text = set_string(837, "Aktor")
        GroupBox2.Text = set_string(836, "Bedingung")
        GroupBox3.Text = set_string(833, "Betriebsart")
        GroupBox4.Text = set_string(836, "Bedingung")
        GroupBox5.Text = set_string(837, "Aktor")
        GroupBox6.Text = set_string(1134, "Bedingungen mit AS-Adresse")
        GroupBox7.Text = set_string(837, "Aktor")
        GroupBox8.Text = set_string(954, "Bedingungen ohne AS-Adresse")
        l_sfk_sn1.Text = set_string(52, "Steuerfunktion")
        l_sfk_sn2.Text = set_string(52, "Steuerfunktion")
        Label1.Text = set_string(684, "AS Adresse")
        Label10.Text = set_string(59, "Seriennummer")
        Label12.Text = set_string(59, "Seriennummer")
        Label3.Text = set_string(685, "Sensorprotokoll:")
        Label4.Text = set_string(691, "Seriennummern:")
        Label5.Text = set_string(696, "Bezeichnung:")
        Label6.Text = set_string(695, "Bemerkung:")
        Label7.Text = set_string(694, "Anzugsverzögerung:")
        Label8.Text = set_string(693, "Abfallverzögerung:")
        rb_aa_not_toggle.Text = set_string(840, "einschalten")
        rb_aa_toggle1.Text = set_string(839, "ausschalten")
        rb_aa_toggle2.Text = set_string(838, "umschalten")
        rb_not_toggle.Text = set_string(835, "Ein-/ Ausschalter")
        rb_sn1_not_toggle.Text = set_string(840, "einschalten")
        rb_sn1_toggle1.Text = set_string(839, "ausschalten")
        rb_sn1_toggle2.Text = set_string(838, "umschalten")
        rb_sn2_not_toggle.Text = set_string(840, "einschalten")
        rb_sn2_toggle1.Text = set_string(839, "ausschalten")
        rb_sn2_toggle2.Text = set_string(838, "umschalten")
        rb_toggle.Text = set_string(834, "Ein-/ Umschalter")
        Tab_Allg_Ausl.Text = set_string(71, "Allg. Auslösung")
        Tab_Etagen.Text = set_string(70, "Etagenlicht Steuerung")
        Tab_Melder.Text = set_string(815, "Sensor")
        Tab_Para.Text = set_string(61, "Parameter")
        Tab_SN1.Text = set_string(697, "Seriennummer 1")
        Tab_SN2.Text = set_string(698, "Seriennummer 2")

        ' Status is saved here and put back at the end of Load. The Checked and SelectedItem
        ' assignments below fire the write-back handlers, which call set_bit and set_byte on this
        ' same storage while it is being read. resistent stays True for the whole load and is
        ' reset just before Status is restored.
        Dim temp As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True
        ' Both lists start with a zero-delay entry, but with different captions: for pickup, zero
        ' means deactivated, and for release it means endless. Each later zeit_item object is
        ' added to both lists and shared by them.
        Dim zi As New zeit_item(set_string(791, "deaktiviert"), 0)
        cb_anzug.Items.Add(zi)
        zi = New zeit_item(set_string(792, "unendlich"), 0)
        cb_abfall.Items.Add(zi)

        ' The four loops add entries in strictly rising half-second order: 1 to 19 (0.5 to 9.5
        ' sec.), 20 to 120 (10 to 60 sec.), 140 to 220 (1 min. 10 to 50 sec.) and 240 to 3600 (2
        ' to 30 min.). The selection search further down depends on this order.
        For i As Integer = 1 To 19
            ' i / 2 is a Double division, so an odd i gives a fractional caption such as 1.5 sec.
            ' CStr formats it with the current culture's decimal separator.
            zi = New zeit_item(CStr(i / 2) + " sec.", i)
            cb_anzug.Items.Add(zi)
            cb_abfall.Items.Add(zi)
        Next i
        For i As Integer = 10 To 60
            zi = New zeit_item(CStr(i) + " sec.", i * 2)
            cb_anzug.Items.Add(zi)
            cb_abfall.Items.Add(zi)
        Next i
        For i As Integer = 10 To 50 Step 10
            zi = New zeit_item("1 min., " + CStr(i) + " sec.", (60 + i) * 2)
            cb_anzug.Items.Add(zi)
            cb_abfall.Items.Add(zi)
        Next i
        For i As Integer = 2 To 30
            zi = New zeit_item(CStr(i) + " min.", i * 120)
            cb_anzug.Items.Add(zi)
            cb_abfall.Items.Add(zi)
        Next i

        'Tab_Allg_Ausl
        cb_as_ausl.init(0, 63, "", -1, False)

        'Tab_SN1
        tb_sn1.load_my_address(0, 0, myowner.o_stoarage)
        ' Byte 3 holds the first serial number's flags in bits 0 to 5 and its switch action in bit
        ' 7, which is read further down. Byte 4 holds its control-function number.
        cb_etagenruf_sn1.Checked = myowner.o_stoarage.get_bit(0, 3, 0)
        cb_tuerruf_sn1.Checked = myowner.o_stoarage.get_bit(0, 3, 1)
        cb_tueroeffner_sn1.Checked = myowner.o_stoarage.get_bit(0, 3, 2)
        cb_gespraech_sn1.Checked = myowner.o_stoarage.get_bit(0, 3, 3)
        cb_steuer_sn1.Checked = myowner.o_stoarage.get_bit(0, 3, 4)
        cb_internruf_sn1.Checked = myowner.o_stoarage.get_bit(0, 3, 5)
        tb_sfk_sn1.Text = myowner.o_stoarage.get_byte(0, 4)

        'Tab_SN2
        tb_sn2.load_my_address(0, 5, myowner.o_stoarage)
        ' The second serial number uses the same layout shifted by five bytes: flags in byte 8 and
        ' the control-function number in byte 9.
        cb_etagenruf_sn2.Checked = myowner.o_stoarage.get_bit(0, 8, 0)
        cb_tuerruf_sn2.Checked = myowner.o_stoarage.get_bit(0, 8, 1)
        cb_tueroeffner_sn2.Checked = myowner.o_stoarage.get_bit(0, 8, 2)
        cb_gespraech_sn2.Checked = myowner.o_stoarage.get_bit(0, 8, 3)
        cb_steuer_sn2.Checked = myowner.o_stoarage.get_bit(0, 8, 4)
        cb_internruf_sn2.Checked = myowner.o_stoarage.get_bit(0, 8, 5)
        tb_sfk_sn2.Text = myowner.o_stoarage.get_byte(0, 9)

        'Tab_Allg_Ausl
        cb_as_ausl.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 10, 5, 6))

        ' Byte 11 packs eight trigger flags, one per bit, with the reset-at-call-end flag kept
        ' apart in bit 0 of byte 30.
        cb_etagenruf_ausl.Checked = myowner.o_stoarage.get_bit(0, 11, 0)
        cb_tuerruf_ausl.Checked = myowner.o_stoarage.get_bit(0, 11, 1)
        cb_tuerkurz_ausl.Checked = myowner.o_stoarage.get_bit(0, 11, 2)
        cb_licht_ausl.Checked = myowner.o_stoarage.get_bit(0, 11, 3)
        cb_sfk_ausl.Checked = myowner.o_stoarage.get_bit(0, 11, 4)
        ' The control-function number box is enabled only while its check box is set.
        ' cb_sfk_ausl_CheckedChanged keeps the same rule afterwards.
        tb_sfk_ausl.Enabled = cb_sfk_ausl.Checked
        cb_tuerlang_ausl.Checked = myowner.o_stoarage.get_bit(0, 11, 5)
        cb_gespraech_ausl.Checked = myowner.o_stoarage.get_bit(0, 11, 6)
        cb_zutritt_ausl.Checked = myowner.o_stoarage.get_bit(0, 11, 7)
        cb_ruecksetzen_ausl.Checked = myowner.o_stoarage.get_bit(0, 30, 0)

        ' The pickup delay is a 16-bit value split across two bytes that are not neighbours: low
        ' byte 12 and high byte 28. The release delay uses bytes 13 and 29 in the same way.
        Dim faktor As Integer = myowner.o_stoarage.get_byte(0, 12) + 256 * myowner.o_stoarage.get_byte(0, 28)
        Dim zitem As zeit_item
        ' Selects the last entry whose half-second value does not exceed the stored one, stopping
        ' at the first larger entry. Each SelectedItem assignment fires
        ' cb_anzug_SelectedIndexChanged and writes that entry back, so a stored value between
        ' entries is rounded down: 25 (12.5 sec.) selects and stores 20 (10 sec.). A value above
        ' 3600 selects 30 min.
        For Each zitem In cb_anzug.Items
            If zitem.HalbSekunden > faktor Then Exit For
            cb_anzug.SelectedItem = zitem
        Next
        ' Same search for the release delay, read from bytes 13 and 29.
        faktor = myowner.o_stoarage.get_byte(0, 13) + 256 * myowner.o_stoarage.get_byte(0, 29)
        For Each zitem In cb_abfall.Items
            If zitem.HalbSekunden > faktor Then Exit For
            cb_abfall.SelectedItem = zitem
        Next

        ' Bit 6 of byte 16 chooses the operating mode. Bit 7 of bytes 3 and 8 and bit 5 of byte 16
        ' each choose between einschalten (bit clear) and a second action. That second action is
        ' ausschalten in on/off mode and umschalten in toggle mode, and the not_toggle buttons
        ' stand for the clear bit in either mode.
        rb_toggle.Checked = myowner.o_stoarage.get_bit(0, 16, 6)
        rb_not_toggle.Checked = Not myowner.o_stoarage.get_bit(0, 16, 6)
        rb_sn1_not_toggle.Checked = Not myowner.o_stoarage.get_bit(0, 3, 7)
        rb_sn2_not_toggle.Checked = Not myowner.o_stoarage.get_bit(0, 8, 7)
        rb_aa_not_toggle.Checked = Not myowner.o_stoarage.get_bit(0, 16, 5)

        ' Only the button set belonging to the current mode is checked from the stored bit. The
        ' other mode's ausschalten or umschalten button is left as it is.
        If rb_not_toggle.Checked Then
            rb_sn1_toggle1.Checked = myowner.o_stoarage.get_bit(0, 3, 7)
            rb_sn2_toggle1.Checked = myowner.o_stoarage.get_bit(0, 8, 7)
            rb_aa_toggle1.Checked = myowner.o_stoarage.get_bit(0, 16, 5)
            ' Bit 4 of byte 16 is shown by cb_schliesst_sensor1 in on/off mode and by
            ' cb_schliesst_sensor2 in toggle mode. Both handlers write that same bit.
            cb_schliesst_sensor1.Checked = myowner.o_stoarage.get_bit(0, 16, 4)
        Else
            rb_sn1_toggle2.Checked = myowner.o_stoarage.get_bit(0, 3, 7)
            rb_sn2_toggle2.Checked = myowner.o_stoarage.get_bit(0, 8, 7)
            rb_aa_toggle2.Checked = myowner.o_stoarage.get_bit(0, 16, 5)
            cb_schliesst_sensor2.Checked = myowner.o_stoarage.get_bit(0, 16, 4)
        End If
        cb_prosperre.Checked = myowner.o_stoarage.get_bit(0, 16, 7)

        tb_sfk_ausl.max = 255
        tb_sfk_ausl.Text = myowner.o_stoarage.get_byte(0, 14)

        'Tab_Melder
        cb_beioeffnen_melder.Checked = myowner.o_stoarage.get_bit(0, 16, 1)
        cb_beischliessen_melder.Checked = myowner.o_stoarage.get_bit(0, 16, 2)
        cb_oeffnetrelais_melder.Checked = myowner.o_stoarage.get_bit(0, 16, 3)
        ' The sensor protocol is 2 bytes (17 and 18), or 4 bytes (17 to 20) when bit 0 of byte 16
        ' is set. Each byte becomes two hex digits, high nibble first, and they are appended to
        ' whatever the box already holds: byte values 0x12 and 0xAB give 12AB.
        Dim ende As Integer = 18
        If myowner.o_stoarage.get_bit(0, 16, 0) Then ende = 20
        For i As Integer = 17 To ende
            tb_protokoll_melder.Text += bin2hex(myowner.o_stoarage.get_bits(0, i, 7, 4))
            tb_protokoll_melder.Text += bin2hex(myowner.o_stoarage.get_bits(0, i, 3, 4))
        Next

        'Tab_Etagen
        tb_sn1_el.Text = CStr(Bin2Dec(myowner.o_stoarage.get_bits(0, 32, 3, 20)))
        ' Ten serial numbers follow in 3-byte records at bytes 32, 35, up to 59. Each is read as
        ' 20 bits addressed at bit 3 of the record's first byte, which leaves bits 4 to 7 of that
        ' byte for the four flags below.
        tb_sn2_el.Text = CStr(Bin2Dec(myowner.o_stoarage.get_bits(0, 35, 3, 20)))
        tb_sn3_el.Text = CStr(Bin2Dec(myowner.o_stoarage.get_bits(0, 38, 3, 20)))
        tb_sn4_el.Text = CStr(Bin2Dec(myowner.o_stoarage.get_bits(0, 41, 3, 20)))
        tb_sn5_el.Text = CStr(Bin2Dec(myowner.o_stoarage.get_bits(0, 44, 3, 20)))
        tb_sn6_el.Text = CStr(Bin2Dec(myowner.o_stoarage.get_bits(0, 47, 3, 20)))
        tb_sn7_el.Text = CStr(Bin2Dec(myowner.o_stoarage.get_bits(0, 50, 3, 20)))
        tb_sn8_el.Text = CStr(Bin2Dec(myowner.o_stoarage.get_bits(0, 53, 3, 20)))
        tb_sn9_el.Text = CStr(Bin2Dec(myowner.o_stoarage.get_bits(0, 56, 3, 20)))
        tb_sn10_el.Text = CStr(Bin2Dec(myowner.o_stoarage.get_bits(0, 59, 3, 20)))


        ' The four flags are read only from the record at byte 32. Their handlers write the same
        ' bit into all ten records, so the first record stands for all of them.
        cb_steuer8_el.Checked = myowner.o_stoarage.get_bit(0, 32, 7)
        cb_steuer9_el.Checked = myowner.o_stoarage.get_bit(0, 32, 6)
        cb_steuer10_el.Checked = myowner.o_stoarage.get_bit(0, 32, 5)
        cb_tuerruf_el.Checked = myowner.o_stoarage.get_bit(0, 32, 4)

        myowner.o_stoarage.resistent = False
        myowner.o_stoarage.Status = temp
        form_main.UpdateTree(False)
        tb_bezeichnung.Text = CStr(myowner.bezeichung)
        tb_bemerkung.Text = CStr(myowner.bemerkung)
        gb_version.Text = set_string(4, "Version")
        ' If no software version has been read, the software label says so and the hardware label
        ' is emptied. Otherwise both versions are shown.
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " + myowner.sw_version
            l_hardware.Text = "Hardware: " + myowner.hw_version
        End If

        'Tooltips vorbereiten

        ' Tab_Parameter
        cb_anzug.Tag = Label7.Text
        ' Each Tag receives the localized caption of the label or check box that describes the
        ' control, as set above.
        cb_abfall.Tag = Label8.Text
        tb_sfk_ausl.Tag = cb_sfk_ausl.Text

        'Tab SN1
        tb_sn1.Tag = Label10.Text
        tb_sfk_sn1.Tag = l_sfk_sn1.Text

        'Tab SN2
        tb_sn2.Tag = Label12.Text
        tb_sfk_sn2.Tag = l_sfk_sn2.Text

        'Tab_Melder
        tb_protokoll_melder.Tag = Label3.Text

        'Tab_Etage
        For i As Integer = 1 To 10
            ' Finds the ten boxes by name among Tab_Etagen's own child controls and gives them
            ' tags such as "3. Seriennummern:". A box not placed directly on that tab makes
            ' Controls return Nothing, and this line then fails.
            Tab_Etagen.Controls("tb_sn" + CStr(i) + "_el").Tag = CStr(i) + ". " + Label4.Text
        Next

        'Tab_Allg_Ausl
        tb_sfk_ausl.Tag = cb_sfk_ausl.Text
        cb_as_ausl.Tag = Label1.Text

    End Sub

    Private Sub cb_anzug_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_anzug.SelectedIndexChanged
        ' SelectedItem is the shared zeit_item, so its two bytes go straight to byte 12 (low) and
        ' byte 28 (high). Picking 2 min. stores 240 and 0. This also runs during Load for every
        ' entry the search passes.
        Dim zitem As zeit_item = CType(cb_anzug.SelectedItem, zeit_item)
        myowner.o_stoarage.set_byte(0, 12, zitem.lowbyte, True)
        myowner.o_stoarage.set_byte(0, 28, zitem.highbyte, True)
    End Sub

    Private Sub cb_abfall_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_abfall.SelectedIndexChanged
        ' Release-delay counterpart, written to bytes 13 and 29. Picking 30 min. stores 16 and 14.
        Dim zitem As zeit_item = CType(cb_abfall.SelectedItem, zeit_item)
        myowner.o_stoarage.set_byte(0, 13, zitem.lowbyte, True)
        myowner.o_stoarage.set_byte(0, 29, zitem.highbyte, True)
    End Sub

    Private Sub cb_beischliessen_melder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_beischliessen_melder.CheckedChanged
        ' Byte 16 packs the sensor and mode flags: bit 0 protocol length, bits 1 and 2 send on
        ' opening and on closing, bit 3 opening opens the actor, bit 4 closing closes or toggles
        ' it, bit 5 trigger action, bit 6 operating mode, bit 7 programming lock.
        myowner.o_stoarage.set_bit(0, 16, 2, cb_beischliessen_melder.Checked)
    End Sub

    Private Sub cb_beioeffnen_melder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_beioeffnen_melder.CheckedChanged
        myowner.o_stoarage.set_bit(0, 16, 1, cb_beioeffnen_melder.Checked)
    End Sub

    Private Sub cb_schliesstrelais_melder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_schliesst_sensor1.CheckedChanged
        ' Shares bit 4 of byte 16 with cb_schliesst_sensor2_CheckedChanged. The mode handlers
        ' enable only one of the two boxes at a time.
        myowner.o_stoarage.set_bit(0, 16, 4, cb_schliesst_sensor1.Checked)
    End Sub

    Private Sub cb_oeffnetrelais_melder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_oeffnetrelais_melder.CheckedChanged
        myowner.o_stoarage.set_bit(0, 16, 3, cb_oeffnetrelais_melder.Checked)
    End Sub

    Private Sub cb_prosperre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_prosperre.CheckedChanged
        myowner.o_stoarage.set_bit(0, 16, 7, cb_prosperre.Checked)
    End Sub

    Private Sub cb_toggle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tb_sn1_el_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn1_el.Leave
        ' An empty box is skipped and leaves the stored number unchanged. Any other text goes
        ' through CLng, which throws on non-numeric input, then through Dec2Bin, and is stored as
        ' 20 bits in the record at byte 32.
        If Not tb_sn1_el.Text = "" Then
            myowner.o_stoarage.set_bits(0, 32, 3, Dec2Bin(CLng(tb_sn1_el.Text)), 20)
        End If
    End Sub

    Private Sub tb_sn2_el_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn2_el.Leave
        If Not tb_sn2_el.Text = "" Then
            ' Same as tb_sn1_el_Leave, for the record at byte 35.
            myowner.o_stoarage.set_bits(0, 35, 3, Dec2Bin(CLng(tb_sn2_el.Text)), 20)
        End If
    End Sub

    Private Sub tb_sn3_el_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn3_el.Leave
        If Not tb_sn3_el.Text = "" Then
            myowner.o_stoarage.set_bits(0, 38, 3, Dec2Bin(CLng(tb_sn3_el.Text)), 20)
        End If
    End Sub

    Private Sub tb_sn4_el_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn4_el.Leave
        If Not tb_sn4_el.Text = "" Then
            myowner.o_stoarage.set_bits(0, 41, 3, Dec2Bin(CLng(tb_sn4_el.Text)), 20)
        End If
    End Sub

    Private Sub tb_sn5_el_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn5_el.Leave
        If Not tb_sn5_el.Text = "" Then
            myowner.o_stoarage.set_bits(0, 44, 3, Dec2Bin(CLng(tb_sn5_el.Text)), 20)
        End If
    End Sub

    Private Sub tb_sn6_el_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn6_el.Leave
        If Not tb_sn6_el.Text = "" Then
            myowner.o_stoarage.set_bits(0, 47, 3, Dec2Bin(CLng(tb_sn6_el.Text)), 20)
        End If
    End Sub

    Private Sub tb_sn7_el_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn7_el.Leave
        If Not tb_sn7_el.Text = "" Then
            myowner.o_stoarage.set_bits(0, 50, 3, Dec2Bin(CLng(tb_sn7_el.Text)), 20)
        End If
    End Sub

    Private Sub tb_sn8_el_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn8_el.Leave
        If Not tb_sn8_el.Text = "" Then
            ' Same as tb_sn1_el_Leave, for the record at byte 53.
            myowner.o_stoarage.set_bits(0, 53, 3, Dec2Bin(CLng(tb_sn8_el.Text)), 20)
        End If
    End Sub

    Private Sub tb_sn9_el_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn9_el.Leave
        If Not tb_sn9_el.Text = "" Then
            myowner.o_stoarage.set_bits(0, 56, 3, Dec2Bin(CLng(tb_sn9_el.Text)), 20)
        End If
    End Sub

    Private Sub tb_sn10_el_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn10_el.Leave
        If Not tb_sn10_el.Text = "" Then
            ' Last record, at byte 59. Its 20 bits run into bytes 60 and 61.
            myowner.o_stoarage.set_bits(0, 59, 3, Dec2Bin(CLng(tb_sn10_el.Text)), 20)
        End If
    End Sub

    Private Sub cb_steuer8_el_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_steuer8_el.CheckedChanged
        ' Visits the first byte of all ten records, 32, 35, up to 59, and sets or clears bit 7 in
        ' each. The flag therefore applies to every serial number at once.
        For i As Integer = 32 To 59 Step 3
            myowner.o_stoarage.set_bit(0, i, 7, cb_steuer8_el.Checked)
        Next
    End Sub

    Private Sub cb_steuer9_el_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_steuer9_el.CheckedChanged
        ' Same pattern for bit 6 of each record's first byte.
        For i As Integer = 32 To 59 Step 3
            myowner.o_stoarage.set_bit(0, i, 6, cb_steuer9_el.Checked)
        Next
    End Sub

    Private Sub cb_steuer10_el_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_steuer10_el.CheckedChanged
        For i As Integer = 32 To 59 Step 3
            myowner.o_stoarage.set_bit(0, i, 5, cb_steuer10_el.Checked)
        Next
    End Sub

    Private Sub cb_tuerruf_el_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_tuerruf_el.CheckedChanged
        For i As Integer = 32 To 59 Step 3
            myowner.o_stoarage.set_bit(0, i, 4, cb_tuerruf_el.Checked)
        Next
    End Sub

    ''' <summary>
    ''' Unchecking the boxes clears the flag bits at once through their CheckedChanged handlers. The
    ''' serial boxes are written only by their Leave handlers, so after setting their text to 0 this
    ''' calls those handlers to write the cleared values to o_stoarage.
    ''' </summary>
    Private Sub b_snloeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_snloeschen.Click
        cb_steuer8_el.Checked = False
        cb_steuer9_el.Checked = False
        cb_steuer10_el.Checked = False
        cb_tuerruf_el.Checked = False

        tb_sn1_el.Text = CStr(0)
        tb_sn2_el.Text = CStr(0)
        tb_sn3_el.Text = CStr(0)
        tb_sn4_el.Text = CStr(0)
        tb_sn5_el.Text = CStr(0)
        tb_sn6_el.Text = CStr(0)
        tb_sn7_el.Text = CStr(0)
        tb_sn8_el.Text = CStr(0)
        tb_sn9_el.Text = CStr(0)
        tb_sn10_el.Text = CStr(0)
        ' The Leave handlers ignore sender and e, so the button's own arguments are simply passed
        ' through.
        tb_sn1_el_Leave(sender, e)
        tb_sn2_el_Leave(sender, e)
        tb_sn3_el_Leave(sender, e)
        tb_sn4_el_Leave(sender, e)
        tb_sn5_el_Leave(sender, e)
        tb_sn6_el_Leave(sender, e)
        tb_sn7_el_Leave(sender, e)
        tb_sn8_el_Leave(sender, e)
        tb_sn9_el_Leave(sender, e)
        tb_sn10_el_Leave(sender, e)

    End Sub

    Private Sub tb_sfk_sn1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sfk_sn1.Leave
        ' Stores the control-function number in byte 4. CByte throws on empty or non-numeric text
        ' and on values such as 300 that lie outside 0 to 255.
        myowner.o_stoarage.set_byte(0, 4, CByte(tb_sfk_sn1.Text), True)
    End Sub

    Private Sub cb_etagenruf_sn1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_etagenruf_sn1.CheckedChanged
        myowner.o_stoarage.set_bit(0, 3, 0, cb_etagenruf_sn1.Checked)
    End Sub

    Private Sub cb_tuerruf_sn1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_tuerruf_sn1.CheckedChanged
        myowner.o_stoarage.set_bit(0, 3, 1, cb_tuerruf_sn1.Checked)
    End Sub

    Private Sub cb_internruf_sn1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_internruf_sn1.CheckedChanged
        myowner.o_stoarage.set_bit(0, 3, 5, cb_internruf_sn1.Checked)
    End Sub

    Private Sub cb_tueroeffner_sn1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_tueroeffner_sn1.CheckedChanged
        myowner.o_stoarage.set_bit(0, 3, 2, cb_tueroeffner_sn1.Checked)
    End Sub

    Private Sub cb_gespraech_sn1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_gespraech_sn1.CheckedChanged
        myowner.o_stoarage.set_bit(0, 3, 3, cb_gespraech_sn1.Checked)
    End Sub

    Private Sub cb_steuer_sn1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_steuer_sn1.CheckedChanged
        myowner.o_stoarage.set_bit(0, 3, 4, cb_steuer_sn1.Checked)
        ' The number box and its label are shown only while the control-function flag is set.
        ' Hiding them leaves byte 4 unchanged.
        tb_sfk_sn1.Visible = cb_steuer_sn1.Checked
        l_sfk_sn1.Visible = cb_steuer_sn1.Checked
    End Sub

    Private Sub cb_flipflop_sn1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tb_sfk_sn2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sfk_sn2.Leave
        ' Byte 9 counterpart of tb_sfk_sn1_Leave, with the same CByte limits.
        myowner.o_stoarage.set_byte(0, 9, CByte(tb_sfk_sn2.Text), True)

    End Sub

    Private Sub cb_etagenruf_sn2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_etagenruf_sn2.CheckedChanged
        myowner.o_stoarage.set_bit(0, 8, 0, cb_etagenruf_sn2.Checked)
    End Sub

    Private Sub cb_tuerruf_sn2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_tuerruf_sn2.CheckedChanged
        myowner.o_stoarage.set_bit(0, 8, 1, cb_tuerruf_sn2.Checked)
    End Sub

    Private Sub cb_internruf_sn2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_internruf_sn2.CheckedChanged
        myowner.o_stoarage.set_bit(0, 8, 5, cb_internruf_sn2.Checked)
    End Sub

    Private Sub cb_tueroeffner_sn2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_tueroeffner_sn2.CheckedChanged
        myowner.o_stoarage.set_bit(0, 8, 2, cb_tueroeffner_sn2.Checked)
    End Sub

    Private Sub cb_gespraech_sn2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_gespraech_sn2.CheckedChanged
        myowner.o_stoarage.set_bit(0, 8, 3, cb_gespraech_sn2.Checked)
    End Sub

    Private Sub cb_steuer_sn2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_steuer_sn2.CheckedChanged
        myowner.o_stoarage.set_bit(0, 8, 4, cb_steuer_sn2.Checked)
        l_sfk_sn2.Visible = cb_steuer_sn2.Checked
        tb_sfk_sn2.Visible = cb_steuer_sn2.Checked
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        ' The name is committed when focus leaves and the tree is then refreshed. The remark, by
        ' contrast, is written on every keystroke in tb_bemerkung_TextChanged.
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub b_protokoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_protokoll.Click
        ' Passes the text box object itself to the protocol dialog and shows that dialog owned by
        ' this form. Storage changes only when this box's Leave handler runs.
        dialog_melder_protokoll.tb_melderprotokoll = tb_protokoll_melder
        dialog_melder_protokoll.Show(Me)
    End Sub

    Private Sub tb_protokoll_melder_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_protokoll_melder.Leave

        ' Only 4 or 8 hex digits are accepted; any other length leaves bytes 17 to 20 and bit 0 of
        ' byte 16 untouched. Each digit pair goes to byte 17 + i / 2, so 12AB34CD stores 0x12,
        ' 0xAB, 0x34 and 0xCD in bytes 17 to 20 and sets bit 0. 12AB fills bytes 17 and 18 and
        ' clears bit 0.
        If tb_protokoll_melder.Text.Length = 4 Or tb_protokoll_melder.Text.Length = 8 Then
            For i As Integer = 0 To tb_protokoll_melder.Text.Length - 1 Step 2
                myowner.o_stoarage.set_byte(0, 17 + i / 2, Val("&H" + tb_protokoll_melder.Text.Substring(0 + i, 2)), True)
            Next
            myowner.o_stoarage.set_bit(0, 16, 0, (tb_protokoll_melder.Text.Length > 4))
        End If

    End Sub


    Private Sub cb_etagenruf_ausl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_etagenruf_ausl.CheckedChanged
        myowner.o_stoarage.set_bit(0, 11, 0, cb_etagenruf_ausl.Checked)
    End Sub

    Private Sub cb_tuerruf_ausl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_tuerruf_ausl.CheckedChanged
        myowner.o_stoarage.set_bit(0, 11, 1, cb_tuerruf_ausl.Checked)
    End Sub

    Private Sub cb_tuerkurz_ausl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_tuerkurz_ausl.CheckedChanged
        myowner.o_stoarage.set_bit(0, 11, 2, cb_tuerkurz_ausl.Checked)
    End Sub

    Private Sub cb_tuerlang_ausl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_tuerlang_ausl.CheckedChanged
        myowner.o_stoarage.set_bit(0, 11, 5, cb_tuerlang_ausl.Checked)
    End Sub

    Private Sub cb_licht_ausl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_licht_ausl.CheckedChanged
        myowner.o_stoarage.set_bit(0, 11, 3, cb_licht_ausl.Checked)
    End Sub

    Private Sub cb_sfk_ausl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_sfk_ausl.CheckedChanged
        myowner.o_stoarage.set_bit(0, 11, 4, cb_sfk_ausl.Checked)
        ' Mirrors the enable rule applied during Load.
        tb_sfk_ausl.Enabled = cb_sfk_ausl.Checked
    End Sub

    Private Sub cb_gespraech_ausl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_gespraech_ausl.CheckedChanged
        myowner.o_stoarage.set_bit(0, 11, 6, cb_gespraech_ausl.Checked)
    End Sub

    Private Sub cb_zutritt_ausl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_zutritt_ausl.CheckedChanged
        myowner.o_stoarage.set_bit(0, 11, 7, cb_zutritt_ausl.Checked)
    End Sub

    Private Sub cb_ruecksetzen_ausl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ruecksetzen_ausl.CheckedChanged
        myowner.o_stoarage.set_bit(0, 30, 0, cb_ruecksetzen_ausl.Checked)
    End Sub

    Private Sub cb_as_ausl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_as_ausl.SelectedIndexChanged
        ' Stores the list index as the 6-bit AS address in byte 10, the same field Load copies
        ' into SelectedIndex, giving 0 to 63.
        myowner.o_stoarage.set_bits(0, 10, 5, Dec2Bin(cb_as_ausl.SelectedIndex), 6)
    End Sub

    Private Sub tb_sfk_ausl_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sfk_ausl.Leave
        ' Byte 14 receives the control-function number. CInt throws on empty or non-numeric text.
        myowner.o_stoarage.set_byte(0, 14, CInt(tb_sfk_ausl.Text), True)
    End Sub

    Private Sub rb_not_toggle_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_not_toggle.CheckedChanged

        ' This is the only handler that writes bit 6 of byte 16, and it takes the value from
        ' rb_toggle; rb_toggle_CheckedChanged only rearranges controls. It runs whenever
        ' rb_not_toggle is checked or unchecked.
        myowner.o_stoarage.set_bit(0, 16, 6, rb_toggle.Checked)

        If rb_not_toggle.Checked Then

            cb_schliesst_sensor1.Enabled = True
            cb_schliesst_sensor2.Enabled = False
            ' Switching to on/off mode enables the first set of controls and copies the second
            ' set's state into them. A set bit that showed as umschalten now shows as ausschalten,
            ' and the stored bits keep their values.
            cb_schliesst_sensor1.Checked = cb_schliesst_sensor2.Checked

            rb_sn1_toggle1.Enabled = True
            rb_sn1_toggle2.Enabled = False
            rb_sn1_toggle1.Checked = rb_sn1_toggle2.Checked

            rb_sn2_toggle1.Enabled = True
            rb_sn2_toggle2.Enabled = False
            rb_sn2_toggle1.Checked = rb_sn2_toggle2.Checked

            rb_aa_toggle1.Enabled = True
            rb_aa_toggle2.Enabled = False
            rb_aa_toggle1.Checked = rb_aa_toggle2.Checked

        End If
    End Sub

    Private Sub rb_toggle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_toggle.CheckedChanged

        ' Mirror of the on/off branch: enables the umschalten controls and copies the ausschalten
        ' state into them, so the stored bits keep their values.
        If rb_toggle.Checked Then

            cb_schliesst_sensor1.Enabled = False
            cb_schliesst_sensor2.Enabled = True
            cb_schliesst_sensor2.Checked = cb_schliesst_sensor1.Checked

            rb_sn1_toggle1.Enabled = False
            rb_sn1_toggle2.Enabled = True
            rb_sn1_toggle2.Checked = rb_sn1_toggle1.Checked

            rb_sn2_toggle1.Enabled = False
            rb_sn2_toggle2.Enabled = True
            rb_sn2_toggle2.Checked = rb_sn2_toggle1.Checked

            rb_aa_toggle1.Enabled = False
            rb_aa_toggle2.Enabled = True
            rb_aa_toggle2.Checked = rb_aa_toggle1.Checked

        End If
    End Sub

    Private Sub rb_sn1_not_toggle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_sn1_not_toggle.CheckedChanged
        ' Only the einschalten buttons write bit 7 of bytes 3 and 8 and bit 5 of byte 16, each
        ' storing the inverse of its own check state. The ausschalten and umschalten buttons
        ' change the bit only by unchecking this button.
        myowner.o_stoarage.set_bit(0, 3, 7, Not rb_sn1_not_toggle.Checked)
    End Sub

    Private Sub rb_sn2_not_toggle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_sn2_not_toggle.CheckedChanged
        ' Stores the inverse of this button's check state in bit 7 of byte 8.
        myowner.o_stoarage.set_bit(0, 8, 7, Not rb_sn2_not_toggle.Checked)
    End Sub

    Private Sub rb_aa_not_toggle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_aa_not_toggle.CheckedChanged
        ' Stores the inverse of this button's check state in bit 5 of byte 16.
        myowner.o_stoarage.set_bit(0, 16, 5, Not rb_aa_not_toggle.Checked)
    End Sub

    Private Sub cb_schliesst_sensor2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_schliesst_sensor2.CheckedChanged
        ' Toggle-mode view of bit 4 of byte 16, shared with cb_schliesst_sensor1.
        myowner.o_stoarage.set_bit(0, 16, 4, cb_schliesst_sensor2.Checked)
    End Sub
End Class
