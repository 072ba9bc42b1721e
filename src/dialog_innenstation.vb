''' <summary>
''' Common part of the indoor-station windows dialog_sky (with dialog_ecoos, dialog_cai2000 and
''' dialog_skyline), dialog_ish3030, dialog_isw5x10 and dialog_imm: name and remark, the version
''' box and the four ring tones, which sit in the high nibble of bytes 3 (AS = 0), 12 (AS > 0),
''' 6 (Internruf) and 9 (Etagenruf) as in dialog_ish and dialog_tc20x.
''' </summary>
Public Class dialog_innenstation

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the common controls; the tone boxes must hold their tone list already. From then on
    ''' each box stores its choice, and each speaker plays the box beside it.
    ''' </summary>
    Protected Sub innenstation_laden(ByVal geraet As obdavio_device)
        Label1.Text = set_string(111, "Bezeichnung:")
        Label8.Text = set_string(110, "Bemerkung:")
        Ruftonauswahl.Text = set_string(112, "Ruftonauswahl")
        Label2.Text = set_string(221, "AS = 0")
        Label3.Text = set_string(166, "AS > 0")
        Label4.Text = set_string(56, "Internruf")
        Label5.Text = set_string(58, "Etagenruf")

        Dim boxen() As rufton_cb = {cbox_asruf, cbox_as2ruf, cbox_intruf, cbox_ertruf}
        Dim lautsprecher() As Panel = {lautspr1, lautspr2, lautspr3, lautspr4}
        Dim bytes() As Short = {3, 12, 6, 9}
        Dim texte() As Label = {Label2, Label3, Label4, Label5}
        cbox_as2ruf.Items.Add(set_string(117, "wie AS=0"))
        For i As Short = 0 To 3
            Dim box As rufton_cb = boxen(i)
            Dim adresse As Short = bytes(i)
            Dim wert As Short = Bin2Dec(geraet.o_stoarage.get_bits(0, adresse, 7, 4))
            ' The AS > 0 box shows a stored 15 as "wie AS=0", its last entry, and stores it so.
            Dim wie_as0 As Boolean = box Is cbox_as2ruf
            If wie_as0 And wert = 15 Then wert = box.Items.Count - 1
            box.SelectedIndex = wert
            box.Tag = texte(i).Text
            AddHandler box.SelectedIndexChanged, Sub()
                                                     Dim neu As Short = box.SelectedIndex
                                                     If wie_as0 And neu = box.Items.Count - 1 Then neu = 15
                                                     geraet.o_stoarage.set_bits(0, adresse, 7, Dec2Bin(neu), 4)
                                                 End Sub
            AddHandler lautsprecher(i).Click, Sub() box.Play()
        Next

        ' The versions are known only once the device has been read, as in dialog_ivh3222.
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(geraet.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & geraet.sw_version
            l_hardware.Text = "Hardware: " & geraet.hw_version
        End If

        tb_bezeichnung.Text = geraet.bezeichung
        tb_bemerkung.Text = geraet.bemerkung
        ' The name goes to the tree when the box is left, the remark with every change.
        AddHandler tb_bezeichnung.Leave, Sub()
                                             geraet.bezeichung = tb_bezeichnung.Text
                                             form_main.UpdateTree(False)
                                         End Sub
        AddHandler tb_bemerkung.TextChanged, Sub() geraet.bemerkung = tb_bemerkung.Text
    End Sub

End Class
