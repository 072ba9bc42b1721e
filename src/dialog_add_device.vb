' Adds one configured device to a chosen project: the user picks a project, picks a device
' category with a radio button, picks a model from the second list and types a serial number. Load
' fills the project list from form_main.o_projektliste and disables the main form's add-device
' menu entries, which dialog_add_device_FormClosed enables again. Each category handler clears and
' refills the model list according to the OBDAVIO and BELSAVEX settings, and the selection and
' text events call OK_aktivieren, which can switch the OK button on. The OK handler checks the
' input, maps TKAS and TKIS model names onto shared labels, wraps a new obdavio_device in the
' configuration class that the label selects, and adds it to the project's device list under the
' serial number. It then refreshes the main tree and closes.
Option Compare Text
Option Strict Off
Option Explicit On

''' <summary>
''' Formular zur Eingabe bzw. Auswahl der Geräte, die sich an der entsprechenden Position 
''' im Projekt befinden sollen
''' </summary>
''' <remarks>Durch die Auswahl des neuen Geräts kann zusätzlich auch gleich die Seriennummer eingegeben werden. </remarks>
Public Class dialog_add_device

    ''' <summary>Benutzer klickt OK => Gerät wurde hinzugefügt </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The checks run in a fixed order: a selected project, a non-empty serial number, a serial
        ' not yet in that project's device list, then a selected model. Each failure shows a
        ' message and adds nothing. Only the model check uses Exit Sub. The other checks fall
        ' through their nested Else blocks to End Sub, so the dialog stays open with the current
        ' input and the user can correct it and press OK again.
        DialogResult = DialogResult.OK
        ' Only the selection count of the project list is tested here. OK_aktivieren also demands
        ' exactly one selected project before it enables OK, but OK can stay enabled after the
        ' input changes, so this test is what stops a click with no project.
        If lb_projekt.SelectedItems.Count = 0 Then
            ' Each message here, and every caption in Load, comes from set_string called with a
            ' number and a German text. The same number is reused wherever the same text appears,
            ' for example 13 for the model prompt and 938 for the no-bus entry.
            MessageBox.Show(set_string(280, "Bitte ein Projekt auswählen"))
        Else
            ' The serial is compared with the empty string only, so any other text passes,
            ' including "0" or spaces. ListBox2_SelectedIndexChanged empties this box each time a
            ' model is picked, so in practice the serial is typed after the model.
            If Seriennummer1.Text = "" Then
                MessageBox.Show(set_string(281, "Bitte eine Seriennummer eintragen"))
            Else
                ' One fresh obdavio_device is made for each click that gets this far. Its
                ' serialnumber is set below and it is handed to whichever configuration class the
                ' model label selects. Only the no-bus branch also sets i_treenode on it directly.
                Dim device As New obdavio_device
                ' The selected project entry is the s_name text that Load added for each project.
                ' That text is handed to Item to fetch the project object from
                ' form_main.o_projektliste.
                Dim project As obdavio_project = form_main.o_projektliste.Item(lb_projekt.SelectedItem)
                ' Every Add below passes the serial number as its second argument. This test stops
                ' a second device with the same serial in one project before any configuration
                ' object is built. Only the chosen project's list is checked, not the other
                ' projects in o_projektliste.
                If project.geraeteliste.Contains(Seriennummer1.Text) = True Then
                    MessageBox.Show(set_string(282, "Seriennummer bereits vorhanden"))
                Else
                    ' The serial is set on the base device before it is wrapped. The branches from
                    ' IMM onward write it a second time onto the wrapper object after standard().
                    device.serialnumber = Seriennummer1.Text
                    ' The list text is translated here into the labels the Select Case below
                    ' knows. Names starting with "TKAS" collapse into one of four BELSAVEX AS labels,
                    ' except the LS914, AL2914 and ES2914 names, which keep their own text and
                    ' reach the "BELSAVEX Etagenstation Audio" branch under their own label. For
                    ' example "TKASAL114WW" becomes "BELSAVEX AS 1-4" and "TKASVAL128A" becomes "BELSAVEX
                    ' ASV 2-8". Names starting with "TKIS" become "BELSAVEX ISV", "ISW42x0" or "BELSAVEX
                    ' IS". Every other name passes through unchanged.
                    If ListBox2.SelectedItem Is Nothing Then
                        ' This branch leaves with Exit Sub and does not close the dialog. The
                        ' obdavio_device built above is dropped, and nothing has yet been added to
                        ' the project.
                        MessageBox.Show(set_string(13, "Gerät wählen:"))
                        Exit Sub
                    End If
                    ' The conversion below rewrites only geraetestring. ListBox2.SelectedItem
                    ' keeps the text the user picked, and several branches pass that original text
                    ' on, either to a constructor (BelsavexAsDevice, tkasi, dummy) or into s_name.
                    ' So two picks that convert to the same label can still end up as objects with
                    ' different names.
                    Dim geraetestring As String = CStr(ListBox2.SelectedItem)
                    'Kuddelmuddel zu anderen Bezeichnungen in der Konfigsoftware konvertieren
                    If geraetestring.StartsWith("TKAS") And Not (geraetestring.Contains("TKASLS914W") OrElse geraetestring.Contains("TKASLS914WW") OrElse geraetestring.Contains("TKASLS914LG") OrElse geraetestring.Contains("TKASLS914SW") OrElse geraetestring.Contains("TKASAL2914") OrElse geraetestring.Contains("TKASES2914") OrElse geraetestring.Contains("TKASAL2914AN")) Then
                        ' Every TKASV name also starts with TKAS, so the V test is nested inside
                        ' the TKAS branch. "TKASES114A" fails it and is sent to the AS labels in
                        ' the Else part.
                        If geraetestring.StartsWith("TKASV") Then
                            ' Any name containing "114" is taken as the 1-4 variant, and every
                            ' other name as 2-8. So "TKASVES114A" gives "BELSAVEX ASV 1-4" and
                            ' "TKASVES128" gives "BELSAVEX ASV 2-8".
                            If geraetestring.Contains("114") Then
                                geraetestring = "BELSAVEX ASV 1-4"
                            Else
                                geraetestring = "BELSAVEX ASV 2-8"
                            End If
                        Else
                            ' The non-V names follow the same "114" rule: "TKASAL114AWW" becomes
                            ' "BELSAVEX AS 1-4" and "TKASES128" becomes "BELSAVEX AS 2-8". Any
                            ' TKAS name without "114" in it lands on 2-8, not only the names
                            ' containing "128".
                            If geraetestring.Contains("114") Then
                                geraetestring = "BELSAVEX AS 1-4"
                            Else
                                geraetestring = "BELSAVEX AS 2-8"
                            End If
                        End If
                    ElseIf geraetestring.StartsWith("TKIS") Then
                        ' "TKISV" is tested before "TKISA5". "TKISVCDM514W" gives "BELSAVEX ISV" and
                        ' "TKISA514AW" gives "ISW42x0". "TKISASM514W" gives "BELSAVEX IS", because its
                        ' sixth character is "S", not "5".
                        If geraetestring.StartsWith("TKISV") Then
                            geraetestring = "BELSAVEX ISV"
                        ElseIf geraetestring.StartsWith("TKISA5") Then
                            geraetestring = "ISW42x0"
                        Else
                            ' TKIS names with neither V nor A5 right after TKIS end here. This
                            ' includes TKISLS914W, TKISAL2914 and TKISACM514W. Unlike the TKAS
                            ' side, no TKIS name is exempt from conversion.
                            geraetestring = "BELSAVEX IS"
                        End If
                    End If
                    ' Option Compare Text makes this Select Case and the = tests inside the
                    ' branches ignore case. Cases are tried from top to bottom and the first match
                    ' wins. Most branches follow one pattern: build the configuration object
                    ' around device, add it to the project under the serial number, call
                    ' standard(), and set erkannt to True. The branches from IMM onward also write
                    ' serialnumber and o_stoarage.Status. A list label that matches no Case falls
                    ' into Case Else and adds nothing.
                    Select Case geraetestring
                        Case "BELSAVEX AS 1-4"
                            ' The 1-4 and 2-8 labels make identical calls. The variant reaches the
                            ' object only through the original list text in the second argument,
                            ' for example "TKASAL128A" or "BELSAVEX AS 2-8". The third argument is
                            ' 1 for both AS labels and 2 for both ASV labels.
                            Dim belsavex_as As New BelsavexAsDevice(device, CStr(ListBox2.SelectedItem), 1)
                            project.geraeteliste.Add(belsavex_as, Seriennummer1.Text)
                            ' standard() runs after the object is already in the project's list,
                            ' and erkannt is set last, after the defaults. Most later branches
                            ' keep this order.
                            belsavex_as.standard()
                            belsavex_as.erkannt = True
                        Case "BELSAVEX ASV 1-4"
                            'Verstärker
                            Dim belsavex_asv As New BelsavexAsDevice(device, CStr(ListBox2.SelectedItem), 2)
                            project.geraeteliste.Add(belsavex_asv, Seriennummer1.Text)
                            belsavex_asv.standard()
                            belsavex_asv.erkannt = True
                        Case "BELSAVEX AS 2-8"
                            Dim belsavex_as As New BelsavexAsDevice(device, CStr(ListBox2.SelectedItem), 1)
                            project.geraeteliste.Add(belsavex_as, Seriennummer1.Text)
                            belsavex_as.standard()
                            belsavex_as.erkannt = True
                        Case "BELSAVEX ASV 2-8"
                            'Verstärker
                            Dim belsavex_asv As New BelsavexAsDevice(device, CStr(ListBox2.SelectedItem), 2)
                            project.geraeteliste.Add(belsavex_asv, Seriennummer1.Text)
                            belsavex_asv.standard()
                            belsavex_asv.erkannt = True
                        ' Seven TKAS names reach this branch unchanged because the conversion
                        ' exempts them. "BELSAVEX Etagenstation Audio" reaches it because it does
                        ' not start with TKAS. tkasi receives the picked list text rather than a
                        ' fixed label.
                        Case "BELSAVEX Etagenstation Audio", "TKASLS914W", "TKASLS914WW", "TKASLS914LG", "TKASLS914SW", "TKASAL2914", "TKASES2914", "TKASAL2914AN"
                            Dim etagenstation_Audio As New tkasi(device, CStr(ListBox2.SelectedItem))
                            project.geraeteliste.Add(etagenstation_Audio, Seriennummer1.Text)
                            etagenstation_Audio.standard()
                            etagenstation_Audio.erkannt = True

                        Case "BELSAVEX IS"
                            ' The second argument is 1 here and 2 for BELSAVEX ISV. &HFFF is the
                            ' same value that the BVS30, NBV2600, NBV3210 and VBVS30 branches
                            ' pass. Unlike in those branches, s_name is set here before Add and
                            ' standard().
                            Dim belsavex_is As New VideoConfigDevice(device, 1, &HFFF)
                            ' For converted TKIS names the name comes from the original list text,
                            ' e.g. "TKISCDM514W:", not from the label "BELSAVEX IS".
                            belsavex_is.s_name = ListBox2.SelectedItem & ":"
                            project.geraeteliste.Add(belsavex_is, Seriennummer1.Text)
                            belsavex_is.standard()
                            belsavex_is.erkannt = True
                        Case "BELSAVEX ISV"
                            ' This branch is reached by the converted TKISV names. For example,
                            ' "TKISVLS914W" becomes the label "BELSAVEX ISV" but gets the s_name
                            ' "TKISVLS914W:".
                            Dim belsavex_isv As New VideoConfigDevice(device, 2, &HFFF)
                            belsavex_isv.s_name = ListBox2.SelectedItem & ":"
                            project.geraeteliste.Add(belsavex_isv, Seriennummer1.Text)
                            belsavex_isv.standard()
                            belsavex_isv.erkannt = True
                        Case "AFP10000"
                            Dim afp10000 As New afp10000(device)
                            project.geraeteliste.Add(afp10000, Seriennummer1.Text)
                            afp10000.standard()
                            afp10000.erkannt = True

                        ' typ is the last digit of the model number, so "ASX13004" gives 4. The
                        ' inner Select has no Case Else, but the outer Case admits only these six
                        ' texts, so typ always ends up between 1 and 6. Both levels ignore case
                        ' under Option Compare Text.
                        Case "ASX13001", "ASX13002", "ASX13003", "ASX13004", "ASX13005", "ASX13006"
                            Dim typ As Int16, eingabe As String
                            eingabe = geraetestring
                            Select Case eingabe
                                Case "ASX13001"
                                    typ = 1
                                Case "ASX13002"
                                    typ = 2
                                Case "ASX13003"
                                    typ = 3
                                Case "ASX13004"
                                    typ = 4
                                Case "ASX13005"
                                    typ = 5
                                Case "ASX13006"
                                    typ = 6
                            End Select
                            Dim asx130x As New asx1300x(device, typ)
                            project.geraeteliste.Add(asx130x, Seriennummer1.Text)
                            asx130x.standard()
                            asx130x.erkannt = True
                        Case "PAK"
                            ' PakOutdoorStation gets 0 for the plain PAK and 3 for the two video
                            ' PAK labels below.
                            Dim pak As New PakOutdoorStation(device, 0)
                            project.geraeteliste.Add(pak, Seriennummer1.Text)
                            pak.standard()
                            pak.erkannt = True
                        Case "AVC11, VPAK", "AVC12, VPAK"
                            'Video-PAK
                            Dim pak As New PakOutdoorStation(device, 3)
                            project.geraeteliste.Add(pak, Seriennummer1.Text)
                            pak.standard()
                            ' s_name is written after standard(), so whatever standard() leaves in
                            ' it is replaced by the list text plus a colon, for example "AVC11,
                            ' VPAK:". The plain PAK branch above does not touch s_name.
                            pak.s_name = ListBox2.SelectedItem & ":"
                            pak.erkannt = True
                        Case "PDS, ASD"
                            ' The audio PDS uses PdsStation with 0. The video PDS below uses the
                            ' separate VpdsStation class, which takes no variant number.
                            Dim pds As New PdsStation(device, 0)
                            project.geraeteliste.Add(pds, Seriennummer1.Text)
                            pds.standard()
                            pds.erkannt = True
                        Case "AVD,VPDS"
                            'Video-PDS
                            Dim pds As New VpdsStation(device)
                            project.geraeteliste.Add(pds, Seriennummer1.Text)
                            pds.standard()
                            pds.erkannt = True
                        Case "PES, ASE"
                            Dim pes As New OutdoorStation(device)
                            project.geraeteliste.Add(pes, Seriennummer1.Text)
                            pes.standard()
                            pes.erkannt = True
                        Case "PDT, PET/04"
                            'PET/04
                            Dim pet_04 As New Pet04Device(Nothing, device)
                            project.geraeteliste.Add(pet_04, Seriennummer1.Text)
                            pet_04.standard()
                            pet_04.erkannt = True
                        Case "DCS263111"
                            'Digitale Lochkamera
                            Dim dcs26311 As New dcs263111(device)
                            project.geraeteliste.Add(dcs26311, Seriennummer1.Text)
                            dcs26311.standard()
                            dcs26311.erkannt = True
                        Case "AVE,VPES"
                            'Video-PES
                            Dim pes As New VpesDevice(device)
                            project.geraeteliste.Add(pes, Seriennummer1.Text)
                            pes.standard()
                            pes.erkannt = True
                        Case "PUK"
                            Dim puk_T As New OutdoorKeypadDevice(device)
                            project.geraeteliste.Add(puk_T, Seriennummer1.Text)
                            puk_T.standard()
                            puk_T.erkannt = True
                        Case "PUK-DSP"
                            'Ton-PUK
                            Dim puk_T As New OutdoorKeypadDevice(device)
                            project.geraeteliste.Add(puk_T, Seriennummer1.Text)
                            puk_T.s_name = "PUK-DSP:"
                            puk_T.standard()
                            puk_T.erkannt = True
                        Case "AVU,VPUK"
                            'Video-Puk
                            Dim puk As New AvuKeypadDevice(device)
                            project.geraeteliste.Add(puk, Seriennummer1.Text)
                            puk.standard()
                            puk.erkannt = True
                        Case "TCU2"
                            Dim tcu As New tcu(device)
                            project.geraeteliste.Add(tcu, Seriennummer1.Text)
                            tcu.standard()
                            tcu.erkannt = True
                        Case "CAE1001", "CAE1002", "CAE1003", "CAE2001", "CAE2002", "CAE2003"
                            ' iris is given the model text itself, for example "CAE2002", so all
                            ' six CAE labels build one class with different text.
                            Dim cae As New iris(device, geraetestring)
                            project.geraeteliste.Add(cae, Seriennummer1.Text)
                            cae.standard()
                            cae.erkannt = True
                        Case "ASI11000", "TKEBMA216"
                            ' ASI11000 and TKEBMA216 build TcuDevice with (False, False). AMI11100
                            ' further down builds it with (False, True).
                            Dim asi As New TcuDevice(device, False, False)
                            project.geraeteliste.Add(asi, Seriennummer1.Text)
                            asi.standard()
                            asi.erkannt = True
                        Case "ASI12000"
                            'Türstation
                            Dim asi As New Tcu4OutdoorStation(device, False)
                            project.geraeteliste.Add(asi, Seriennummer1.Text)
                            asi.standard()
                            asi.erkannt = True
                        Case "ASI11010"
                            'Video-Türstation
                            Dim asi As New tcp3(device)
                            project.geraeteliste.Add(asi, Seriennummer1.Text)
                            asi.standard()
                            asi.erkannt = True
                        Case "AMI11100"
                            'Monitoradaptermodul
                            Dim asi As New TcuDevice(device, False, True)
                            project.geraeteliste.Add(asi, Seriennummer1.Text)
                            asi.standard()
                            asi.erkannt = True
                        Case "AMI11110"
                            'Monitoradaptermodul
                            Dim ami As New Ami11110Module(device)
                            project.geraeteliste.Add(ami, Seriennummer1.Text)
                            ami.standard()
                            ami.erkannt = True
                        ' typ is the last digit (1 to 3), and Case Else gives 4, which the outer
                        ' Case limits to "AMI10904". The third BellKeyModule argument is 0 for
                        ' this group and 1 for the AMI1091x group below. So "AMI10902" builds
                        ' BellKeyModule(device, 2, 0) and "AMI10912" builds BellKeyModule(device,
                        ' 2, 1).
                        Case "AMI10901", "AMI10902", "AMI10903", "AMI10904" 'Lochkamera
                            Dim typ As Byte, eingabe As String
                            eingabe = geraetestring
                            Select Case eingabe
                                Case "AMI10901"
                                    typ = 1
                                Case "AMI10902"
                                    typ = 2
                                Case "AMI10903"
                                    typ = 3
                                Case Else
                                    typ = 4
                            End Select
                            Dim ami As New BellKeyModule(device, typ, 0)
                            project.geraeteliste.Add(ami, Seriennummer1.Text)
                            ami.standard()
                            ami.erkannt = True
                        Case "AMI10911", "AMI10912", "AMI10913", "AMI10914" 'Lochkamera
                            Dim typ As Byte, eingabe As String
                            eingabe = geraetestring
                            Select Case eingabe
                                Case "AMI10911"
                                    typ = 1
                                Case "AMI10912"
                                    typ = 2
                                Case "AMI10913"
                                    typ = 3
                                Case Else
                                    typ = 4
                            End Select
                            Dim ami As New BellKeyModule(device, typ, 1)
                            project.geraeteliste.Add(ami, Seriennummer1.Text)
                            ami.standard()
                            ami.erkannt = True
                        Case "AMI11400" 'digitaler Riegel
                            Dim ami As New ami11400(device)
                            project.geraeteliste.Add(ami, Seriennummer1.Text)
                            ami.standard()
                            ami.erkannt = True
                        Case "AMI11200" 'Paket Kombi
                            Dim ami As New Ami11200Module(device)
                            project.geraeteliste.Add(ami, Seriennummer1.Text)
                            ami.standard()
                            ami.erkannt = True
                        ' typ is 0 for AMI50, then 1, 2 and 3 for AMI10100, AMI10102 and AMI10105.
                        ' The number follows this order, not the digits, so "AMI10105" gives 3.
                        Case "AMI10100", "AMI10102", "AMI10105", "AMI50"
                            Dim typ As Byte, eingabe As String
                            eingabe = geraetestring
                            Select Case eingabe
                                Case "AMI50"
                                    typ = 0
                                Case "AMI10100"
                                    typ = 1
                                Case "AMI10102"
                                    typ = 2
                                Case "AMI10105"
                                    typ = 3
                            End Select
                            Dim ami As New ami1010x(device, typ)
                            project.geraeteliste.Add(ami, Seriennummer1.Text)
                            ami.standard()
                            ami.erkannt = True
                        Case "IMM1000", "IMM1100", "IMM1110", "IMM1300", "IMM1310", "IMM1500", "IMM2100", "IMM2110", "IMM2300", "IMM2310", "IMM2500"
                            'Innenstation 1.6, 1.13, 2.6, 2.13
                            Dim typ_imm As Int16 = 0
                            ' groesse_imm is 1 for the IMM1xxx texts and 2 for the IMM2xxx texts.
                            ' typ_imm starts at 0, which is also the value IMM1000 gets. For
                            ' example "IMM2310" gives size 2 and type 14, and "IMM1110" gives size
                            ' 1 and type 12.
                            Dim groesse_imm As Int16
                            'Größe ermitteln
                            If geraetestring = "IMM1000" Or geraetestring = "IMM1100" Or geraetestring = "IMM1110" Or geraetestring = "IMM1300" Or geraetestring = "IMM1310" Or geraetestring = "IMM1500" Then
                                groesse_imm = 1
                            Else
                                groesse_imm = 2
                            End If
                            'Typ ermitteln 1=Hörer, 2=Wahlfeld, 3=Innenkamera, 12=NFC, 4= Hupe, 14=2.Bus, 5=3.Bus
                            Select Case geraetestring
                                ' Each IMM1xxx and IMM2xxx pair with the same last three digits
                                ' shares one type number. IMM1000 has no IMM2 counterpart in this
                                ' Case.
                                Case "IMM1000"
                                    typ_imm = 0
                                Case "IMM1100", "IMM2100"
                                    typ_imm = 1
                                Case "IMM1110", "IMM2110"
                                    typ_imm = 12
                                Case "IMM1300", "IMM2300"
                                    typ_imm = 4
                                Case "IMM1310", "IMM2310"
                                    typ_imm = 14
                                Case "IMM1500", "IMM2500"
                                    typ_imm = 5
                            End Select
                            ' InjectionMoldingDevice takes the size and the type. ISW4100 further
                            ' down reuses the class with size 2 and type 0.
                            Dim inn As New InjectionMoldingDevice(device, groesse_imm, typ_imm)
                            project.geraeteliste.Add(inn, Seriennummer1.Text)
                            inn.standard()
                            ' s_name is built from the label after standard(), for example
                            ' "IMM1500:". Because the label came through the conversion unchanged,
                            ' this is the picked text.
                            inn.s_name = geraetestring & ":"
                            ' From this branch down, every branch that builds an object also
                            ' writes the serial onto the wrapper after standard() and sets
                            ' o_stoarage.Status to "a". The branches above this one do neither.
                            inn.serialnumber = Seriennummer1.Text
                            inn.o_stoarage.Status = "a"
                            inn.erkannt = True
                        ' The CAI type numbers partly match IMM: CAI1000 gets 0, CAI1100 gets 1,
                        ' CAI1200 gets 12, CAI2100 gets 4 and CAI2200 gets 14. So "CAI2100" builds
                        ' caixxxx(device, 4). caixxxx takes no size argument.
                        Case "CAI1000", "CAI1100", "CAI1200", "CAI2100", "CAI2200"
                            'Innenanlage 1.6, 1.13, 2.6, 2.13
                            Dim typ_imm As Int16 = 0
                            'Typ ermitteln 0=Hörer, 1=Wahlfeld, 12=NFC, 14=2.Bus, 4=3.Bus
                            Select Case geraetestring
                                Case "CAI1000"
                                    typ_imm = 0
                                Case "CAI1100"
                                    typ_imm = 1
                                Case "CAI1200"
                                    typ_imm = 12
                                Case "CAI2200"
                                    typ_imm = 14
                                Case "CAI2100"
                                    typ_imm = 4
                            End Select
                            Dim cai As New caixxxx(device, typ_imm)
                            project.geraeteliste.Add(cai, Seriennummer1.Text)
                            cai.standard()
                            cai.s_name = geraetestring & ":"
                            cai.serialnumber = Seriennummer1.Text
                            cai.o_stoarage.Status = "a"
                            cai.erkannt = True
                        Case "ISW4100"
                            'Basiskonsolenmodul
                            Dim i_tsw4100 As New InjectionMoldingDevice(device, 2, 0)
                            i_tsw4100.s_name = "ISW4100:"
                            project.geraeteliste.Add(i_tsw4100, Seriennummer1.Text)
                            i_tsw4100.standard()
                            i_tsw4100.serialnumber = Seriennummer1.Text
                            i_tsw4100.o_stoarage.Status = "a"
                            i_tsw4100.erkannt = True
                        Case "ISH1030"
                            ' IshDeviceConfig gets 0 for ISH1030 and 1 for TTN/TTF. IvhDevice
                            ' below gets 0 for IVH3222 and 1 for IVH4222.
                            Dim i_sh1030 As New IshDeviceConfig(device, 0)
                            project.geraeteliste.Add(i_sh1030, Seriennummer1.Text)
                            i_sh1030.standard()
                            i_sh1030.serialnumber = Seriennummer1.Text
                            i_sh1030.o_stoarage.Status = "a"
                            i_sh1030.erkannt = True
                        Case "IVH3222"
                            Dim i_vh3222 As New IvhDevice(device, 0)
                            project.geraeteliste.Add(i_vh3222, Seriennummer1.Text)
                            i_vh3222.standard()
                            i_vh3222.serialnumber = Seriennummer1.Text
                            i_vh3222.o_stoarage.Status = "a"
                            i_vh3222.erkannt = True
                        Case "IVH4222"
                            Dim i_vh4222 As New IvhDevice(device, 1)
                            project.geraeteliste.Add(i_vh4222, Seriennummer1.Text)
                            i_vh4222.standard()
                            i_vh4222.serialnumber = Seriennummer1.Text
                            i_vh4222.o_stoarage.Status = "a"
                            i_vh4222.erkannt = True
                        Case "ISH3030"
                            ' Ish3030Device serves eight labels through its second argument:
                            ' ISH3030 0, ISW3030 1, ISH3230 2, ISW3230 3, ISH3130 4, ISW3130 5,
                            ' ISW3330 6, ISH3022 7. The numbers do not follow the order of these
                            ' Case blocks.
                            Dim i_sh3030 As New Ish3030Device(device, 0)
                            project.geraeteliste.Add(i_sh3030, Seriennummer1.Text)
                            i_sh3030.standard()
                            i_sh3030.serialnumber = Seriennummer1.Text
                            i_sh3030.o_stoarage.Status = "a"
                            i_sh3030.erkannt = True
                        Case "ISH3022"
                            Dim i_sh3030 As New Ish3030Device(device, 7)
                            project.geraeteliste.Add(i_sh3030, Seriennummer1.Text)
                            i_sh3030.standard()
                            i_sh3030.serialnumber = Seriennummer1.Text
                            i_sh3030.o_stoarage.Status = "a"
                            i_sh3030.erkannt = True
                        Case "ISH3130"
                            Dim i_sh3030 As New Ish3030Device(device, 4)
                            project.geraeteliste.Add(i_sh3030, Seriennummer1.Text)
                            i_sh3030.standard()
                            i_sh3030.serialnumber = Seriennummer1.Text
                            i_sh3030.o_stoarage.Status = "a"
                            i_sh3030.erkannt = True

                        Case "ISH3230"
                            Dim i_sh3030 As New Ish3030Device(device, 2)
                            project.geraeteliste.Add(i_sh3030, Seriennummer1.Text)
                            i_sh3030.standard()
                            i_sh3030.serialnumber = Seriennummer1.Text
                            i_sh3030.o_stoarage.Status = "a"
                            i_sh3030.erkannt = True
                        Case "ISW3030"
                            Dim i_sw3030 As New Ish3030Device(device, 1)
                            project.geraeteliste.Add(i_sw3030, Seriennummer1.Text)
                            i_sw3030.standard()
                            i_sw3030.serialnumber = Seriennummer1.Text
                            i_sw3030.o_stoarage.Status = "a"
                            i_sw3030.erkannt = True
                        Case "ISW3130"
                            Dim i_sh3030 As New Ish3030Device(device, 5)
                            project.geraeteliste.Add(i_sh3030, Seriennummer1.Text)
                            i_sh3030.standard()
                            i_sh3030.serialnumber = Seriennummer1.Text
                            i_sh3030.o_stoarage.Status = "a"
                            i_sh3030.erkannt = True
                        Case "ISW3230"
                            Dim i_sh3030 As New Ish3030Device(device, 3)
                            project.geraeteliste.Add(i_sh3030, Seriennummer1.Text)
                            i_sh3030.standard()
                            i_sh3030.serialnumber = Seriennummer1.Text
                            i_sh3030.o_stoarage.Status = "a"
                            i_sh3030.erkannt = True
                        Case "ISW3330"
                            Dim i_sh3030 As New Ish3030Device(device, 6)
                            project.geraeteliste.Add(i_sh3030, Seriennummer1.Text)
                            i_sh3030.standard()
                            i_sh3030.serialnumber = Seriennummer1.Text
                            i_sh3030.o_stoarage.Status = "a"
                            i_sh3030.erkannt = True
                        Case "TTN/TTF"
                            Dim i_ttntsf As New IshDeviceConfig(device, 1)
                            project.geraeteliste.Add(i_ttntsf, Seriennummer1.Text)
                            i_ttntsf.standard()
                            i_ttntsf.serialnumber = Seriennummer1.Text
                            i_ttntsf.o_stoarage.Status = "a"
                            i_ttntsf.erkannt = True
                        Case "VMH"
                            'Vorortmodul Hörer
                            Dim vorort_hoerer As New vmx(device, 0)
                            project.geraeteliste.Add(vorort_hoerer, Seriennummer1.Text)
                            vorort_hoerer.standard()
                            vorort_hoerer.serialnumber = Seriennummer1.Text
                            vorort_hoerer.o_stoarage.Status = "a"
                            vorort_hoerer.erkannt = True
                        Case "VML"
                            'Vorortmodul Hörer
                            Dim vorort_hoerer As New vmx(device, 1)
                            project.geraeteliste.Add(vorort_hoerer, Seriennummer1.Text)
                            vorort_hoerer.standard()
                            vorort_hoerer.serialnumber = Seriennummer1.Text
                            vorort_hoerer.o_stoarage.Status = "a"
                            vorort_hoerer.erkannt = True
                        Case "VMF"
                            'Vorortmodul Hörer
                            Dim vorort_hoerer As New vmx(device, 2)
                            project.geraeteliste.Add(vorort_hoerer, Seriennummer1.Text)
                            vorort_hoerer.standard()
                            vorort_hoerer.serialnumber = Seriennummer1.Text
                            vorort_hoerer.o_stoarage.Status = "a"
                            vorort_hoerer.erkannt = True
                        Case "IVW2220 (Sky)", "IVW2221 (Sky)"
                            'Innenstation Sky
                            Dim typ As Int16
                            ' typ is the model number itself, 2220 or 2221, not a small index. The
                            ' outer Case admits only these two texts, so the Else part means
                            ' "IVW2221 (Sky)".
                            If geraetestring = "IVW2220 (Sky)" Then
                                typ = 2220
                            Else
                                typ = 2221
                            End If
                            Dim sky As New sky(device, typ)
                            project.geraeteliste.Add(sky, Seriennummer1.Text)
                            sky.standard()
                            sky.serialnumber = Seriennummer1.Text
                            sky.o_stoarage.Status = "a"
                            sky.erkannt = True
                        Case "IVW511x", "ISW5010", "IVW521x", "ISW5020", "ISW5031 (ISW5030)", "ISW5033", "ISW6031", "IVW7510", "ISW7010", "IVH7510", "ISH7010", "ISW6010", "IVW6511", "ISW7020", "ISW7030", "IVW7520"
                            'Innenstationen 1.1 Funkwahlfeld/Hörer, Hörer, TFT, Kamera, 1.2, 2.2, 1.3, 1.6, Türsprechanlage 
                            Dim typ As Int16, eingabe As String
                            ' typ follows this inner Select, not the order of the outer Case list:
                            ' ISW5010 0, IVW511x 1, IVW521x 2, ISW5020 3, "ISW5031 (ISW5030)" 4,
                            ' ISW5033 5, ISW6031 6, ISW7010 7, IVW7510 8, ISH7010 9, IVH7510 10,
                            ' ISW6010 11, IVW6511 12, ISW7030 13, ISW7020 14, IVW7520 15. The text
                            ' with the parenthesis must match in full, apart from case.
                            eingabe = geraetestring
                            Select Case eingabe
                                Case "ISW5010"
                                    typ = 0
                                Case "IVW511x"
                                    typ = 1
                                Case "IVW521x"
                                    typ = 2
                                Case "ISW5020"
                                    typ = 3
                                Case "ISW5031 (ISW5030)"
                                    typ = 4
                                Case "ISW5033"
                                    typ = 5
                                Case "ISW6031"
                                    typ = 6
                                Case "ISW7010"
                                    typ = 7
                                Case "IVW7510"
                                    typ = 8
                                Case "ISH7010"
                                    typ = 9
                                Case "IVH7510"
                                    typ = 10
                                Case "ISW6010"
                                    typ = 11
                                Case "IVW6511"
                                    typ = 12
                                Case "ISW7030"
                                    typ = 13
                                Case "ISW7020"
                                    typ = 14
                                Case "IVW7520"
                                    typ = 15
                            End Select
                            Dim isw5x10 As New IndoorStation5x10(device, typ)
                            project.geraeteliste.Add(isw5x10, Seriennummer1.Text)
                            isw5x10.standard()
                            isw5x10.serialnumber = Seriennummer1.Text
                            isw5x10.o_stoarage.Status = "a"
                            isw5x10.erkannt = True

                        Case "IVW3011 (Skyline plus)", "IVW3012 (Skyline plus)"
                            'Innenstation Skyline+
                            Dim typ As Int16
                            ' As with Sky, typ is the model number, 3011 or 3012.
                            If geraetestring = "IVW3011 (Skyline plus)" Then
                                typ = 3011
                            Else
                                typ = 3012
                            End If
                            Dim skyline As New skyline(device, typ)
                            project.geraeteliste.Add(skyline, Seriennummer1.Text)
                            skyline.standard()
                            skyline.serialnumber = Seriennummer1.Text
                            skyline.o_stoarage.Status = "a"
                            skyline.erkannt = True

                        Case "IVW2210 (Ecoos)", "IVW2210-GFA (Ecoos)", "IVW2211 (Ecoos)", "IVW2212 (Ecoos)"
                            'Ecoos
                            Dim typ As String
                            ' gedrungen_3 holds the model number as text, and typ is "13" for the
                            ' GFA variant and "0" otherwise. "IVW2210-GFA (Ecoos)" builds
                            ' ecoos(device, "13", "2210") and "IVW2212 (Ecoos)" builds
                            ' ecoos(device, "0", "2212"). Case Else can only mean IVW2212, because
                            ' the outer Case admits just these four texts.
                            Dim gedrungen_3 As String
                            Select Case geraetestring
                                Case "IVW2210 (Ecoos)", "IVW2210-GFA (Ecoos)"
                                    gedrungen_3 = "2210"
                                Case "IVW2211 (Ecoos)"
                                    gedrungen_3 = "2211"
                                Case Else
                                    gedrungen_3 = "2212"
                            End Select

                            If geraetestring = "IVW2210-GFA (Ecoos)" Then
                                typ = "13"
                            Else
                                typ = "0"
                            End If

                            ' instanz is declared As Object, so under Option Strict Off the calls
                            ' to standard(), serialnumber, o_stoarage and erkannt are bound at run
                            ' time. A renamed or missing member shows up as a run-time error, not
                            ' a compile error. The CAI2000 branch below works the same way.
                            Dim instanz As Object = New ecoos(device, typ, gedrungen_3)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "CAI2000"
                            'Innenstation AMI
                            Dim instanz As Object
                            instanz = New Cai2000Device(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "TC2000"
                            ' TC2000, TC20P and TC20F build the same tc20x class and differ only
                            ' in s_name, which is set before Add and standard(). TC20L and TC20LS
                            ' further down do the same with Tc20lDevice.
                            Dim instanz As New tc20x(device)
                            instanz.s_name = "TC2000:"
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "TC20P"
                            Dim instanz As New tc20x(device)
                            instanz.s_name = "TC20P:"
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "TC20F"
                            Dim instanz As New tc20x(device)
                            instanz.s_name = "TC20F:"
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FIL1101"
                            ' FIL1101 builds the DeviceConfig class itself, with no variant
                            ' argument.
                            Dim instanz As New DeviceConfig(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FBI6119"
                            ' Fbi6119Device variants are FBI6119 1, FBI6122 2, FBI6121 3, "FBI6123
                            ' IP Basic" 4, "FBI6124 IP Comfort" 5, FBI6125 6 and FBI6126 7.
                            ' FBI6131 has its own class.
                            Dim instanz As New Fbi6119Device(device, 1)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FBI6121"
                            Dim instanz As New Fbi6119Device(device, 3)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FBI6123 IP Basic"
                            Dim instanz As New Fbi6119Device(device, 4)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FBI6124 IP Comfort"
                            Dim instanz As New Fbi6119Device(device, 5)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FBI6125"
                            Dim instanz As New Fbi6119Device(device, 6)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FBI6126"
                            Dim instanz As New Fbi6119Device(device, 7)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FBI6122"
                            'Innenstation mit Hupe
                            Dim instanz As New Fbi6119Device(device, 2)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FBI6131"
                            Dim instanz As New Fbi6131Device(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "TKLW", "TKLWA15AL", "TKLWA15SW", "TKLWA15W", "TKLWA15WW", "TKLWAL2915", "TKLWAL2915AN", "TKLWCD15GR", "TKLWCD15LG", "TKLWCD15SW", "TKLWCD15W", "TKLWCD15WW", "TKLWES2915", "TKLWLS15LG", "TKLWLS15SW", "TKLWLS15W", "TKLWLS15WW"
                            ' TKLW names start with neither TKAS nor TKIS, so the conversion
                            ' leaves them unchanged. The s_name set here is therefore the picked
                            ' text plus a colon, for example "TKLWCD15SW:". It is written last,
                            ' after standard() and the serial.
                            Dim instanz As New TKLW(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.s_name = geraetestring & ":"
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "TC20L"
                            Dim instanz As New Tc20lDevice(device)
                            instanz.s_name = "TC20L:"
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "TC20LS"
                            Dim instanz As New Tc20lDevice(device)
                            instanz.s_name = "TC20LS:"
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "TC40", "VTC40"
                            ' The flag is True only for VTC40. TC40 passes False to the same tc40
                            ' class.
                            Dim instanz As tc40
                            If geraetestring = "VTC40" Then
                                instanz = New tc40(device, True)
                            Else
                                instanz = New tc40(device, False)
                            End If
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "ISW42x0"
                            'System Info Server
                            Dim instanz As New EepromDevice(device)
                            instanz.s_name = ListBox2.SelectedItem & ":"
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "TRE2", "TKTR24U", "FFL1000", "FAA1200", "TOER2-EB", "TKTR24REG"
                            ' Tre2Device receives the label, so TRE2, TOER2-EB, FFL1000, FAA1200
                            ' and the BELSAVEX TKTR24U and TKTR24REG share one class. FAA1250 has
                            ' its own class. BreDevice and vsw below follow the same pattern with
                            ' their own label lists.
                            Dim instanz As New Tre2Device(device, geraetestring)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True

                        Case "FAA1250"
                            Dim instanz As New faa1250(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "BRE2-SG", "BRE2-EB", "TKBRE1REG", "TKBRE1U"
                            Dim instanz As New BreDevice(device, geraetestring)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True

                        Case "VSW", "FVU1210", "TKVU4REG"
                            Dim instanz As New vsw(device, geraetestring)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True

                        Case "VSW05"
                            ' VSW05 builds VswDevice without the label. This class is separate
                            ' from the vsw class used for VSW, FVU1210 and TKVU4REG.
                            Dim instanz As New VswDevice(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True

                        Case "FVU1401-Master"
                            ' Only the FVU1401 master gets a class of its own. "FVU1401-Slave"
                            ' goes to the no-bus branch and becomes a dummy object.
                            Dim instanz As New FvuUnit(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True

                        Case "BVS30"
                            'Autarkes Versorgungsgerät
                            Dim instanz As New Bvs30Device(device, &HFFF)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.s_name = "BVS30:"
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                            ' fw_version is set in this branch alone, to 306, after erkannt.
                            instanz.fw_version = 306

                        Case "NBV2600"
                            Dim instanz As New nbv2600(device, &HFFF)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "NBV3210"
                            Dim instanz As New Bvs30Device(device, &HFFF)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.s_name = "NBV3210:"
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "VBVS30"
                            'Autarkes Versorgungsgerät
                            Dim instanz As New Bvs30Device(device, &HFFF)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.s_name = "VBVS30:"
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FIS1100"
                            Dim instanz As New fis1100(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "iPAKL", "tPAKL", "iLeser", "tLeser", "iPES", "tPES", "iPDS", "tPDS"
                            ' The eight access-control labels build ipakl without passing the
                            ' label. Nothing in this branch records which of the eight was picked.
                            Dim instanz As New ipakl(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "tLeser-M"
                            ' tLeser_M variants are 1 for tPAKL-M, 2 for tLeser-M and 3 for
                            ' AMI12300.
                            Dim instanz As New tLeser_M(device, 2)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "AMI12300"
                            Dim instanz As New tLeser_M(device, 3)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "tPAKL-M"
                            Dim instanz As New tLeser_M(device, 1)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "cPAKL", "codelock12"
                            ' cPAKL and codelock12 share cpakl. A-Codelock below builds
                            ' CodelockDevice.
                            Dim instanz As New cpakl(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "A-Codelock"
                            Dim instanz As New CodelockDevice(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        ' The set_string calls in this Case list are evaluated when the Select
                        ' reaches them. The localized "Gerät ohne Bus" and "Versorgungsgerät"
                        ' entries that the list handlers add therefore match here as long as
                        ' set_string returns the same text for the same number both times. All
                        ' labels here build a dummy object instead of a configuration class.
                        Case "AD1", "AD2", "AD3", "FBS1100", "VME", "BVS20", "PSG/VBVS05", set_string(938, "Gerät ohne Bus"), "TKSVSTG60REG", "TKSVSTG600REG", "TKSV2500REG", "TKTR24EB", "BSG2", set_string(974, "Versorgungsgerät"), "TTS30x", "BVS100", "TKI", "FBI4200-0600", "FBC3000", "FBC3010", "PFSXX", "PFCXX", "PUD700", "FBI4410", "FBI6100", "FBI6101", "FBI6110", "FVU1401-Slave", "IVW9030", "IVW9010", "IVW9110", "IVW9011", "IVE70"
                            ' Apart from the empty dummyIP branch and Case Else, this is the one
                            ' branch that neither calls standard() nor sets erkannt, serialnumber
                            ' or o_stoarage.Status.
                            Dim instanz As Object
                            ' The tree position follows the category button: 0 Innenstation, 1
                            ' Außenstation, 2 Funktionserweiterungen, 3 Netzgeräte, 4
                            ' Zutrittskontrolle. If none is checked, i_treenode keeps the value
                            ' the new obdavio_device started with.
                            If rb_aussenstation.Checked = True Then
                                device.i_treenode = 1
                            End If
                            If rb_Innenstation.Checked = True Then
                                device.i_treenode = 0
                            End If
                            If rb_senakt.Checked = True Then
                                device.i_treenode = 2
                            End If
                            If rb_bus.Checked = True Then
                                device.i_treenode = 3
                            End If
                            If rb_zutritt.Checked = True Then
                                device.i_treenode = 4
                            End If
                            ' dummy receives device, which now carries the serial and the tree
                            ' position, together with the list text plus a colon, for example
                            ' "FVU1401-Slave:".
                            instanz = New dummy(device, ListBox2.SelectedItem & ":")
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                        Case "FVM1000"
                            Dim instanz As New fvm1000(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FBO1100 Typ 4", "FBO1100 Typ 16", "FBO1100 Typ 32", "FBO1100 Typ 64", "FBO1200"
                            ' typ encodes the size suffix: Typ 4 gives 0, Typ 16 gives 1, Typ 32
                            ' gives 2, Typ 64 gives 3, and FBO1200 gives 4. The third FboDevice
                            ' argument is 0 here and 1 for the FBO1110/FBO1210 group below, so
                            ' "FBO1110 Typ 32" builds FboDevice(device, 2, 1).
                            Dim instanz As FboDevice, typ As Int32
                            Select Case geraetestring
                                Case "FBO1100 Typ 4"
                                    typ = 0
                                Case "FBO1100 Typ 16"
                                    typ = 1
                                Case "FBO1100 Typ 32"
                                    typ = 2
                                Case "FBO1100 Typ 64"
                                    typ = 3
                                Case "FBO1200"
                                    typ = 4
                            End Select
                            instanz = New FboDevice(device, typ, 0)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FBO1110 Typ 4", "FBO1110 Typ 16", "FBO1110 Typ 32", "FBO1110 Typ 64", "FBO1210"
                            Dim instanz As FboDevice, typ As Int32
                            Select Case geraetestring
                                Case "FBO1110 Typ 4"
                                    typ = 0
                                Case "FBO1110 Typ 16"
                                    typ = 1
                                Case "FBO1110 Typ 32"
                                    typ = 2
                                Case "FBO1110 Typ 64"
                                    typ = 3
                                Case "FBO1210"
                                    typ = 4
                            End Select
                            instanz = New FboDevice(device, typ, 1)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        ' The BELSAVEX TKTI02REG sizes use the same typ mapping and the same third
                        ' argument 0 as FBO1100. So "TKTI02REG Typ 16" makes the same
                        ' FboDevice(device, 1, 0) call as "FBO1100 Typ 16".
                        Case "TKTI02REG Typ 4", "TKTI02REG Typ 16", "TKTI02REG Typ 32", "TKTI02REG Typ 64"
                            Dim instanz As FboDevice, typ As Int32

                            Select Case geraetestring
                                Case "TKTI02REG Typ 4"
                                    typ = 0
                                Case "TKTI02REG Typ 16"
                                    typ = 1
                                Case "TKTI02REG Typ 32"
                                    typ = 2
                                Case "TKTI02REG Typ 64"
                                    typ = 3
                            End Select
                            instanz = New FboDevice(device, typ, 0)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True

                        Case "FBS1105"
                            Dim instanz As New Fbs1105Device(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True

                        Case "FBI4500"
                            Dim instanz As New Fbi4500Device(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FBA4100"
                            Dim instanz As New Fba4100Device(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FVU1200"
                            Dim instanz As New fvu1200(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "FBC2000"
                            Dim instanz As New Fbc2000Device(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "AMI10410"
                            Dim instanz As New ami10410(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "AMI11603"
                            Dim instanz As New Ami11603Module(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "ADX5"
                            Dim instanz As New PagedDevice(device)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case "AVA6xxxxx"
                            Dim instanz As New W2StationConfig(device, 0)
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        ' This label matches but builds nothing. Control still reaches UpdateTree
                        ' and Close() after the Select.
                        Case "dummyIP"
                        ' BLM30 passes 1 and HBA30 passes 0 to the same hba30 class.
                        Case "HBA30", "BLM30"
                            Dim instanz As hba30
                            If geraetestring = "BLM30" Then
                                instanz = New hba30(device, 1)
                            Else
                                instanz = New hba30(device, 0)
                            End If
                            project.geraeteliste.Add(instanz, Seriennummer1.Text)
                            instanz.standard()
                            instanz.serialnumber = Seriennummer1.Text
                            instanz.o_stoarage.Status = "a"
                            instanz.erkannt = True
                        Case Else
                            ' Any label without a Case, such as "ASI91000" from the IP list, adds
                            ' nothing. Close() does not leave the method, so UpdateTree and the
                            ' Close() after the Select still run.
                            Close()
                    End Select
                    ' This line is reached after every branch, including the empty ones, so the
                    ' main form refreshes its tree each time the checks above pass.
                    form_main.UpdateTree(False)
                    Close()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Cancel only sets the result and closes. dialog_add_device_FormClosed still runs and
    ''' re-enables the main form's add-device menu entries.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Close()

    End Sub

    ''' <summary>
    ''' Load localizes each caption with set_string, lists the project names, disables OK and the
    ''' main form's add-device entries, and hides rb_ip. ListBox2 is filled only by the category
    ''' handlers in this class.
    ''' </summary>
    Private Sub dialog_add_device_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cancel_Button.Text = set_string(8, "Abbrechen")
        Text = set_string(6, "Gerät hinzufügen")
        Label1.Text = set_string(9, "Projekt wählen:")
        Label2.Text = set_string(13, "Gerät wählen:")
        Label3.Text = set_string(14, "Seriennummer:")
        OK_Button.Text = set_string(7, "OK")
        rb_aussenstation.Text = set_string(11, "Außenstation")
        rb_bus.Text = set_string(643, "Netzgeräte")
        rb_Innenstation.Text = set_string(10, "Innenstation")
        rb_senakt.Text = set_string(12, "Funktionserweiterungen")
        rb_zutritt.Text = set_string(728, "Zutrittskontrolle")
        ' The list is cleared first so it holds exactly the current projects, in the order
        ' form_main.o_projektliste yields them. OK_Button_Click later turns the selected name back
        ' into a project through Item.
        lb_projekt.Items.Clear()

        For Each project As obdavio_project In form_main.o_projektliste
            lb_projekt.Items.Add(project.s_name)
        Next
        ' OK starts disabled. OK_aktivieren is the only place that turns it on, and nothing in
        ' this class turns it off again.
        OK_Button.Enabled = False
        ' Both add-device entries on the main form stay disabled while this dialog is open.
        ' dialog_add_device_FormClosed re-enables them.
        form_main.HinzufügenToolStripMenuItem.Enabled = False
        form_main.MenuGeraetHinzufuegen.Enabled = False
        ' With rb_ip hidden, the user cannot pick it, so the "ASI91000" and "dummyIP" entries from
        ' its list are not offered.
        rb_ip.Visible = False
    End Sub

    ''' <summary>
    ''' CheckedChanged fires when a button is unchecked as well as when it is checked, so the
    ''' handler of the category being left also clears and refills ListBox2. Clearing the list also
    ''' drops the model selection.
    ''' </summary>
    Private Sub rb_aussenstation_CheckedCanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_aussenstation.CheckedChanged
        'Geräteliste säubern
        ListBox2.Items.Clear()
        ' The OBDAVIO and BELSAVEX settings each add their own model range. With both on, both ranges
        ' appear in one list.
        If My.Settings.OBDAVIO = True Then
            ' The order of the Add calls is the order the user sees. Each label added here has to
            ' match a Case text in OK_Button_Click, or a pick of it falls into Case Else and adds
            ' nothing.
            ListBox2.Items.Add("ASI11010")
            ListBox2.Items.Add("AMI11100")
            ListBox2.Items.Add("PDS, ASD")
            ListBox2.Items.Add("PUK-DSP")
            ListBox2.Items.Add("AD3")
            ListBox2.Items.Add("AMI10901")
            ListBox2.Items.Add("AMI10902")
            ListBox2.Items.Add("AMI10903")
            ListBox2.Items.Add("AMI10904")
            ListBox2.Items.Add("AMI10911")
            ListBox2.Items.Add("AMI10912")
            ListBox2.Items.Add("AMI10913")
            ListBox2.Items.Add("AMI10914")
            ListBox2.Items.Add("AMI10100")
            ListBox2.Items.Add("AMI10102")
            ListBox2.Items.Add("AFP10000")
            ListBox2.Items.Add("DCS263111")
            ListBox2.Items.Add("CAE1001")
            ListBox2.Items.Add("CAE1002")
            ListBox2.Items.Add("CAE1003")
            ListBox2.Items.Add("CAE2001")
            ListBox2.Items.Add("CAE2002")
            ListBox2.Items.Add("CAE2003")
            ListBox2.Items.Add("ASX13001")
            ListBox2.Items.Add("ASX13002")
            ListBox2.Items.Add("ASX13003")
            ListBox2.Items.Add("ASX13004")
            ListBox2.Items.Add("ASX13005")
            ListBox2.Items.Add("ASX13006")
            ListBox2.Items.Add("AVC12, VPAK")
            ListBox2.Items.Add("ADX5")
            ListBox2.Items.Add("TCU2")
            ListBox2.Items.Add("AMI11110")
            ListBox2.Items.Add("AMI11603")
            ListBox2.Items.Add("ASI11000")
            ListBox2.Items.Add("PAK")
            ListBox2.Items.Add("PES, ASE")
            ListBox2.Items.Add("PDT, PET/04")
            ListBox2.Items.Add("PUK")
            ListBox2.Items.Add("AVD,VPDS")
            ListBox2.Items.Add("AVE,VPES")
            ListBox2.Items.Add("AVU,VPUK")
            ListBox2.Items.Add("AD1")
            ListBox2.Items.Add("AD2")
            ListBox2.Items.Add("AMI10105")
            ListBox2.Items.Add("AVC11, VPAK")
            ListBox2.Items.Add("ASI12000")
        End If
        ' With both settings off, this list ends up holding only the no-bus entry added after this
        ' block.
        If My.Settings.BELSAVEX = True Then
            ' These four are already in converted form. They start with "BELSAVEX", not "TKAS", so they
            ' pass the conversion unchanged.
            ListBox2.Items.Add("BELSAVEX AS 1-4")
            ListBox2.Items.Add("BELSAVEX ASV 1-4")
            ListBox2.Items.Add("BELSAVEX AS 2-8")
            ListBox2.Items.Add("BELSAVEX ASV 2-8")
            ' The conversion collapses these names into the four BELSAVEX AS labels above. Only the
            ' LS914, AL2914 and ES2914 names further down keep their own label.
            ListBox2.Items.Add("TKASAL114AWW")
            ListBox2.Items.Add("TKASAL114A")
            ListBox2.Items.Add("TKASES114A")
            ListBox2.Items.Add("TKASAL114WW")
            ListBox2.Items.Add("TKASAL114")
            ListBox2.Items.Add("TKASES114")
            ListBox2.Items.Add("TKASAL128AWW")
            ListBox2.Items.Add("TKASAL128A")
            ListBox2.Items.Add("TKASES128A")
            ListBox2.Items.Add("TKASAL128WW")
            ListBox2.Items.Add("TKASAL128")
            ListBox2.Items.Add("TKASES128")
            ListBox2.Items.Add("TKASVAL114AWW")
            ListBox2.Items.Add("TKASVAL114A")
            ListBox2.Items.Add("TKASVES114A")
            ListBox2.Items.Add("TKASVAL114WW")
            ListBox2.Items.Add("TKASVAL114")
            ListBox2.Items.Add("TKASVES114")
            ListBox2.Items.Add("TKASVAL128AWW")
            ListBox2.Items.Add("TKASVAL128A")
            ListBox2.Items.Add("TKASVES128A")
            ListBox2.Items.Add("TKASVAL128WW")
            ListBox2.Items.Add("TKASVAL128")
            ListBox2.Items.Add("TKASVES128")
            ' TKEBMA216 starts with TKEB, so the conversion skips it and it matches its Case as
            ' written, sharing TcuDevice with ASI11000.
            ListBox2.Items.Add("TKEBMA216")
            ListBox2.Items.Add("BELSAVEX Etagenstation Audio")
            ListBox2.Items.Add("TKASLS914W")
            ListBox2.Items.Add("TKASLS914WW")
            ListBox2.Items.Add("TKASLS914LG")
            ListBox2.Items.Add("TKASLS914SW")
            ListBox2.Items.Add("TKASAL2914")
            ListBox2.Items.Add("TKASES2914")
            ListBox2.Items.Add("TKASAL2914AN")
        End If
        ' This entry is added after both setting blocks, so the Außenstation list offers "Gerät
        ' ohne Bus" even with both settings off. The other categories add it only inside their
        ' OBDAVIO block.
        ListBox2.Items.Add(set_string(938, "Gerät ohne Bus"))
        ' ListBox2 has just been refilled with nothing selected, so this call on its own does not
        ' enable OK.
        OK_aktivieren()
    End Sub

    ''' <summary>
    ''' Changing to Innenstation rebuilds the list from scratch, like the other category handlers.
    ''' </summary>
    Private Sub rb_Innenstation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_Innenstation.CheckedChanged
        'Geräteliste synchronisieren
        ListBox2.Items.Clear()
        If My.Settings.OBDAVIO = True Then
            ListBox2.Items.Add("IMM1000")
            ListBox2.Items.Add("IMM1110")
            ListBox2.Items.Add("IMM1300")
            ListBox2.Items.Add("IMM1310")
            ListBox2.Items.Add("IMM1500")
            ListBox2.Items.Add("IMM2100")
            ListBox2.Items.Add("IMM2110")
            ListBox2.Items.Add("IMM2300")
            ListBox2.Items.Add("IMM2310")
            ListBox2.Items.Add("IMM2500")
            ListBox2.Items.Add("ISH1030")
            ListBox2.Items.Add("ISH3030")
            ListBox2.Items.Add("ISH3022")
            ListBox2.Items.Add("ISW3030")
            ListBox2.Items.Add("ISH3230")
            ListBox2.Items.Add("ISW3230")
            ListBox2.Items.Add("IVW2210 (Ecoos)")
            ListBox2.Items.Add("IVW2212 (Ecoos)")
            ListBox2.Items.Add("IVW2210-GFA (Ecoos)")
            ListBox2.Items.Add("IVW2220 (Sky)")
            ListBox2.Items.Add("IVW3011 (Skyline plus)")
            ListBox2.Items.Add("TC2000")
            ListBox2.Items.Add("TC20P")
            ListBox2.Items.Add("TC20F")
            ListBox2.Items.Add("TC20L")
            ListBox2.Items.Add("TC20LS")
            ListBox2.Items.Add("TC40")
            ListBox2.Items.Add("VTC40")
            ListBox2.Items.Add("VME")
            ListBox2.Items.Add("VMH")
            ListBox2.Items.Add("VML")
            ListBox2.Items.Add("VMF")
            ListBox2.Items.Add("ISW42x0")
            ListBox2.Items.Add("TTN/TTF")
            ListBox2.Items.Add("TTS30x")
            ListBox2.Items.Add("CAI2000")
            ListBox2.Items.Add("CAI1000")
            ListBox2.Items.Add("CAI1100")
            ListBox2.Items.Add("CAI1200")
            ListBox2.Items.Add("CAI2100")
            ListBox2.Items.Add("CAI2200")
            ListBox2.Items.Add("IVW9010")
            ListBox2.Items.Add("IVW9110")
            ListBox2.Items.Add("IVW9011")
            ListBox2.Items.Add("ISW5010")
            ListBox2.Items.Add("ISW5020")
            ListBox2.Items.Add("ISW5031 (ISW5030)")
            ListBox2.Items.Add("ISW5033")
            ' In this category "Gerät ohne Bus" sits in the middle of the OBDAVIO block, between
            ' ISW5033 and IVH4222, and appears only when OBDAVIO is on.
            ListBox2.Items.Add(set_string(938, "Gerät ohne Bus"))
            ListBox2.Items.Add("IVH4222")
            ListBox2.Items.Add("IVW521x")
            ListBox2.Items.Add("ISW6031")
            ListBox2.Items.Add("ISW7010")
            ListBox2.Items.Add("IVW7510")
            ListBox2.Items.Add("ISH7010")
            ListBox2.Items.Add("IVH7510")
            ListBox2.Items.Add("ISW6010")
            ListBox2.Items.Add("IVW6511")
            ListBox2.Items.Add("IVW7520")
            ListBox2.Items.Add("ISW7020")
            ListBox2.Items.Add("ISW7030")
            ListBox2.Items.Add("IVW9030")
            ListBox2.Items.Add("IMM1100")
            ListBox2.Items.Add("ISW4100")
            ListBox2.Items.Add("ISW3130")
            ListBox2.Items.Add("ISH3130")
            ListBox2.Items.Add("IVH3222")
            ListBox2.Items.Add("IVW2211 (Ecoos)")
            ListBox2.Items.Add("IVW2221 (Sky)")
            ListBox2.Items.Add("IVW3012 (Skyline plus)")
            ListBox2.Items.Add("ISW3330")
            ListBox2.Items.Add("IVW511x")
        End If

        If My.Settings.BELSAVEX = True Then
            ' After conversion, TKISA514ADW arrives as "ISW42x0", TKISASM514W as "BELSAVEX IS" and
            ' TKISVASM514W as "BELSAVEX ISV".
            ListBox2.Items.Add("TKISA514AW")
            ListBox2.Items.Add("TKISA514AWW")
            ListBox2.Items.Add("TKISA514AAL")
            ListBox2.Items.Add("TKISA514ASW")
            ListBox2.Items.Add("TKISA514ADW")
            ListBox2.Items.Add("TKISA514ADWW")
            ListBox2.Items.Add("TKISA514ADAL")
            ListBox2.Items.Add("TKISA514ADSW")
            ListBox2.Items.Add("TKISASM514W")
            ListBox2.Items.Add("TKISASM514WW")
            ListBox2.Items.Add("TKISACM514W")
            ListBox2.Items.Add("TKISACM514WW")
            ListBox2.Items.Add("TKISACM514AL")
            ListBox2.Items.Add("TKISACM514SW")
            ListBox2.Items.Add("TKISCDM514W")
            ListBox2.Items.Add("TKISCDM514WW")
            ListBox2.Items.Add("TKISCDM514BL")
            ListBox2.Items.Add("TKISCDM514BR")
            ListBox2.Items.Add("TKISCDM514GR")
            ListBox2.Items.Add("TKISCDM514LG")
            ListBox2.Items.Add("TKISCDM514RT")
            ListBox2.Items.Add("TKISCDM514SW")
            ListBox2.Items.Add("TKISCDM514GB")
            ListBox2.Items.Add("TKISCDM514PT")
            ' TKISLS914W, TKISAL2914 and the rest of this group have neither V nor A5 right after
            ' TKIS, so they become "BELSAVEX IS". Their TKAS counterparts keep their own text.
            ListBox2.Items.Add("TKISLS914W")
            ListBox2.Items.Add("TKISLS914WW")
            ListBox2.Items.Add("TKISLS914LG")
            ListBox2.Items.Add("TKISLS914SW")
            ListBox2.Items.Add("TKISAL2914")
            ListBox2.Items.Add("TKISES2914")
            ListBox2.Items.Add("TKISAL2914AN")
            ' Every TKISV name, for example "TKISVLS914W" or "TKISVAL2914AN", becomes "BELSAVEX
            ' ISV", whatever follows the V.
            ListBox2.Items.Add("TKISVASM514W")
            ListBox2.Items.Add("TKISVASM514WW")
            ListBox2.Items.Add("TKISVACM514W")
            ListBox2.Items.Add("TKISVACM514WW")
            ListBox2.Items.Add("TKISVACM514AL")
            ListBox2.Items.Add("TKISVACM514SW")
            ListBox2.Items.Add("TKISVCDM514W")
            ListBox2.Items.Add("TKISVCDM514WW")
            ListBox2.Items.Add("TKISVCDM514BL")
            ListBox2.Items.Add("TKISVCDM514BR")
            ListBox2.Items.Add("TKISVCDM514GR")
            ListBox2.Items.Add("TKISVCDM514LG")
            ListBox2.Items.Add("TKISVCDM514RT")
            ListBox2.Items.Add("TKISVCDM514SW")
            ListBox2.Items.Add("TKISVCDM514GB")
            ListBox2.Items.Add("TKISVCDM514PT")
            ListBox2.Items.Add("TKISVLS914W")
            ListBox2.Items.Add("TKISVLS914WW")
            ListBox2.Items.Add("TKISVLS914LG")
            ListBox2.Items.Add("TKISVLS914SW")
            ListBox2.Items.Add("TKISVAL2914")
            ListBox2.Items.Add("TKISVES2914")
            ListBox2.Items.Add("TKISVAL2914AN")
        End If
        ' As in the Außenstation handler, nothing is selected after the refill, so this call alone
        ' does not enable OK.
        OK_aktivieren()
    End Sub

    ''' <summary>
    ''' Unlike the Außenstation and Innenstation handlers, this one does not call OK_aktivieren at
    ''' the end. The OK button reacts to the later model, project or serial events instead.
    ''' </summary>
    Private Sub rb_senakt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_senakt.CheckedChanged
        'Geräteliste säubern
        ListBox2.Items.Clear()
        If My.Settings.OBDAVIO = True Then
            ListBox2.Items.Add("TOER2-EB")
            ListBox2.Items.Add("BRE2-SG")
            ListBox2.Items.Add("BRE2-EB")
            ListBox2.Items.Add("VSW")
            ListBox2.Items.Add("FVM1000")
            ListBox2.Items.Add("FBO1100 Typ 4")
            ListBox2.Items.Add("FBO1100 Typ 16")
            ListBox2.Items.Add("FBO1100 Typ 32")
            ListBox2.Items.Add("FBO1100 Typ 64")
            ListBox2.Items.Add("FVU1200")
            ListBox2.Items.Add("FBO1110 Typ 4")
            ListBox2.Items.Add("FBO1110 Typ 16")
            ListBox2.Items.Add("FBO1110 Typ 32")
            ListBox2.Items.Add("FBO1110 Typ 64")
            ListBox2.Items.Add("FBI6101")
            ListBox2.Items.Add("FBI6119")
            ListBox2.Items.Add("FVU1401-Master")
            ListBox2.Items.Add("FVU1401-Slave")
            ListBox2.Items.Add("FBI6123 IP Basic")
            ListBox2.Items.Add("FBI6124 IP Comfort")
            ListBox2.Items.Add("FIL1101")
            ListBox2.Items.Add("TRE2")
            ListBox2.Items.Add("FBA4100")
            ListBox2.Items.Add("FFL1000")
            ListBox2.Items.Add("FAA1250")
            ListBox2.Items.Add("FAA1200")
            ListBox2.Items.Add("FVU1210")
            ListBox2.Items.Add("FIS1100")
            ListBox2.Items.Add("FBS1100")
            ListBox2.Items.Add("TKI")
            ListBox2.Items.Add("FBI6100")
            ListBox2.Items.Add("FBI4410")
            ListBox2.Items.Add("FBO1210")
            ListBox2.Items.Add("FBO1200")
            ListBox2.Items.Add("FBS1105")
            ListBox2.Items.Add("FBI4200-0600")
            ListBox2.Items.Add("FBC2000")
            ListBox2.Items.Add("FBC3000")
            ListBox2.Items.Add("FBC3010")
            ListBox2.Items.Add("FBI4500")
            ListBox2.Items.Add("PFSXX")
            ListBox2.Items.Add("PFCXX")
            ListBox2.Items.Add("PUD700")
            ListBox2.Items.Add("AMI10410")
            ListBox2.Items.Add("FBI6121")
            ' "FBI6123 IP Basic" and "FBI6124 IP Comfort" are added a second time here. Either
            ' copy leads to the same Case.
            ListBox2.Items.Add("FBI6123 IP Basic")
            ListBox2.Items.Add("FBI6124 IP Comfort")
            ListBox2.Items.Add("FBI6125")
            ListBox2.Items.Add("FBI6126")
            ListBox2.Items.Add("FBI6131")
            ListBox2.Items.Add("FBI6110")
            ListBox2.Items.Add("AMI11400")
            ListBox2.Items.Add("FBI6122")
            ListBox2.Items.Add("HBA30")
            ListBox2.Items.Add("BLM30")
            ListBox2.Items.Add(set_string(938, "Gerät ohne Bus"))
        End If

        ' The BELSAVEX names here start with TKTR, TKBRE, TKVU, TKLW or TKTI. The TKAS and TKIS
        ' conversion touches none of them, so each is matched in the Select Case as written.
        If My.Settings.BELSAVEX = True Then
            ListBox2.Items.Add("TKTR24U")
            ListBox2.Items.Add("TKTR24REG")
            ListBox2.Items.Add("TKBRE1REG")
            ListBox2.Items.Add("TKTR24EB")
            ListBox2.Items.Add("TKBRE1U")
            ListBox2.Items.Add("TKVU4REG")
            ListBox2.Items.Add("TKLW")
            ListBox2.Items.Add("TKLWA15AL")
            ListBox2.Items.Add("TKLWA15SW")
            ListBox2.Items.Add("TKLWA15W")
            ListBox2.Items.Add("TKLWA15WW")
            ListBox2.Items.Add("TKLWAL2915")
            ListBox2.Items.Add("TKLWAL2915AN")
            ListBox2.Items.Add("TKLWCD15GR")
            ListBox2.Items.Add("TKLWCD15LG")
            ListBox2.Items.Add("TKLWCD15SW")
            ListBox2.Items.Add("TKLWCD15W")
            ListBox2.Items.Add("TKLWCD15WW")
            ListBox2.Items.Add("TKLWES2915")
            ListBox2.Items.Add("TKLWLS15LG")
            ListBox2.Items.Add("TKLWLS15SW")
            ListBox2.Items.Add("TKLWLS15W")
            ListBox2.Items.Add("TKLWLS15WW")
            ' The four TKTI02REG sizes map onto FboDevice with the same typ numbers as FBO1100.
            ListBox2.Items.Add("TKTI02REG Typ 4")
            ListBox2.Items.Add("TKTI02REG Typ 16")
            ListBox2.Items.Add("TKTI02REG Typ 32")
            ListBox2.Items.Add("TKTI02REG Typ 64")
        End If

    End Sub

    ''' <summary>
    ''' OK_aktivieren only ever sets Enabled to True. It needs a non-empty serial, exactly one
    ''' model, exactly one project, and either rb_aussenstation or rb_Innenstation enabled; their
    ''' Enabled state is tested, not whether they are checked. Once OK is on, it stays on even if
    ''' the serial is cleared later, and then OK_Button_Click's own checks stop an empty serial or a
    ''' missing project.
    ''' </summary>
    Private Sub OK_aktivieren()
        'Sind alle nötigen Angaben da?
        If Seriennummer1.Text <> "" And ListBox2.SelectedItems.Count = 1 And lb_projekt.SelectedItems.Count = 1 And (rb_aussenstation.Enabled = True Or rb_Innenstation.Enabled = True) Then
            'yes => OK-Button ohne Restriktion
            OK_Button.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' A change of the project selection re-runs the OK test.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_projekt.SelectedIndexChanged
        OK_aktivieren()
    End Sub


    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        ' SelectedItem is an Object. Option Strict Off lets it be compared with a String, and
        ' Option Compare Text makes this comparison ignore case.
        If ListBox2.SelectedItem = "AMI STATION" Then
            ' "0" is a non-empty serial, so the serial tests in OK_aktivieren and OK_Button_Click
            ' pass without the user typing one. The "0" is still used as the key for Add and for
            ' the duplicate check.
            Seriennummer1.Text = "0"
            Seriennummer1.Visible = False
        Else
            ' Any other model empties the serial, so a number typed before the model was picked is
            ' lost and has to be entered again. Setting Text also raises
            ' Seriennummer1_TextChanged, so OK_aktivieren runs there as well as below.
            Seriennummer1.Text = ""
            Seriennummer1.Visible = True
        End If
        OK_aktivieren()
    End Sub


    ''' <summary>
    ''' Each change in the serial box, including the ones made by ListBox2_SelectedIndexChanged,
    ''' re-runs the OK test.
    ''' </summary>
    Private Sub Seriennummer1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Seriennummer1.TextChanged
        OK_aktivieren()
    End Sub

    ''' <summary>
    ''' Like the Zutritt and IP lists, this list is not followed by an OK_aktivieren call.
    ''' </summary>
    Private Sub rb_bus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_bus.CheckedChanged
        ListBox2.Items.Clear()
        If My.Settings.OBDAVIO = True Then
            ListBox2.Items.Add("PSG/VBVS05")
            ListBox2.Items.Add("BVS20")
            ListBox2.Items.Add("BVS100")
            ' This entry is added through set_string 974 and is matched through the same call in
            ' the no-bus Case, where it becomes a dummy object with i_treenode 3.
            ListBox2.Items.Add(set_string(974, "Versorgungsgerät"))
            ListBox2.Items.Add("VBVS30")
            ListBox2.Items.Add("BVS30")
            ListBox2.Items.Add("NBV3210")
            ListBox2.Items.Add("NBV2600")
            ListBox2.Items.Add("BSG2")
            ListBox2.Items.Add(set_string(938, "Gerät ohne Bus"))
        End If
        If My.Settings.BELSAVEX = True Then
            ListBox2.Items.Add("TKSVSTG60REG")
            ListBox2.Items.Add("TKSVSTG600REG")
            ListBox2.Items.Add("TKSV2500REG")
        End If
    End Sub

    ''' <summary>
    ''' The Zutritt entries exist only with the OBDAVIO setting. With it off, the list stays empty
    ''' for this category.
    ''' </summary>
    Private Sub rb_zutritt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_zutritt.CheckedChanged
        ListBox2.Items.Clear()
        If My.Settings.OBDAVIO = True Then
            ListBox2.Items.Add("codelock12")
            ListBox2.Items.Add("AMI11200")
            ListBox2.Items.Add("tPAKL-M")
            ListBox2.Items.Add("AMI12300")
            ListBox2.Items.Add("iPAKL")
            ListBox2.Items.Add("tPAKL")
            ListBox2.Items.Add("iPDS")
            ListBox2.Items.Add("tPDS")
            ListBox2.Items.Add("iPES")
            ListBox2.Items.Add("tPES")
            ListBox2.Items.Add("iLeser")
            ListBox2.Items.Add("tLeser")
            ListBox2.Items.Add("cPAKL")
            ListBox2.Items.Add("tLeser-M")
            ListBox2.Items.Add("A-Codelock")
            ' Here too "Gerät ohne Bus" goes to the dummy branch, with i_treenode 4 taken from
            ' this button.
            ListBox2.Items.Add(set_string(938, "Gerät ohne Bus"))
        End If
    End Sub

    ''' <summary>
    ''' rb_ip is hidden in Load. Of its two entries, "dummyIP" matches an empty Case and "ASI91000"
    ''' matches none, so neither adds a device.
    ''' </summary>
    Private Sub rb_ip_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_ip.CheckedChanged
        ListBox2.Items.Clear()
        If My.Settings.OBDAVIO = True Then
            ListBox2.Items.Add("ASI91000")
            ListBox2.Items.Add("dummyIP")
        End If
    End Sub

    ''' <summary>
    ''' This runs on every close, whether through OK, Cancel or Case Else, and undoes the menu
    ''' disabling done in dialog_add_device_Load.
    ''' </summary>
    Private Sub dialog_add_device_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        form_main.HinzufügenToolStripMenuItem.Enabled = True
        form_main.MenuGeraetHinzufuegen.Enabled = True
    End Sub

    ''' <summary>
    ''' Hovering over the model list gives it the focus.
    ''' </summary>
    Private Sub ListBox2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.MouseHover
        ListBox2.Focus()
    End Sub

    ''' <summary>
    ''' Leaving the model list moves the focus to the serial box, so keys typed afterwards go into
    ''' the serial number.
    ''' </summary>
    Private Sub ListBox2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.MouseLeave
        Seriennummer1.Focus()
    End Sub

End Class
