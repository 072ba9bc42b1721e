Option Compare Text

''' <summary>
''' TC40/VTC40 indoor station, and through dialog_vmx the VMH/VML/VMF modules. No layout of their
''' own is known, so the window shows the ring tones of the indoor stations (4-bit fields from
''' bit 7 of bytes 3, 12, 6 and 9), name, remark and version.
''' </summary>
Public Class dialog_tc40

    ''' <summary>
    ''' geraet returns this field. Every handler below reads the device through geraet, so a derived
    ''' window can override geraet to return its own device and reuse all of them unchanged.
    ''' </summary>
    Public myowner As tc40

    Protected Overridable ReadOnly Property geraet As obdavio_device
        Get
            Return myowner
        End Get
    End Property

    Private Sub dialog_tc40_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        geraet.is_visible = False
    End Sub

    Private Sub dialog_tc40_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = set_string(111, "Bezeichnung:")
        Label2.Text = set_string(221, "AS = 0")
        Label3.Text = set_string(166, "AS > 0")
        Label4.Text = set_string(56, "Internruf")
        Label5.Text = set_string(58, "Etagenruf")
        Label6.Text = set_string(110, "Bemerkung:")
        Ruftonauswahl.Text = set_string(112, "Ruftonauswahl")
        ' Only the text before the first colon of s_name is shown. A name without a colon is shown
        ' whole.
        l_typ.Text = geraet.s_name.Split(":")(0)
        gb_version.Text = set_string(4, "Version")
        ' When no version has been read, only l_software changes. l_hardware keeps its designer
        ' text.
        If String.IsNullOrEmpty(geraet.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
        Else
            l_software.Text = "Software: " & geraet.sw_version
            l_hardware.Text = "Hardware: " & geraet.hw_version
        End If

        ' Tag is the byte of the tone, the speaker's Tag its box.
        cbox_asruf.Tag = 3
        cbox_as2ruf.Tag = 12
        cbox_intruf.Tag = 6
        cbox_ertruf.Tag = 9
        ' Each speaker panel carries its combo box, so one click handler serves all four.
        lautspr1.Tag = cbox_asruf
        lautspr2.Tag = cbox_as2ruf
        lautspr3.Tag = cbox_intruf
        lautspr4.Tag = cbox_ertruf

        ' Setting SelectedIndex in the loop raises cbox_ruf_SelectedIndexChanged, which writes the
        ' value straight back through set_bits. For that reason the storage Status is saved here
        ' and restored after the loop, and resistent is True only while the loop runs.
        Dim oldstatus As Char = geraet.o_stoarage.Status
        geraet.o_stoarage.resistent = True
        For Each box As rufton_cb In New rufton_cb() {cbox_asruf, cbox_as2ruf, cbox_intruf, cbox_ertruf}
            box.LoadStandardTones()
            ' The extra entry must exist before SelectedIndex is set below. Otherwise a stored 15,
            ' shown as index 13, could not be selected.
            If box Is cbox_as2ruf Then box.Items.Add(set_string(117, "wie AS=0"))
            ' "wie AS=0" is index 13 and stored as 15.
            Dim wert As Short = Bin2Dec(geraet.o_stoarage.get_bits(0, box.Tag, 7, 4))
            If box Is cbox_as2ruf And wert = 15 Then wert = 13
            box.SelectedIndex = wert
        Next
        geraet.o_stoarage.Status = oldstatus
        geraet.o_stoarage.resistent = False
        form_main.UpdateTree(False)

        tb_bezeichnung.Text = geraet.bezeichung
        ' Assigning Text raises tb_bemerkung_TextChanged, which writes the same text back.
        ' tb_bezeichnung has only a Leave handler, so filling it writes nothing.
        tb_bemerkung.Text = geraet.bemerkung
        ' For printing: "byte#label", the handler reads the part before "#".
        cbox_asruf.Tag &= "#" & Label2.Text
        cbox_as2ruf.Tag &= "#" & Label3.Text
        cbox_intruf.Tag &= "#" & Label4.Text
        cbox_ertruf.Tag &= "#" & Label5.Text
    End Sub

    Private Sub cbox_ruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_asruf.SelectedIndexChanged, cbox_as2ruf.SelectedIndexChanged, cbox_intruf.SelectedIndexChanged, cbox_ertruf.SelectedIndexChanged
        Dim box As rufton_cb = sender
        Dim wert As Short = box.SelectedIndex
        ' This reverses the mapping in Load. Any other index is written as its own number, for
        ' example index 4 as 0100 in bits 7..4.
        If box Is cbox_as2ruf And wert = 13 Then wert = 15
        geraet.o_stoarage.set_bits(0, CStr(box.Tag).Split("#")(0), 7, Dec2Bin(wert), 4)
    End Sub

    Private Sub lautspr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lautspr1.Click, lautspr2.Click, lautspr3.Click, lautspr4.Click
        ' The panel's Tag was set to its combo box in Load, so the click plays that box's selected
        ' tone.
        CType(CType(sender, Panel).Tag, rufton_cb).Play()
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        ' The name is stored only when the box loses focus, and the tree is then redrawn. The
        ' remark below is stored on every change without a tree update.
        geraet.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        geraet.bemerkung = tb_bemerkung.Text
    End Sub
End Class
