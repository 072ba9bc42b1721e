''' <summary>
''' Shared parts of the indoor-station windows dialog_sky (with dialog_ecoos, dialog_cai2000 and
''' dialog_skyline), dialog_ish3030 and dialog_isw5x10, whose designers name their common
''' controls alike. Their four ring tones sit in the high nibble of bytes 3 (AS = 0), 12 (AS > 0),
''' 6 (Internruf) and 9 (Etagenruf), as in dialog_ish and dialog_tc20x.
''' </summary>
Module Modul_Ruftoene

    Private ReadOnly rufton_bytes() As Short = {3, 12, 6, 9}

    ''' <summary>
    ''' Fills the common controls of the window: texts, the version box, name and remark, and the
    ''' four ring-tone boxes cbox_asruf, cbox_as2ruf, cbox_intruf and cbox_ertruf, which must hold
    ''' their tone list already. From then on each box stores its choice, and each speaker
    ''' lautspr1 to lautspr4 plays the box beside it.
    ''' </summary>
    Sub innenstation_laden(ByVal fenster As Form, ByVal geraet As obdavio_device)
        Dim c = Function(name As String) fenster.Controls.Find(name, True)(0)
        c("Label1").Text = set_string(111, "Bezeichnung:")
        c("Label8").Text = set_string(110, "Bemerkung:")
        c("Ruftonauswahl").Text = set_string(112, "Ruftonauswahl")
        c("Label2").Text = set_string(221, "AS = 0")
        c("Label3").Text = set_string(166, "AS > 0")
        c("Label4").Text = set_string(56, "Internruf")
        c("Label5").Text = set_string(58, "Etagenruf")

        Dim boxen() As rufton_cb = {c("cbox_asruf"), c("cbox_as2ruf"), c("cbox_intruf"), c("cbox_ertruf")}
        boxen(1).Items.Add(set_string(117, "wie AS=0"))
        For i As Short = 0 To 3
            Dim box As rufton_cb = boxen(i)
            Dim adresse As Short = rufton_bytes(i)
            Dim wert As Short = Bin2Dec(geraet.o_stoarage.get_bits(0, adresse, 7, 4))
            ' The AS > 0 box shows a stored 15 as "wie AS=0", its last entry, and stores it so.
            Dim wie_as0 As Boolean = i = 1
            If wie_as0 And wert = 15 Then wert = box.Items.Count - 1
            box.SelectedIndex = wert
            box.Tag = c("Label" & i + 2).Text
            AddHandler box.SelectedIndexChanged, Sub()
                                                     Dim neu As Short = box.SelectedIndex
                                                     If wie_as0 And neu = box.Items.Count - 1 Then neu = 15
                                                     geraet.o_stoarage.set_bits(0, adresse, 7, Dec2Bin(neu), 4)
                                                 End Sub
            AddHandler c("lautspr" & i + 1).Click, Sub() box.Play()
        Next

        ' The versions are known only once the device has been read, as in dialog_ivh3222.
        c("gb_version").Text = set_string(4, "Version")
        If String.IsNullOrEmpty(geraet.sw_version) Then
            c("l_software").Text = set_string(1298, "nicht ausgelesen")
            c("l_hardware").Text = ""
        Else
            c("l_software").Text = "Software: " & geraet.sw_version
            c("l_hardware").Text = "Hardware: " & geraet.hw_version
        End If

        Dim tb_bezeichnung As Control = c("tb_bezeichnung")
        Dim tb_bemerkung As Control = c("tb_bemerkung")
        tb_bezeichnung.Text = geraet.bezeichung
        tb_bemerkung.Text = geraet.bemerkung
        ' The name goes to the tree when the box is left, the remark with every change.
        AddHandler tb_bezeichnung.Leave, Sub()
                                             geraet.bezeichung = tb_bezeichnung.Text
                                             form_main.UpdateTree(False)
                                         End Sub
        AddHandler tb_bemerkung.TextChanged, Sub() geraet.bemerkung = tb_bemerkung.Text
    End Sub

End Module
