' Copies the dialog's two text boxes into myowner: bemerkung on every edit, bezeichung only when
' its box loses focus.
Partial Public Class dialog_fbo1100
    Inherits System.Windows.Forms.Form

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        ' Comes after the store, so UpdateTree(False) runs with bezeichung already set.
        My.Forms.form_main.UpdateTree(False)
    End Sub

End Class
