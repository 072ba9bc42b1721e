' Edits one device's settings in a dialog. On load it reads bytes, bits and bit fields from the
' owner's storage object into labelled controls. After that, each control's change, leave or
' scroll handler writes its value straight back to a fixed address. During loading the storage's
' resistent flag is held True and its Status is saved and restored, and the ringtone profile
' handler reads that flag to choose between showing stored tones and assigning defaults. Ringtone
' and blink boxes carry their storage address as the text before "#" in Tag, which the shared
' handlers parse, while speaker panels carry their ringtone box in Tag for playback.
Option Compare Text
Option Explicit On
Public Class dialog_fil

    ''' <summary>
    ''' Owning device configuration; it must be set before the form loads, because Load and every
    ''' handler read and write through its o_stoarage.
    ''' </summary>
    Public myowner As DeviceConfig
    ''' <summary>
    ''' The eight ringtone boxes that the profile handler refills; Load fills this collection before
    ''' it sets the profile index.
    ''' </summary>
    Dim my_ringtone_boxes As New Collection
    Private Sub dialog_fil_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the owner's visibility flag when the dialog closes.
        myowner.is_visible = False
    End Sub
    Private Sub dialog_fil_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Captions come from set_string by number, with the German text passed as the second
        ' argument.
        L_ParalleleSN1.Text = set_string(784, "Parallele Seriennummer 1: ")
        l_Bezeichnung.Text = set_string(111, "Bezeichnung:")
        l_Bemerkung.Text = set_string(870, "Bemerkung :")
        L_ParalleleSN2.Text = set_string(785, "Parallele Seriennummer 2: ")
        l_GrenzRuftonAS.Text = set_string(128, "Grenz-Rufton-AS")
        l_ruftonlautstaerke.Text = set_string(863, "Ruftonlautstärke:")
        l_gespraech.Text = set_string(864, "Gesprächslautstärke:")
        gruppe_gfa.Text = set_string(1282, "Gruppennummer editieren")
        l_gruppe1.Text = set_string(782, "Gruppe I")
        l_gruppe2.Text = set_string(781, "Gruppe II")
        l_gruppe3.Text = set_string(780, "Gruppe III")
        cb_prog_ir.Text = set_string(1283, "Programmierung mit IR-Fernbedienung")
        cb_bedien_ir.Text = set_string(1284, "Bedienung mit IR-Fernbedienung")
        cb_leuchtbalken.Text = set_string(1285, "Leuchtbalken aktivieren")
        cb_gfa.Text = set_string(650, "GFA Funktionen")
        cb_durchsage_n_ir.Text = set_string(1095, "Freigabe Durchsage nach Internruf")
        cb_tastensperre.Text = set_string(1286, "Tastensperre")
        cb_mastercode.Text = set_string(1287, "Kein Mastercode für IR-Fernbedienung")
        l_mastercode.Text = set_string(747, "Mastercode:")
        l_Klangprofil.Text = set_string(1288, "Klangprofil:")
        Ruftonauswahl.Text = set_string(112, "Ruftonauswahl")
        Label_asklein.Text = set_string(118, "AS <= Grenz-AS")
        Label_asgroß.Text = set_string(119, "AS > Grenz-AS")
        Label_internruf.Text = set_string(56, "Internruf")
        Label_etagenruf.Text = set_string(58, "Etagenruf")
        Label_sub1.Text = set_string(113, "Subrufton 1")
        Label_sub2.Text = set_string(114, "Subrufton 2")
        Label_sub3.Text = set_string(115, "Subrufton 3")
        Label_sub4.Text = set_string(116, "Subrufton 4")
        l_GFA.Text = set_string(1289, "GFA")
        l_rufton.Text = set_string(1290, "Rufton")
        l_Blinkfrequenz.Text = set_string(1291, "Blinksequenz")
        l_Dauer.Text = set_string(1292, "Dauer")
        tp_Allgemein.Text = set_string(913, "Allgemein")
        tp_Ruftoene.Text = set_string(1293, "Ruftöne/ Optische Rufanzeige")

        ' The position of each profile in this list is the value stored in byte 14 and the case
        ' that picks the tone loader in the profile handler.
        comb_ringtone_profile.Items.Add("ISH1030")
        comb_ringtone_profile.Items.Add("ISH3030")
        comb_ringtone_profile.Items.Add("SKY")


        ' Status is captured here and written back at the end, and resistent stays True until
        ' then; the index assignments below fire the change handlers, which write to storage, and
        ' the profile handler reads resistent to keep stored tones instead of defaults.
        Dim restore As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True

        ' The two parallel serial number boxes load from addresses 3 and 9 of block 0.
        sn_parallel_1.load_my_address(0, 3, myowner.o_stoarage)
        sn_parallel_2.load_my_address(0, 9, myowner.o_stoarage)

        ' Stored bytes 24 to 26 are joined as hex into one six-digit code; tb_mastercode_Leave
        ' splits it back the same way.
        tb_mastercode.Text = myowner.o_stoarage.get_byte_hex(0, 24) & myowner.o_stoarage.get_byte_hex(0, 25) & myowner.o_stoarage.get_byte_hex(0, 26)

        cb_gruppe1.init(0, 63, "", -1, False)
        ' Stored values above 63 are capped to 63, the upper bound passed to init, so a larger
        ' byte cannot push the index past the list.
        cb_gruppe1.SelectedIndex = Math.Min(myowner.o_stoarage.get_byte(0, 32), 63)
        cb_gruppe2.init(0, 63, "", -1, False)
        cb_gruppe2.SelectedIndex = Math.Min(myowner.o_stoarage.get_byte(0, 33), 63)
        cb_gruppe3.init(0, 63, "", -1, False)
        cb_gruppe3.SelectedIndex = Math.Min(myowner.o_stoarage.get_byte(0, 34), 63)

        ' Ring and talk volumes in bytes 20 and 21 are capped at 7.
        TrackBar_rufton.Value = Math.Min(myowner.o_stoarage.get_byte(0, 20), 7)
        TrackBar_gespraech.Value = Math.Min(myowner.o_stoarage.get_byte(0, 21), 7)
        cbox_grenzas.init(0, 63, "", -1, False)
        cbox_grenzas.SelectedIndex = Math.Min(myowner.o_stoarage.get_byte(0, 22), 63)


        ' Byte 15 holds the flags; bits 6 and 7 are read inverted, so a set bit leaves the IR box
        ' unchecked, while bits 0 to 4 map directly.
        cb_prog_ir.Checked = Not myowner.o_stoarage.get_bit(0, 15, 6)
        cb_bedien_ir.Checked = Not myowner.o_stoarage.get_bit(0, 15, 7)
        cb_gfa.Checked = myowner.o_stoarage.get_bit(0, 15, 2)
        ' The group box visibility follows the GFA flag, as in cb_gfa_CheckedChanged.
        gruppe_gfa.Visible = cb_gfa.Checked
        cb_tastensperre.Checked = myowner.o_stoarage.get_bit(0, 15, 3)
        cb_mastercode.Checked = myowner.o_stoarage.get_bit(0, 15, 4)
        l_mastercode.Visible = Not cb_mastercode.Checked
        tb_mastercode.Visible = Not cb_mastercode.Checked
        cb_leuchtbalken.Checked = myowner.o_stoarage.get_bit(0, 15, 0)
        cb_durchsage_n_ir.Checked = myowner.o_stoarage.get_bit(0, 15, 1)

        ' The profile handler iterates this collection, so it must be filled before the profile
        ' index is set below.
        my_ringtone_boxes.Add(cbox_as2ruf)
        my_ringtone_boxes.Add(cbox_asruf)
        my_ringtone_boxes.Add(cbox_ertruf)
        my_ringtone_boxes.Add(cbox_intruf)
        my_ringtone_boxes.Add(cbox_subrufton1)
        my_ringtone_boxes.Add(cbox_subrufton2)
        my_ringtone_boxes.Add(cbox_subrufton3)
        my_ringtone_boxes.Add(cbox_subrufton4)

        ' Each speaker panel keeps its ringtone box in Tag so that lautspr_Click can play the
        ' selected tone.
        lautspr1.Tag = cbox_asruf
        lautspr2.Tag = cbox_as2ruf
        lautspr3.Tag = cbox_intruf
        lautspr4.Tag = cbox_ertruf
        lautspr5.Tag = cbox_subrufton1
        lautspr6.Tag = cbox_subrufton2
        lautspr7.Tag = cbox_subrufton3
        lautspr8.Tag = cbox_subrufton4

        ' Tag holds the storage byte of each tone's four-bit field; the caption appended later
        ' after "#" leaves this number as the first part that the handlers split off.
        cbox_as2ruf.Tag = 12
        cbox_asruf.Tag = 3
        cbox_intruf.Tag = 6
        cbox_ertruf.Tag = 9
        cbox_subrufton1.Tag = 16
        cbox_subrufton2.Tag = 17
        cbox_subrufton3.Tag = 18
        cbox_subrufton4.Tag = 19

        ' The profile is the two-bit field at bit 1 of byte 14, capped at 2 for the three
        ' profiles, so a stored 3 shows SKY. Setting the index runs
        ' comb_ringtone_profile_SelectedIndexChanged, which fills all eight tone boxes from
        ' storage because resistent is still True.
        comb_ringtone_profile.SelectedIndex = Math.Min(Bin2Dec(myowner.o_stoarage.get_bits(0, 14, 1, 2)), 2)

        'blinkfrequenzen
        init_blinkmodus_cbox(cb_blinkmode_1, 48)
        ' Modes use even addresses 48 to 64; mode_2 sits at 54 next to the AS > Grenz-AS duration
        ' at 55, which matches the captions given to cb_blinkmode_2 and cb_blinkdauer_as2 at the
        ' end of Load.
        init_blinkmodus_cbox(cb_blinkmode_3, 50)
        init_blinkmodus_cbox(cb_blinkmode_4, 52)
        init_blinkmodus_cbox(cb_blinkmode_2, 54)
        init_blinkmodus_cbox(cb_blinkmode_5, 56)
        init_blinkmodus_cbox(cb_blinkmode_6, 58)
        init_blinkmodus_cbox(cb_blinkmode_7, 60)
        init_blinkmodus_cbox(cb_blinkmode_8, 62)
        init_blinkmodus_cbox(cb_blinkmode_9, 64)
        ' Durations use the odd addresses 49 to 65, each one byte above its mode byte.
        init_blinktime_cbox(cb_blinkdauer_as, 49)
        init_blinktime_cbox(cb_blinkdauer_internruf, 51)
        init_blinktime_cbox(cb_blinkdauer_etagenruf, 53)
        init_blinktime_cbox(cb_blinkdauer_as2, 55)
        init_blinktime_cbox(cb_blinkdauer_sub1, 57)
        init_blinktime_cbox(cb_blinkdauer_sub2, 59)
        init_blinktime_cbox(cb_blinkdauer_sub3, 61)
        init_blinktime_cbox(cb_blinkdauer_sub4, 63)
        init_blinktime_cbox(cb_blinkdauer_gfa, 65)

        ' Loading ends here; once resistent is cleared, a later profile change assigns default
        ' tones.
        myowner.o_stoarage.Status = restore
        myowner.o_stoarage.resistent = False


        ' The main form tree is refreshed when the dialog opens; tb_bezeichnung's Leave handler
        ' does the same after a rename.
        form_main.UpdateTree(False)
        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung

        gb_version.Text = set_string(4, "Version")
        ' When no software version has been read, a placeholder is shown and the hardware line
        ' stays empty.
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        ' Controls without an address get their caption text as Tag.
        sn_parallel_1.Tag = L_ParalleleSN1.Text
        sn_parallel_2.Tag = L_ParalleleSN2.Text

        cbox_grenzas.Tag = l_GrenzRuftonAS.Text
        cb_gruppe1.Tag = l_gruppe1.Text
        cb_gruppe2.Tag = l_gruppe2.Text
        cb_gruppe3.Tag = l_gruppe3.Text
        tb_mastercode.Tag = l_mastercode.Text

        ' Appending "#" and the caption keeps the address first: with the default captions,
        ' cbox_asruf becomes "3#Rufton, AS <= Grenz-AS", and Split("#"c)(0) still yields 3.
        comb_ringtone_profile.Tag &= "#" & l_Klangprofil.Text
        cbox_asruf.Tag &= "#" & l_rufton.Text & ", " & Label_asklein.Text
        cbox_as2ruf.Tag &= "#" & l_rufton.Text & ", " & Label_asgroß.Text
        cbox_intruf.Tag &= "#" & l_rufton.Text & ", " & Label_internruf.Text
        cbox_ertruf.Tag &= "#" & l_rufton.Text & ", " & Label_etagenruf.Text

        cbox_subrufton1.Tag &= "#" & l_rufton.Text & ", " & Label_sub1.Text
        cbox_subrufton2.Tag &= "#" & l_rufton.Text & ", " & Label_sub2.Text
        cbox_subrufton3.Tag &= "#" & l_rufton.Text & ", " & Label_sub3.Text
        cbox_subrufton4.Tag &= "#" & l_rufton.Text & ", " & Label_sub4.Text

        ' Blink mode and duration Tags take the same form, address followed by "#" and the
        ' caption.
        cb_blinkmode_1.Tag &= "#" & l_Blinkfrequenz.Text & ", " & Label_asklein.Text
        cb_blinkmode_2.Tag &= "#" & l_Blinkfrequenz.Text & ", " & Label_asgroß.Text
        cb_blinkmode_3.Tag &= "#" & l_Blinkfrequenz.Text & ", " & Label_internruf.Text
        cb_blinkmode_4.Tag &= "#" & l_Blinkfrequenz.Text & ", " & Label_etagenruf.Text
        cb_blinkmode_5.Tag &= "#" & l_Blinkfrequenz.Text & ", " & Label_sub1.Text
        cb_blinkmode_6.Tag &= "#" & l_Blinkfrequenz.Text & ", " & Label_sub2.Text
        cb_blinkmode_7.Tag &= "#" & l_Blinkfrequenz.Text & ", " & Label_sub3.Text
        cb_blinkmode_8.Tag &= "#" & l_Blinkfrequenz.Text & ", " & Label_sub4.Text
        cb_blinkmode_9.Tag &= "#" & l_Blinkfrequenz.Text & ", " & l_GFA.Text


        cb_blinkdauer_as.Tag &= "#" & l_Dauer.Text & ", " & Label_asklein.Text
        cb_blinkdauer_as2.Tag &= "#" & l_Dauer.Text & ", " & Label_asgroß.Text
        cb_blinkdauer_internruf.Tag &= "#" & l_Dauer.Text & ", " & Label_internruf.Text
        cb_blinkdauer_etagenruf.Tag &= "#" & l_Dauer.Text & ", " & Label_etagenruf.Text
        cb_blinkdauer_sub1.Tag &= "#" & l_Dauer.Text & ", " & Label_sub1.Text
        cb_blinkdauer_sub2.Tag &= "#" & l_Dauer.Text & ", " & Label_sub2.Text
        cb_blinkdauer_sub3.Tag &= "#" & l_Dauer.Text & ", " & Label_sub3.Text
        cb_blinkdauer_sub4.Tag &= "#" & l_Dauer.Text & ", " & Label_sub4.Text
        cb_blinkdauer_gfa.Tag &= "#" & l_Dauer.Text & ", " & l_GFA.Text
    End Sub

    ''' <summary>
    ''' Empty text becomes "0" before conversion; the number is written as a 20-bit field that
    ''' starts at bit 3 of byte 16.
    ''' </summary>
    Private Sub sn_parallel_Leave(sender As Object, e As EventArgs)
        If sn_parallel_1.Text = "" Then
            sn_parallel_1.Text = "0"
        End If
        myowner.o_stoarage.set_bits(0, 16, 3, Dec2Bin(CInt(sn_parallel_1.Text)), 20)
    End Sub

    ''' <summary>
    ''' Same as above for the second serial, written at byte 19.
    ''' </summary>
    Private Sub sn_parallel_2_Leave(sender As Object, e As EventArgs)
        If sn_parallel_2.Text = "" Then
            sn_parallel_2.Text = "0"
        End If
        myowner.o_stoarage.set_bits(0, 19, 3, Dec2Bin(CInt(sn_parallel_2.Text)), 20)
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on Leave, so the owner name and the tree update once per edit
    ''' and not on every keystroke.
    ''' </summary>
    Private Sub tb_bezeichnung_TextChanged(sender As Object, e As EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    ''' <summary>
    ''' The remark is copied to the owner on every text change.
    ''' </summary>
    Private Sub tb_bemerkung_TextChanged(sender As Object, e As EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub


    Private Sub cb_gruppe1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_gruppe1.SelectedIndexChanged
        ' Group numbers go to bytes 32 to 34, one per box, as the raw list index.
        myowner.o_stoarage.set_byte(0, 32, CByte(cb_gruppe1.SelectedIndex), True)
    End Sub

    Private Sub tb_mastercode_Leave(sender As Object, e As EventArgs) Handles tb_mastercode.Leave
        ' Left-padding with zeros and keeping the last six characters always yields six
        ' characters: "1A2" becomes "0001A2" and splits into the bytes 00, 01 and A2, while a
        ' seven-character entry loses its first character.
        tb_mastercode.Text = Modul_OBDAVIO.Right("000000" & tb_mastercode.Text, 6)
        Dim b1, b2, b3 As Byte
        Try
            ' Each pair is parsed with the VB hex prefix "&h"; a pair that is not hex makes CInt
            ' throw, which lands in the Catch.
            b1 = CByte(CInt("&h" & tb_mastercode.Text.Substring(0, 2)))
            b2 = CByte(CInt("&h" & tb_mastercode.Text.Substring(2, 2)))
            b3 = CByte(CInt("&h" & tb_mastercode.Text.Substring(4, 2)))
        Catch ex As Exception
            ' Text that is not six hex digits is replaced by the stored code.
            tb_mastercode.Text = myowner.o_stoarage.get_byte_hex(0, 24) & myowner.o_stoarage.get_byte_hex(0, 25) & myowner.o_stoarage.get_byte_hex(0, 26)
            Exit Sub
        End Try
        ' The bytes are written only after all three pairs have parsed.
        myowner.o_stoarage.set_byte(0, 24, b1, True)
        myowner.o_stoarage.set_byte(0, 25, b2, True)
        myowner.o_stoarage.set_byte(0, 26, b3, True)
    End Sub

    Private Sub cb_gruppe2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_gruppe2.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 33, CByte(cb_gruppe2.SelectedIndex), True)
    End Sub

    Private Sub cb_gruppe3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_gruppe3.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 34, CByte(cb_gruppe3.SelectedIndex), True)
    End Sub

    Private Sub TrackBar_rufton_Scroll(sender As Object, e As EventArgs) Handles TrackBar_rufton.Scroll
        ' Volumes are stored on Scroll as the raw trackbar value.
        myowner.o_stoarage.set_byte(0, 20, CByte(TrackBar_rufton.Value), True)
    End Sub

    Private Sub TrackBar_gespraech_Scroll(sender As Object, e As EventArgs) Handles TrackBar_gespraech.Scroll
        myowner.o_stoarage.set_byte(0, 21, CByte(TrackBar_gespraech.Value), True)
    End Sub

    Private Sub cbox_grenzas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbox_grenzas.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 22, CByte(cbox_grenzas.SelectedIndex), True)
    End Sub

    Private Sub cb_prog_ir_CheckedChanged(sender As Object, e As EventArgs) Handles cb_prog_ir.CheckedChanged
        ' Inverted as in Load: a checked box clears bit 6.
        myowner.o_stoarage.set_bit(0, 15, 6, Not cb_prog_ir.Checked)
    End Sub

    Private Sub cb_bedien_ir_CheckedChanged(sender As Object, e As EventArgs) Handles cb_bedien_ir.CheckedChanged
        myowner.o_stoarage.set_bit(0, 15, 7, Not cb_bedien_ir.Checked)
    End Sub

    Private Sub comb_ringtone_profile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comb_ringtone_profile.SelectedIndexChanged
        ' The profile index is written as the two-bit field at bit 1 of byte 14.
        myowner.o_stoarage.set_bits(0, 14, 1, Dec2Bin(comb_ringtone_profile.SelectedIndex), 2)
        ' Each box is refilled with the tone list of the chosen profile before an index is chosen.
        Dim control As rufton_cb
        For Each control In my_ringtone_boxes
            Select Case comb_ringtone_profile.SelectedIndex
                Case 0
                    control.LoadStandardTones()
                Case 1
                    control.initish3030()
                Case 2
                    control.initsky()
            End Select

            ' Each box has its own Try, so an exception, for example an index beyond a shorter
            ' tone list, is swallowed and the loop continues with the next box.
            Try
                If control.Name.Contains("cbox_as2ruf") Then
                    ' cbox_as2ruf gets one extra last entry; in both directions that last index
                    ' stands for the stored value 15.
                    control.Items.Add(set_string(117, "wie AS=0"))
                End If
                ' After loading, a profile change gives each box that profile's default tone.
                ' These assignments fire cbox_ruf_SelectedIndexChanged, so the defaults are
                ' written to storage as well.
                If Not myowner.o_stoarage.resistent Then
                    Select Case comb_ringtone_profile.SelectedIndex
                        Case 0
                            If control.Name.Contains("cbox_asruf") Then
                                control.SelectedIndex = 9
                            End If
                            If control.Name.Contains("cbox_as2ruf") Then
                                control.SelectedIndex = 13
                            End If
                            If control.Name.Contains("cbox_intruf") Then
                                control.SelectedIndex = 10
                            End If
                            If control.Name.Contains("cbox_ertruf") Then
                                control.SelectedIndex = 2
                            End If
                            If control.Name.Contains("cbox_subrufton1") Then
                                control.SelectedIndex = 7
                            End If
                            If control.Name.Contains("cbox_subrufton2") Then
                                control.SelectedIndex = 8
                            End If
                            If control.Name.Contains("cbox_subrufton3") Then
                                control.SelectedIndex = 9
                            End If
                            If control.Name.Contains("cbox_subrufton4") Then
                                control.SelectedIndex = 11
                            End If
                        Case 1
                            If control.Name.Contains("cbox_asruf") Then
                                control.SelectedIndex = 10
                            End If
                            If control.Name.Contains("cbox_as2ruf") Then
                                control.SelectedIndex = 13
                            End If
                            If control.Name.Contains("cbox_intruf") Then
                                control.SelectedIndex = 6
                            End If
                            If control.Name.Contains("cbox_ertruf") Then
                                control.SelectedIndex = 2
                            End If
                            If control.Name.Contains("cbox_subrufton1") Then
                                control.SelectedIndex = 7
                            End If
                            If control.Name.Contains("cbox_subrufton2") Then
                                control.SelectedIndex = 8
                            End If
                            If control.Name.Contains("cbox_subrufton3") Then
                                control.SelectedIndex = 9
                            End If
                            If control.Name.Contains("cbox_subrufton4") Then
                                control.SelectedIndex = 11
                            End If
                        Case 2
                            If control.Name.Contains("cbox_asruf") Then
                                control.SelectedIndex = 3
                            End If
                            If control.Name.Contains("cbox_as2ruf") Then
                                control.SelectedIndex = 13
                            End If
                            If control.Name.Contains("cbox_intruf") Then
                                control.SelectedIndex = 9
                            End If
                            If control.Name.Contains("cbox_ertruf") Then
                                control.SelectedIndex = 8
                            End If
                            If control.Name.Contains("cbox_subrufton1") Then
                                control.SelectedIndex = 6
                            End If
                            If control.Name.Contains("cbox_subrufton2") Then
                                control.SelectedIndex = 10
                            End If
                            If control.Name.Contains("cbox_subrufton3") Then
                                control.SelectedIndex = 11
                            End If
                            If control.Name.Contains("cbox_subrufton4") Then
                                control.SelectedIndex = 1
                            End If
                    End Select
                Else
                    ' During Load, the stored four-bit value at the box's Tag address becomes its
                    ' index, and a 15 on cbox_as2ruf selects the extra last entry.
                    If control.Name.Contains("cbox_as2ruf") And Bin2Dec(myowner.o_stoarage.get_bits(0, CInt(control.Tag.ToString.Split("#"c)(0)), 7, 4)) = 15 Then
                        control.SelectedIndex = control.Items.Count - 1
                    Else
                        control.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, CInt(control.Tag.ToString.Split("#"c)(0)), 7, 4))
                    End If
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub lautspr_Click(sender As Object, e As EventArgs) Handles lautspr8.Click, lautspr7.Click, lautspr6.Click, lautspr5.Click, lautspr4.Click, lautspr3.Click, lautspr2.Click, lautspr1.Click
        ' The panel's Tag holds the ringtone box set in Load, and playback is left to that box.
        CType(CType(sender, Panel).Tag, rufton_cb).Play()
    End Sub

    Private Sub cbox_ruf_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbox_subrufton4.SelectedIndexChanged, cbox_subrufton3.SelectedIndexChanged, cbox_subrufton2.SelectedIndexChanged, cbox_subrufton1.SelectedIndexChanged, cbox_as2ruf.SelectedIndexChanged, cbox_intruf.SelectedIndexChanged, cbox_ertruf.SelectedIndexChanged, cbox_asruf.SelectedIndexChanged
        Dim control As rufton_cb = CType(sender, rufton_cb)
        ' The last entry of cbox_as2ruf stores "1111" (15) instead of its index; every other
        ' selection is stored as its index in four bits at bit 7 of the Tag address.
        If control.Name.Contains("cbox_as2ruf") And control.SelectedIndex = control.Items.Count - 1 Then
            myowner.o_stoarage.set_bits(0, CInt(control.Tag.ToString.Split("#"c)(0)), 7, "1111", 4)
        Else
            myowner.o_stoarage.set_bits(0, CInt(control.Tag.ToString.Split("#"c)(0)), 7, Dec2Bin(control.SelectedIndex), 4)
        End If
    End Sub

    Private Sub cb_leuchtbalken_CheckedChanged(sender As Object, e As EventArgs) Handles cb_leuchtbalken.CheckedChanged
        ' Bit 0 of byte 15 holds the light bar flag.
        myowner.o_stoarage.set_bit(0, 15, 0, cb_leuchtbalken.Checked)
        ' Mode boxes 1 to 9 are looked up by name among Ruftonauswahl's controls and are enabled
        ' only while the light bar is on.
        For a As Int16 = 1 To 9
            CType(Ruftonauswahl.Controls("cb_blinkmode_" & a), ComboBox).Enabled = cb_leuchtbalken.Checked
        Next
    End Sub

    Private Sub cb_gfa_CheckedChanged(sender As Object, e As EventArgs) Handles cb_gfa.CheckedChanged
        ' Bit 2 holds the GFA flag, and the group number box is shown only while it is set.
        myowner.o_stoarage.set_bit(0, 15, 2, cb_gfa.Checked)
        gruppe_gfa.Visible = cb_gfa.Checked
    End Sub

    Private Sub cb_durchsage_n_ir_CheckedChanged(sender As Object, e As EventArgs) Handles cb_durchsage_n_ir.CheckedChanged
        myowner.o_stoarage.set_bit(0, 15, 1, cb_durchsage_n_ir.Checked)
    End Sub

    Private Sub cb_tastensperre_CheckedChanged(sender As Object, e As EventArgs) Handles cb_tastensperre.CheckedChanged
        myowner.o_stoarage.set_bit(0, 15, 3, cb_tastensperre.Checked)
    End Sub

    Private Sub cb_mastercode_CheckedChanged(sender As Object, e As EventArgs) Handles cb_mastercode.CheckedChanged
        ' A checked box sets bit 4 and hides the master code entry and its label.
        myowner.o_stoarage.set_bit(0, 15, 4, cb_mastercode.Checked)
        l_mastercode.Visible = Not cb_mastercode.Checked
        tb_mastercode.Visible = Not cb_mastercode.Checked
    End Sub

    ''' <summary>
    ''' Stores the address in Tag and fills in five modes; the stored three-bit field at bit 2 is
    ''' capped at 4, so the values 5 to 7 show the last mode.
    ''' </summary>
    Private Sub init_blinkmodus_cbox(ByVal thiscbox As ComboBox, ByVal address As Int16)
        thiscbox.Tag = address
        thiscbox.Items.Add(set_string(1450, "AUS"))
        thiscbox.Items.Add(set_string(1451, "Blinkt schnell"))
        thiscbox.Items.Add(set_string(1452, "Blinkt"))
        thiscbox.Items.Add(set_string(1453, "Blitzt 1:7"))
        thiscbox.Items.Add(set_string(1454, "Blitzt 7:1"))
        thiscbox.SelectedIndex = Math.Min(Bin2Dec(myowner.o_stoarage.get_bits(0, address, 2, 3)), 4)
    End Sub

    ''' <summary>
    ''' Index 0 is the caption of text 190 with its colons trimmed, and indices 1 to 255 are
    ''' half-second steps.
    ''' </summary>
    Private Sub init_blinktime_cbox(ByVal thiscbox As ComboBox, ByVal address As Int16)
        thiscbox.Tag = address
        thiscbox.Items.Add(set_string(190, "door access time").Trim(":"c))
        For x As Int16 = 1 To 255
            ' x = 125 gives min = 125 \ 120 = 1 and sec = 62.5 Mod 60 = 2.5, shown as "1 min., 2,5
            ' sec."; x = 255 gives "2 min., 7,5 sec.".
            Dim min As Int16 = x \ 120
            Dim sec As Single = (x / 2) Mod 60
            If min = 0 Then
                ' The decimal point is shown as a comma.
                thiscbox.Items.Add(sec.ToString.Replace(".", ",") & " sec.")
            Else
                thiscbox.Items.Add(min & " min., " & sec.ToString.Replace(".", ",") & " sec.")
            End If
        Next
        ' The stored byte is used directly as the index; the 256 entries cover every byte value.
        thiscbox.SelectedIndex = myowner.o_stoarage.get_byte(0, address)
    End Sub

    Private Sub cb_blink_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_blinkmode_9.SelectedIndexChanged, cb_blinkmode_8.SelectedIndexChanged, cb_blinkmode_7.SelectedIndexChanged, cb_blinkmode_6.SelectedIndexChanged, cb_blinkmode_5.SelectedIndexChanged, cb_blinkmode_4.SelectedIndexChanged, cb_blinkmode_3.SelectedIndexChanged, cb_blinkmode_2.SelectedIndexChanged, cb_blinkdauer_sub4.SelectedIndexChanged, cb_blinkdauer_sub3.SelectedIndexChanged, cb_blinkdauer_sub2.SelectedIndexChanged, cb_blinkdauer_sub1.SelectedIndexChanged, cb_blinkdauer_gfa.SelectedIndexChanged, cb_blinkdauer_etagenruf.SelectedIndexChanged, cb_blinkdauer_internruf.SelectedIndexChanged, cb_blinkdauer_as2.SelectedIndexChanged, cb_blinkdauer_as.SelectedIndexChanged, cb_blinkmode_1.SelectedIndexChanged
        Dim thiscbox As ComboBox = CType(sender, ComboBox)
        ' Mode boxes write their index as the three-bit field at bit 2, duration boxes as a whole
        ' byte, at the address parsed from the Tag.
        If thiscbox.Name.Contains("cb_blinkmode_") Then
            myowner.o_stoarage.set_bits(0, CInt(thiscbox.Tag.ToString.Split("#"c)(0)), 2, Dec2Bin(thiscbox.SelectedIndex), 3)
        Else
            myowner.o_stoarage.set_byte(0, CInt(thiscbox.Tag.ToString.Split("#"c)(0)), CByte(thiscbox.SelectedIndex), True)
        End If
    End Sub
End Class
