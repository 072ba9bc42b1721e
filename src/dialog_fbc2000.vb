''' <summary>
''' Edit form for an FBC2000 device. On load it fills two comboboxes from storage bytes, and each
''' later selection writes its index straight back as the byte value. The name and remark boxes
''' write to the owner, and closing the form clears the owner's is_visible flag. myowner must be set
''' before the form loads.
''' </summary>
Public Class dialog_fbc2000
    Public myowner As Fbc2000Device

    Private Sub dialog_fbc2000_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        myowner.is_visible = False

    End Sub

    Private Sub dialog_fbc2000_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim a_byte As Short
        Dim oldstatus As Char

        l_Bezeichnung.Text = set_string(111, "Bezeichnung:")
        l_Bemerkung.Text = set_string(110, "Bemerkung:")
        l_tueroeffnerzeit.Text = set_string(666, "Türöffnerzeit:")
        l_blocknummer.Text = set_string(1248, "Blocknummer") & ":"

        ' Setting SelectedIndex below raises the SelectedIndexChanged handlers, which write the
        ' bytes back. The status is saved here and restored at the end, so afterwards it is the
        ' one read here.
        oldstatus = myowner.o_stoarage.Status

        myowner.o_stoarage.resistent = True


        'Blocknummer
        For a_byte = 0 To 5
            comb_blocknummer.Items.Add(a_byte)
        Next

        a_byte = myowner.o_stoarage.get_byte(0, CStr(2))
        ' The item index equals the byte value, so a stored value of 6 or more leaves nothing
        ' selected.
        If a_byte < 6 Then
            comb_blocknummer.SelectedIndex = a_byte
        End If

        'Türöffnerzeit

        comb_tueroeffnerzeit.Items.Add(set_string(791, "deaktiviert"))

        ' Index 0 is "deaktiviert", and indexes 1 to 21 show 0.0 to 10.0 sec. in half-second
        ' steps.
        For a_byte = 0 To 20
            comb_tueroeffnerzeit.Items.Add(String.Format("{0:0.0} sec.", a_byte / 2))
        Next

        a_byte = myowner.o_stoarage.get_byte(0, CStr(1))
        ' The stored byte is used as the index: 0 selects "deaktiviert", 4 selects "1.5 sec.", and
        ' any value above 21 leaves nothing selected.
        If a_byte < 22 Then
            comb_tueroeffnerzeit.SelectedIndex = a_byte
        End If

        myowner.o_stoarage.resistent = False
        myowner.o_stoarage.Status = oldstatus
        form_main.UpdateTree(False)
        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung

        comb_tueroeffnerzeit.Tag = l_tueroeffnerzeit.Text

        comb_blocknummer.Tag = l_blocknummer.Text

    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        ' The remark is stored on every keystroke, while the name below is only stored when its
        ' box loses focus.
        myowner.bemerkung = tb_bemerkung.Text

    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)

    End Sub


    Private Sub comb_blocknummer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comb_blocknummer.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, CStr(2), CByte(comb_blocknummer.SelectedIndex), True)
    End Sub

    Private Sub comb_tueroeffnerzeit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comb_tueroeffnerzeit.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, CStr(1), CByte(comb_tueroeffnerzeit.SelectedIndex), True)
    End Sub
End Class
