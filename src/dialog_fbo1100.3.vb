' Loads the device's stored configuration into this dialog when it opens. Captions come first,
' from set_string by text number. After that, bytes and bits of block 0 in myowner.o_stoarage are
' mapped onto the radio buttons, check boxes, combo boxes and text boxes of the parameter,
' dial-memory, sensor and intern-call tabs. While it reads, storage is marked resistent, and its
' Status character is saved and restored at the end. One ds_fbo1000 control is created per dial
' memory. Features are then hidden for fbo_typ 4 and older firmware, and label captions are copied
' into the input controls' Tag properties.
Option Compare Text

Partial Class dialog_fbo1100
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. Every combo box filled here gets its items before its
    ''' SelectedIndex is set, because setting an index past the item count throws in WinForms.
    ''' </summary>
    Private Sub dialog_fbo1100_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Reused for each dial-memory control created in the loop further down.
        Dim tempWahlspeicher As ds_fbo1000
        Dim i As Integer = 0
        ' Becomes the index into cb_AnzElemente, or -1 for no selection.
        Dim anzElementeIndex As Integer
        Dim bewertungIndex As Integer


        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Beschriftung
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Label5.Text = set_string(704, "Bezeichnung:")
        Label6.Text = set_string(695, "Bemerkung:")

        ' Tab-Menue
        TabParameter.Text = set_string(61, "Parameter")
        TabTelefonSchnittstelle.Text = set_string(1192, "Telefon Schnittstelle")
        TabWahlspeicher.Text = set_string(1193, "Wahlspeicher")
        TabSensor.Text = set_string(815, "Sensor")
        TabInternrufe.Text = set_string(1147, "Internrufe")


        ' Gruppenbox
        cb_StatusFehlerton.Text = set_string(1194, "Fehlertonausgabe")
        cb_StatusAufschaltton.Text = set_string(1195, "Aufschaltton an AS")

        gb_Verbindungsaufbau.Text = set_string(1196, "Priorität")
        rb_verbindungsAufbau1.Text = set_string(1197, "niedrige Priorität") '  "Wählt nur, wenn keine andere Wahl aktiv"
        rb_verbindungsAufbau2.Text = set_string(1198, "mittlere Priorität") 'Wählt, auch wenn andere Wahl aktiv ist
        rb_verbindungsAufbau3.Text = set_string(1199, "hohe Priorität") 'Beendet andere Wahlen und wird sofort gewählt" 

        gb_FormatTueroeffner.Text = set_string(1200, "Format Türöffner Kommando")
        rb_StatusTOE_Laenge1.Text = set_string(1201, "16 bit, kurz")
        rb_StatusTOE_Laenge2.Text = set_string(1202, "32 bit, lang")
        l_AktorSchlatzeittaste.Text = set_string(1203, "Schaltzeit **-Taste")

        gb_SprechzeitSteuern.Text = set_string(1204, "Sprechzeit steuern")
        rb_Sprechzeit1.Text = set_string(371, "unbegrenzt")
        rb_Sprechzeit2.Text = set_string(1205, "benutzerdefiniert")

        gb_AnrufBeimTKI.Text = set_string(1206, "Anruf beim TKI")
        l_AnzahlRufsignale.Text = set_string(1207, "Anzahl Rufsignale zum Annehmen:")

        gb_ReaktionNachBelegen.Text = set_string(1208, "Reaktion nach Belegen")
        rb_RufannahmeFunktion1.Text = set_string(1209, "warte auf Befehle")
        rb_RufannahmeFunktion2.Text = set_string(1210, "sofort mit AS verbinden")


        gb_PINCode.Text = set_string(1211, "PIN Code")
        ' Reuses text 1211 for the label and adds a colon after it.
        l_PINCode.Text = set_string(1211, "PIN Code") & ":"

        rb_StatusEingangsPIN1.Text = set_string(1212, "Eingangs PIN abfragen")
        rb_StatusEingangsPIN2.Text = set_string(1213, "Eingangs PIN nicht abfragen")

        gb_EingangsPIN.Text = set_string(1214, "Eingangs PIN")

        gb_AnrufVomTKI.Text = set_string(1215, "Anruf vom TKI") 'schaltAUS

        gb_Wahlarten.Text = set_string(1216, "Wahlarten") ' Automatik

        rb_ModeCTRL0.Text = set_string(1504, "Wahlspeicher") 'bezTastenfeldWS
        rb_ModeCTRL1a.Text = set_string(1505, "Tastatur, Rufnummer") 'bezTastenfeldTN
        rb_ModeCTRL1b.Text = set_string(1506, "Tastatur, Kurzwahl") 'bezTastenfeldKW
        rb_ModeCTRL2.Text = set_string(1219, "Hotline") 'bezHotline
        l_GeraeteSNZiffernmodus.Text = set_string(1220, "SN von ASI + Tastatur") 'lGeraeteSNZiffernm
        b_ASIProgrammieren.Text = set_string(1221, "ASI Programmieren") 'bASIProg
        l_WartenBisWahlart.Text = set_string(1222, "Verzögerung bis Wahlstart:") 'lWartenBisWa

        gb_Verbindungsstart.Text = set_string(1223, "Verbindungsstart")
        rb_ModeCTRL3.Text = set_string(1224, "ohne Taste-7") 'bezOhneT7 
        rb_ModeCTRL4.Text = set_string(1225, "mit Taste-7") 'bezMitT7

        gb_Amtstyp.Text = set_string(1226, "Amtstyp")
        rb_ModeCTRL5.Text = set_string(1227, "an Nebenstelle")
        rb_ModeCTRL6.Text = set_string(1228, "an öffentlichem Amt")
        l_VerzoegerungNachTuerruf.Text = set_string(1229, "Verzögerung nach Türruf")

        gb_ATInRuftonTimeout.Text = set_string(1230, "ATIn Rufton-Timeout")
        rb_ATIn_RuftonTOut1.Text = set_string(1231, "kurz, 10s")
        rb_ATIn_RuftonTOut2.Text = set_string(1232, "lang, 45s")

        gb_RuftonAustastung.Text = set_string(1233, "Hörton-Austastung")
        rb_StatusRuftonaustastung1.Text = set_string(1234, "Ruftöne nicht unterdrücken")
        rb_StatusRuftonaustastung2.Text = set_string(1235, "Ruftöne unterdrücken")

        gb_TKIKennton.Text = set_string(1236, "TKI Kennton")
        rb_StatusTKI_KenntonSenden1.Text = set_string(1237, "Kennton nicht senden")
        rb_StatusTKI_KenntonSenden2.Text = set_string(1238, "Kennton senden")

        gb_Amtskennziffer.Text = set_string(1239, "Amtskennziffer")
        gb_AmtskennzifferVorDerWahlziffer.Text = set_string(1240, "Amtskennziffer vor der Wahlziffer")
        rb_WahlspeicherAKZ1.Text = set_string(1241, "2-stellig, benutzerdefiniert")
        rb_WahlspeicherAKZ2.Text = set_string(1242, "100ms Flash Impuls erzeugen")
        rb_WahlspeicherAKZ3.Text = set_string(1243, "* - wählen")
        rb_WahlspeicherAKZ4.Text = set_string(1244, "# - wählen")
        rb_WahlspeicherAKZ5.Text = set_string(1245, "Flash + * - wählen")
        rb_WahlspeicherAKZ6.Text = set_string(1246, "Flash + ** - wählen")
        rb_WahlspeicherAKZ7.Text = set_string(1247, "** - wählen")

        l_WahlspeicherAKZ.Text = set_string(1239, "Amtskennziffer")
        l_Blocknummer.Text = set_string(1248, "Blocknummer")
        ' Strips the colon from text 111 for this column heading, while l_Bezeichnung_Internrufe
        ' keeps it.
        l_Bezeichnung.Text = set_string(111, "Bezeichnung").Replace(":", "")
        l_Wahlspeichernummer.Text = set_string(1249, "Wahlspeicher- nummer")
        l_SNzumWahlspeicher.Text = set_string(1250, "SN zum Wahlspeicher")
        l_Telefonnummer.Text = set_string(1251, "Telefonnummer")
        l_NachfolgenderWahlspeicher.Text = set_string(1252, "Nachfolgender Wahlspeicher")
        l_WahlspeicherNachtbetrieb.Text = set_string(1253, "Wahlspeicher Nachtbetrieb")
        l_Rufzeit.Text = set_string(1254, "Rufzeit")
        l_TOEAutomatik.Text = set_string(1255, "TÖ Automatik aktivieren")
        l_AktorSchaltzeit.Text = set_string(1256, "Aktor Schaltzeit")
        gb_Sensorfunktion.Text = set_string(158, "Sensorfunktion")
        rb_SensorModeCTRL1.Text = set_string(1257, "Anruf auslösen, nur Alarmton") 'bezAlarmton
        rb_SensorModeCTRL2.Text = set_string(1258, "Anruf auslösen, Sprechen zur AS") 'bezSprechen
        rb_SensorModeCTRL3.Text = set_string(1259, "Türöffnerkommmando senden") 'bezTuer
        rb_SensorModeCTRL4.Text = set_string(1260, "Tag/ Nacht Umschaltung") 'bezTagNacht
        l_EPort_AS_Adresse.Text = set_string(1261, "AS-Adresse bei Anruf:") 'lAdresseBeiAnruf
        l_EPort_WMEM_Nummer.Text = set_string(1262, "Wahlspeicher Nummer:") 'lWahlspeicherNummer
        gb_WahlspeicherSensor.Text = set_string(1263, "Wahlspeicher zum Sensor")
        l_bezeichnung_Sensor.Text = set_string(111, "Bezeichnung").Replace(":", "")
        l_Telefonnummer_Sensor.Text = set_string(1251, "Telefonnummer")
        l_NachfolgenderWahlspeicher_Sensor.Text = set_string(1252, "Nachfolgender Wahlspeicher")
        l_WahlspeicherNachtbetrieb_Sensor.Text = set_string(1253, "Wahlspeicher Nachtbetrieb")
        l_Rufzeit_Sensor.Text = set_string(1254, "Rufzeit")
        l_TOEAutomatik_Sensor.Text = set_string(1255, "TÖ Automatik aktivieren")
        l_AktorSchaltzeit_Sensor.Text = set_string(1256, "Aktor Schaltzeit")
        gb_InternrufeZumTKI.Text = set_string(1264, "Internrufe zum TKI")
        rb_StatusInternrufe1.Text = set_string(1265, "ignorieren")
        rb_StatusInternrufe2.Text = set_string(1266, "als Türruf")
        rb_StatusInternrufe3.Text = set_string(1267, "als Etagenruf")
        gb_InternrufeVomTKI.Text = set_string(1268, "Internrufe vom TKI")
        l_aktiv.Text = set_string(1269, "aktiv:")
        l_Bezeichnung_Internrufe.Text = set_string(111, "Bezeichnung:")
        l_SN.Text = set_string(1270, "SN:")
        ' The same "Taste" text gets the suffixes -4, -5 and -6, so these labels name keys 4 to 6.
        l_Taste4.Text = set_string(1271, "Taste") & "-4:"
        l_Taste5.Text = set_string(1271, "Taste") & "-5:"
        l_Taste6.Text = set_string(1271, "Taste") & "-6:" 

        gb_Busschleife.Text = set_string(1309, "Bus Schleife") ' busschl
        rb_20ohm.Text = set_string(1310, "20 Ohm, normal") ' toe20ohm
        rb_60ohm.Text = set_string(1311, "60 Ohm, lang") 'toe60ohm
        l_sprechzeit.Text = set_string(1422, "Sprechzeit")

        l_tueroeffnenMit.Text = set_string(1498, "Türöffnen mit:")
        l_lichtSchaltenMit.Text = set_string(1499, "Licht schalten mit:")
        l_BeendenMit.Text = set_string(1500, "Beenden mit:")
        gb_TastenfunktionenSprechen.Text = set_string(1501, "Tastenfunktionen beim Sprechen")
        gb_tastenfunktionenAnruf.Text = set_string(1502, "Tastenfunktionen bei Anruf")
        l_anrufAnnehmenMit.Text = set_string(1503, ">Anruf annehmen mit:")
        rb_ATIn_RuftonTOut3.Text = set_string(1548, "AUS, sofort verbinden")


        gb_BesetzttonErkennung.Text = set_string(1592, "Besetztton Erkennung")
        l_AnzElemente.Text = set_string(1593, "Anzahl Elemente")
        l_Bewertung.Text = set_string(1595, "Bewertung")
        ' The choices arrive as one pipe-separated string, so their order sets the index later
        ' taken from byte 18.
        cb_Bewertung.Items.AddRange(set_string(1596, "").Split("|"c))

        ' Adds eight items, "3 x" to "10 x", at indexes 0 to 7, which matches the mapping of the
        ' byte 22 digit further down.
        For i = 3 To 10
            cb_AnzElemente.Items.Add(i & " x " & set_string(1594, "Ton-Pause"))
        Next

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' PARAMETER
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim tempCommStatusID As Char = myowner.o_stoarage.Status
        ' Bytes 59 to 62 hold key numbers that are looked up as "Taste-1" to "Taste-9". A value of
        ' 10 or more is replaced by a default before use (7, 7, 8 or 9). For example, byte 59 = 12
        ' becomes 7 and selects "Taste-7".
        If myowner.o_stoarage.get_byte(0, 59) >= 10 Then myowner.o_stoarage.set_byte(0, 59, 7, False)
        If myowner.o_stoarage.get_byte(0, 60) >= 10 Then myowner.o_stoarage.set_byte(0, 60, 7, False)
        If myowner.o_stoarage.get_byte(0, 61) >= 10 Then myowner.o_stoarage.set_byte(0, 61, 8, False)
        If myowner.o_stoarage.get_byte(0, 62) >= 10 Then myowner.o_stoarage.set_byte(0, 62, 9, False)

        ' Kept True for the whole storage read and set back to False after the busy-tone values
        ' are read.
        myowner.o_stoarage.resistent = True

        Dim paramBlockNr As Byte = myowner.o_stoarage.get_byte(0, 10) ' Zugriffsnummer

        ' The bit field returned by get_bits is turned into a number by Bin2Dec.
        Dim WahlspeicherAnzahl As Integer = Bin2Dec(myowner.o_stoarage.get_bits(0, 37, 3, 20))
        ' In VB, / always gives a Double. If the field is an integer type, the quotient is rounded
        ' rather than truncated. The field is used below to pick the block number.
        myowner.blknrMinusBefehlsOffset = WahlspeicherAnzahl / myowner.WahlspeicherGroesse

        ' Bit 0 of byte 17 drives this box, and bit 0 of byte 18 the error tone. Byte 18 also
        ' holds the busy-tone rating in its high hex digit.
        cb_StatusAufschaltton.Checked = myowner.o_stoarage.get_bit(0, 17, 0)
        cb_StatusFehlerton.Checked = myowner.o_stoarage.get_bit(0, 18, 0)

        ' Byte 16 values 0, 1 and 2 pick a priority. Any other value checks none of the three.
        Select Case myowner.o_stoarage.get_byte(0, 16)
            Case 0 : rb_verbindungsAufbau1.Checked = True
            Case 1 : rb_verbindungsAufbau2.Checked = True
            Case 2 : rb_verbindungsAufbau3.Checked = True
        End Select

        ' Only &H22 and &H33 are recognized, as long and short format. Any other value leaves the
        ' group as designed.
        Select Case myowner.o_stoarage.get_byte(0, 23)
            Case &H22 : rb_StatusTOE_Laenge2.Checked = True
            Case &H33 : rb_StatusTOE_Laenge1.Checked = True
        End Select

        Select Case myowner.o_stoarage.get_byte(0, 57)
            Case &H0 : rb_20ohm.Checked = True
            Case &H1 : rb_60ohm.Checked = True
        End Select

        ' The items are "Taste-1" to "Taste-9", so the key number minus one is the index.
        For i = 1 To 9
            comb_anrufAnnehmenMit.Items.Add(set_string(1271, "Taste") & "-" & i)
        Next

        ' Byte 59 was clamped above. A value of 0 gives index -1, which clears the selection.
        comb_anrufAnnehmenMit.SelectedIndex = myowner.o_stoarage.get_byte(0, 59) - 1
        ' Called before the three lookups below. Those lookups select an entry only if the
        ' matching "Taste-n" text is already among a combo's items, so a key that isn't offered
        ' leaves that combo unselected.
        comb_TastenfunktionenSprechenAnpassen()
        If comb_tueroeffnenMit.Items.Contains(set_string(1271, "Taste") & "-" & myowner.o_stoarage.get_byte(0, 60)) Then comb_tueroeffnenMit.SelectedItem = set_string(1271, "Taste") & "-" & myowner.o_stoarage.get_byte(0, 60)
        If comb_LichtSchaltenMit.Items.Contains(set_string(1271, "Taste") & "-" & myowner.o_stoarage.get_byte(0, 61)) Then comb_LichtSchaltenMit.SelectedItem = set_string(1271, "Taste") & "-" & myowner.o_stoarage.get_byte(0, 61)
        If comb_BeendenMit.Items.Contains(set_string(1271, "Taste") & "-" & myowner.o_stoarage.get_byte(0, 62)) Then comb_BeendenMit.SelectedItem = set_string(1271, "Taste") & "-" & myowner.o_stoarage.get_byte(0, 62)

        ' Eighteen items: 1 to 9 seconds, then 10 to 90 in steps of 10.
        For i = 1 To 9
            cbox_APort_Schaltzeit.Items.Add(i & " " & "sec.")
        Next
        For i = 10 To 90 Step 10
            cbox_APort_Schaltzeit.Items.Add(i & " " & "sec.")
        Next

        ' Matched below as item text, so only values whose "n sec." text is in the list get
        ' selected.
        Dim schaltzeit As Byte = myowner.o_stoarage.get_byte(0, 28)
        'sec. -Eintrage fuehren zu unerlaubte Werte (11bis 19) für Schaltzeit 
        'Fehlerkorrektur: T2029 / T5471
        If ((schaltzeit > 10) And (schaltzeit < 20)) Then
            ' For example, a stored 15 becomes 5 and selects "5 sec.". A value such as 95 has no
            ' item and selects nothing.
            schaltzeit = schaltzeit - 10
        End If
        Dim schaltzeitAsString = schaltzeit.ToString & " sec."
        If cbox_APort_Schaltzeit.Items.Contains(schaltzeitAsString) Then cbox_APort_Schaltzeit.SelectedItem = schaltzeitAsString

        Dim sprechzeitWert As Byte = myowner.o_stoarage.get_byte(0, 29)
        ' 88 means unlimited talk time. Every other value checks the user-defined option and maps
        ' to an index: 12 to 19 give value minus 3 (12 → 9), 11 gives 5, and the rest give
        ' value/10 − 1 (30 → 2). Because / yields a Double, 25 gives 1.5, which rounds to 2.
        Select Case sprechzeitWert
            Case 88 : rb_Sprechzeit1.Checked = True
            Case 12 To 19
                rb_Sprechzeit2.Checked = True
                cbox_Sprechzeit.SelectedIndex = sprechzeitWert - 11 + 8
            Case 11 : rb_Sprechzeit2.Checked = True : cbox_Sprechzeit.SelectedIndex = 5
            Case Else : rb_Sprechzeit2.Checked = True : cbox_Sprechzeit.SelectedIndex = sprechzeitWert / 10 - 1
        End Select

        ' The 4-bit field minus one is capped at 8. A field of 12 selects index 8, 3 selects index
        ' 2, and 0 gives -1, which means no selection.
        cbox_RufeUndZeit.SelectedIndex = Math.Min(Bin2Dec(myowner.o_stoarage.get_bits(0, 15, 3, 4)) - 1, 8)

        ' Checks the default first, then applies the stored bit to the other option. If the bit is
        ' False, the default stays checked. This relies on both radio buttons sharing a container.
        ' The same pattern is used for the Wahlarten, start and Amtstyp groups and the two tone
        ' groups below.
        rb_RufannahmeFunktion1.Checked = True
        rb_RufannahmeFunktion2.Checked = myowner.o_stoarage.get_bit(0, 53, 0)

        ' Only the value 68 means the entry PIN is asked for. Every other value, 0 included, means
        ' it is not.
        Select Case myowner.o_stoarage.get_byte(0, 21)
            Case 68 : rb_StatusEingangsPIN1.Checked = True
            Case Else : rb_StatusEingangsPIN2.Checked = True
        End Select

        With tb_TKI_PinCode
            .Text = ""
            ' Builds the PIN from bytes 24 to 27 as decimal text. A stored 10 is written as "0",
            ' so the bytes 1, 10, 3, 4 give "1034".
            For i = 0 To 3
                Select Case myowner.o_stoarage.get_byte(0, 24 + i)
                    Case 10 : .Text &= "0"
                    Case Else : .Text &= myowner.o_stoarage.get_byte(0, 24 + i)
                End Select
            Next
        End With

        ' Item 0 is the tone-controlled entry and items 1 to 9 are seconds, so the 4-bit field is
        ' used directly as the index, capped at 9.
        cbox_RufeUndZeit2.Items.Add(set_string(1421, "tongesteuert"))
        For i = 1 To 9
            cbox_RufeUndZeit2.Items.Add(i & " sec.")
        Next
        cbox_RufeUndZeit2.SelectedIndex = Math.Min(Bin2Dec(myowner.o_stoarage.get_bits(0, 15, 7, 4)), 9)

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' MELDER
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        rb_ModeCTRL0.Checked = True
        ' rb_ModeCTRL2 is applied after this from bit 6. If that bit is set, it wins over the
        ' keypad option. rb_ModeCTRL1b is never checked here.
        rb_ModeCTRL1a.Checked = myowner.o_stoarage.get_bit(0, 4, 3)
        rb_ModeCTRL3.Checked = True
        rb_ModeCTRL4.Checked = myowner.o_stoarage.get_bit(0, 4, 4)
        rb_ModeCTRL5.Checked = True
        rb_ModeCTRL6.Checked = myowner.o_stoarage.get_bit(0, 4, 5)
        rb_ModeCTRL2.Checked = myowner.o_stoarage.get_bit(0, 4, 6)

        Dim SEC_PER_ENTRY As Int16 = 5
        'Hotfix: Fehlerhafte Firmware Version 1.5.9.6 vom FEB. 2012
        If myowner.fw_version < 1296 And myowner.fw_version > 0 Then
            SEC_PER_ENTRY = 30
        End If

        ' Fills up to ten items, 0 to 45 seconds in steps of 5 (or 0 to 270 in steps of 30), and
        ' keeps any items already present. Byte 52 is the step index, capped at 9.
        While cbox_BelegenVerzoegerung.Items.Count < 10
            cbox_BelegenVerzoegerung.Items.Add(cbox_BelegenVerzoegerung.Items.Count * SEC_PER_ENTRY & " sec.")
        End While
        cbox_BelegenVerzoegerung.SelectedIndex = Math.Min(myowner.o_stoarage.get_byte(0, 52), 9)

        ' Byte 31 holds the timeout: 2 means connect at once, 10 means 10 s and 45 means 45 s.
        ' Other values check none.
        Select Case myowner.o_stoarage.get_byte(0, 31)

            Case 2 : rb_ATIn_RuftonTOut3.Checked = True
            Case 10 : rb_ATIn_RuftonTOut1.Checked = True
            Case 45 : rb_ATIn_RuftonTOut2.Checked = True

        End Select

        rb_StatusRuftonaustastung1.Checked = True
        rb_StatusRuftonaustastung2.Checked = myowner.o_stoarage.get_bit(0, 54, 0)

        rb_StatusTKI_KenntonSenden1.Checked = True
        rb_StatusTKI_KenntonSenden2.Checked = myowner.o_stoarage.get_bit(0, 55, 0)

        ' Evaluated from the sensor radio states as they stand now, before byte 5 is applied by
        ' the Select below.
        gb_WahlspeicherSensor.Visible = rb_SensorModeCTRL2.Checked Or rb_SensorModeCTRL1.Checked
        l_EPort_AS_Adresse.Visible = rb_SensorModeCTRL2.Checked
        l_EPort_WMEM_Nummer.Visible = rb_SensorModeCTRL2.Checked Or rb_SensorModeCTRL1.Checked
        cbox_EPort_AS_Adresse.Visible = rb_SensorModeCTRL2.Checked
        cbox_EPort_WMEM_Nummer.Visible = rb_SensorModeCTRL2.Checked Or rb_SensorModeCTRL1.Checked
        ' Index 64 stands for the "deaktiviert" entry appended after the range given to init, so
        ' the stored address is capped at 64.
        cbox_EPort_AS_Adresse.init(0, 63, "", -1, False)
        cbox_EPort_AS_Adresse.Items.Add(set_string(791, "deaktiviert"))
        cbox_EPort_AS_Adresse.SelectedIndex = Math.Min(myowner.o_stoarage.get_byte(0, 6), 64)

        ' Mode 0 has two meanings. With the address disabled (index 64), the sensor gives an alarm
        ' tone only. Otherwise it connects speech to the given address.
        Select Case myowner.o_stoarage.get_byte(0, 5)
            Case 0 : If cbox_EPort_AS_Adresse.SelectedIndex = 64 Then rb_SensorModeCTRL1.Checked = True Else rb_SensorModeCTRL2.Checked = True
            Case 1 : rb_SensorModeCTRL3.Checked = True
            Case 2 : rb_SensorModeCTRL4.Checked = True

        End Select

        Dim Epoerttemp As Integer
        ' Sets how many dial-memory numbers a sensor may use for each device type. An unlisted
        ' fbo_typ leaves 0, which gives one item.
        Select Case myowner.fbo_typ
            Case 0 'FBO14 und FBO2 und F2O1
                Epoerttemp = 4
            Case 1 'FBOADV-1
                Epoerttemp = 16
            Case 2 'FBOADV-2
                Epoerttemp = 32
            Case 3 'FBOADV-3
                Epoerttemp = 64
            Case 4 'F2O1
                Epoerttemp = 16
        End Select
        ' Fills the list with Epoerttemp + 1 numbers starting at 10, so index n shows n + 10. Type
        ' 1, for example, gets 10 to 26.
        While cbox_EPort_WMEM_Nummer.Items.Count < Epoerttemp + 1
            cbox_EPort_WMEM_Nummer.Items.Add(cbox_EPort_WMEM_Nummer.Items.Count + 10)
        End While
        cbox_EPort_WMEM_Nummer.SelectedIndex = Math.Min(myowner.o_stoarage.get_byte(0, 7), Epoerttemp)

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Internrufe
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Select Case myowner.o_stoarage.get_byte(0, 19)
            Case 0 : rb_StatusInternrufe1.Checked = True
            Case 1 : rb_StatusInternrufe2.Checked = True
            Case 2 : rb_StatusInternrufe3.Checked = True
        End Select

        ' The three serial numbers start at bytes 40, 43 and 46, three bytes apart.
        With tb_InternSN1
            .load_my_address(0, 40, myowner.o_stoarage)
        End With
        With tb_InternSN2
            .load_my_address(0, 43, myowner.o_stoarage)

        End With
        With tb_InternSN3
            .load_my_address(0, 46, myowner.o_stoarage)
        End With
        ' A loaded number above zero counts as active. The matching text box is editable only
        ' while its check box is checked.
        cb_InternSN1.Checked = CInt(tb_InternSN1.Text) > 0
        cb_InternSN2.Checked = CInt(tb_InternSN2.Text) > 0
        cb_InternSN3.Checked = CInt(tb_InternSN3.Text) > 0

        tb_InternSN1.Enabled = cb_InternSN1.Checked
        tb_InternSN2.Enabled = cb_InternSN2.Checked
        tb_InternSN3.Enabled = cb_InternSN3.Checked

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        cbox_WahlspeicherAKZ.Items.Add(0)
        While cbox_WahlspeicherAKZ.Items.Count < 91
            cbox_WahlspeicherAKZ.Items.Add(9 + cbox_WahlspeicherAKZ.Items.Count)
        End While
        'EInlesen des Status des Tasters Ämtskennziffer vor der Wahlziffe
        Dim offsetMinusBlock16ByteAdress As Integer = (myowner.offset + 16 * (myowner.WahlspeicherGroesse + 1)) \ 256
        Dim blknrMinusBlock16DataBlockNr As Short
        Try
            ' Reads the byte as hex, turns each A into 0 and keeps the text before the first F. So
            ' &H2A gives 20, &HAF gives 0, and &H5F gives 5, which matches neither branch below.
            ' Text that isn't a number, such as "B3", makes CInt throw and gives -1, which also
            ' selects nothing.
            blknrMinusBlock16DataBlockNr = CInt(Hex(myowner.o_stoarage.get_byte(offsetMinusBlock16ByteAdress, myowner.offset + 4 + 16 * (myowner.WahlspeicherGroesse + 1) - offsetMinusBlock16ByteAdress * 256)).Replace("A", "0").Split("F"c)(0))
        Catch ex As Exception
            blknrMinusBlock16DataBlockNr = -1
        End Try
        If blknrMinusBlock16DataBlockNr > 9 And blknrMinusBlock16DataBlockNr < 100 Then
            cbox_WahlspeicherAKZ.SelectedIndex = Math.Min(blknrMinusBlock16DataBlockNr, 99) - 9
        ElseIf blknrMinusBlock16DataBlockNr = 0 Then
            cbox_WahlspeicherAKZ.SelectedIndex = 0
        End If
        ' The same byte picks the prefix mode. &HDB needs the next byte to tell the two Flash
        ' variants apart. Any unlisted value counts as the two-digit user-defined code chosen in
        ' the combo above.
        Select Case myowner.o_stoarage.get_byte(offsetMinusBlock16ByteAdress, myowner.offset + 4 + 16 * (myowner.WahlspeicherGroesse + 1) - offsetMinusBlock16ByteAdress * 256)
            Case &HDFI : rb_WahlspeicherAKZ2.Checked = True
            Case &HBFI : rb_WahlspeicherAKZ3.Checked = True
            Case &HCFI : rb_WahlspeicherAKZ4.Checked = True
            Case &HDBI
                If myowner.o_stoarage.get_byte(offsetMinusBlock16ByteAdress, myowner.offset + 5 + 16 * (myowner.WahlspeicherGroesse + 1) - offsetMinusBlock16ByteAdress * 256) = &HBFI Then
                    rb_WahlspeicherAKZ6.Checked = True
                Else
                    rb_WahlspeicherAKZ5.Checked = True
                End If
            Case &HBBI : rb_WahlspeicherAKZ7.Checked = True
            Case Else : rb_WahlspeicherAKZ1.Checked = True
        End Select
        ' The loop runs WahlspeicherGroesse + 1 times. The last control, i = WahlspeicherGroesse,
        ' goes into the sensor group. The others are stacked 30 px apart on the dial-memory tab
        ' and are the only ones added to mywahlspeicher.
        For i = 0 To myowner.WahlspeicherGroesse
            tempWahlspeicher = New ds_fbo1000(i, myowner)
            tempWahlspeicher.init()
            tempWahlspeicher.Name = "Wahlspeicher" & (i + 1)
            If i = myowner.WahlspeicherGroesse Then
                tempWahlspeicher.Location = New Point(16, 85)
                gb_WahlspeicherSensor.Controls.Add(tempWahlspeicher)
            Else
                tempWahlspeicher.Location = New Point(31, 375 + (i * 30))
                TabWahlspeicher.Controls.Add(tempWahlspeicher)
                mywahlspeicher.Add(tempWahlspeicher)
            End If
        Next


        ' Offers block numbers from 10 to byte 9 + 10.
        For i = 0 To myowner.o_stoarage.get_byte(0, 9)
            comb_BlkNummer.Items.Add(i + 10)
        Next
        ' The index makes the selected item equal the command offset plus byte 10. With an offset
        ' of 2 and byte 10 = 12, index 4 shows 14.
        comb_BlkNummer.SelectedIndex = myowner.blknrMinusBefehlsOffset + myowner.o_stoarage.get_byte(0, 10) - 10

        cbox_typ.SelectedIndex = Math.Min(myowner.o_stoarage.get_byte(0, 0), 3)
        tb_SN20bit_Parallel.load_my_address(0, 34, myowner.o_stoarage)

        TabWahlspeicher.Show()
        TabParameter.Show()

        ' Type 4 runs without dial memories, so the dialing controls are disabled and the tab is
        ' removed. The memory controls created above stay in mywahlspeicher.
        If myowner.fbo_typ = 4 Then
            l_typ.Visible = False
            cbox_typ.Visible = False
            gb_Wahlarten.Enabled = False
            gb_Amtstyp.Enabled = False
            l_VerzoegerungNachTuerruf.Enabled = False
            cbox_BelegenVerzoegerung.Enabled = False
            TabControl1.TabPages.Remove(TabWahlspeicher)
            l_EPort_WMEM_Nummer.Enabled = False
            cbox_EPort_WMEM_Nummer.Enabled = False
            l_NachfolgenderWahlspeicher_Sensor.Enabled = False
            l_WahlspeicherNachtbetrieb_Sensor.Enabled = False

        End If

        'Anzahl, Bedeutung und Bewertung eines besetzttones:
        'anz
        anzElementeIndex = CInt("&h" & myowner.o_stoarage.get_byte_hex(0, 22).Substring(0, 1))
        Select Case anzElementeIndex
            Case 3 To 9
                anzElementeIndex -= 3
            Case &HA
                anzElementeIndex = 7
            Case Else
                '-1 bedeutet keine auswahl
                anzElementeIndex = -1
        End Select
        cb_AnzElemente.SelectedIndex = anzElementeIndex


        'Bewertung
        bewertungIndex = CInt("&h" & myowner.o_stoarage.get_byte_hex(0, 18).Substring(0, 1))
        cb_Bewertung.SelectedIndex = bewertungIndex


        ' Restored only after the last storage read. Reads added below this point would run with
        ' resistent back at False.
        myowner.o_stoarage.resistent = False
        myowner.o_stoarage.Status = tempCommStatusID

        'End of Block
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        tb_BezeichnungInternSN1.Tag = 0
        tb_BezeichnungInternSN1.Text = myowner.bezeichnungInternSN(0)
        tb_BezeichnungInternSN2.Tag = 1
        tb_BezeichnungInternSN2.Text = myowner.bezeichnungInternSN(1)
        tb_BezeichnungInternSN3.Tag = 2
        tb_BezeichnungInternSN3.Text = myowner.bezeichnungInternSN(2)

        form_main.UpdateTree(False)
        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung
        gb_version.Text = set_string(4, "Version")
        ' An empty software version means the versions were not read. The hardware label is then
        ' cleared.
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        'Kontrollieren, ob es neue FBAs gibt
        If myowner.fw_version < 1295 And myowner.fw_version > 0 Then
            'wenn nicht, die auswahl dort nicht anzeigen und freelassen
            rb_ATIn_RuftonTOut3.Visible = False
            gb_BesetzttonErkennung.Visible = False
        End If

        'Suchtabelle
        cbox_APort_Schaltzeit.Tag = l_AktorSchlatzeittaste.Text
        cbox_typ.Tag = l_typ.Text
        cbox_Sprechzeit.Tag = l_sprechzeit.Text
        cbox_RufeUndZeit.Tag = l_AnzahlRufsignale.Text
        tb_TKI_PinCode.Tag = l_PINCode.Text
        tb_SN20bit_Parallel.Tag = l_GeraeteSNZiffernmodus.Text
        cbox_RufeUndZeit2.Tag = l_WartenBisWahlart.Text
        cbox_BelegenVerzoegerung.Tag = l_VerzoegerungNachTuerruf.Text
        comb_BlkNummer.Tag = l_Blocknummer.Text
        cbox_WahlspeicherAKZ.Tag = l_WahlspeicherAKZ.Text
        cbox_EPort_WMEM_Nummer.Tag = l_EPort_WMEM_Nummer.Text
        cbox_EPort_AS_Adresse.Tag = l_EPort_AS_Adresse.Text
        comb_tueroeffnenMit.Tag = l_tueroeffnenMit.Text
        comb_LichtSchaltenMit.Tag = l_lichtSchaltenMit.Text
        comb_BeendenMit.Tag = l_BeendenMit.Text
        comb_anrufAnnehmenMit.Tag = l_anrufAnnehmenMit.Text
        cb_AnzElemente.Tag = l_AnzElemente.Text
        cb_Bewertung.Tag = l_Bewertung.Text

        For i = 1 To 3
            ' Controls are found by name inside gb_InternrufeVomTKI. Renaming one makes the lookup
            ' return Nothing and the .Tag access throw. Check box i gets the caption of key 3 + i,
            ' so SN1 goes with "Taste-4".
            gb_InternrufeVomTKI.Controls("cb_InternSN" & i).Tag = gb_InternrufeVomTKI.Controls("l_Taste" & (3 + i)).Text
            gb_InternrufeVomTKI.Controls("tb_BezeichnungInternSN" & i).Tag &= "#" & l_Bezeichnung_Internrufe.Text
            ' Stores the l_SN label control itself, not its text.
            gb_InternrufeVomTKI.Controls("tb_InternSN" & i).Tag = l_SN
        Next

    End Sub

End Class
