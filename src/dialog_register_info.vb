''' <summary>
''' Shown before the demo starts: the demo works offline only. OK starts the demo; the activation
''' code can be requested by e-mail from here (register). The licence itself is not touched.
''' </summary>
Public Class dialog_register_info

    Private Sub dialog_register_info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = set_string(103, "StartInfo")
        l_info.Text = set_string(1900, "Die Demoversion arbeitet nur offline: Projekte anlegen, öffnen und speichern, Geräte hinzufügen, einstellen und drucken. Für die Verbindung zum Bus ist ein Freischaltcode nötig, den Sie per E-Mail anfordern können.")
        b_demo.Text = set_string(104, "Demoversion starten")
        b_register.Text = set_string(1901, "Freischaltcode per E-Mail anfordern")
        b_abbrechen.Text = set_string(8, "Abbrechen")
    End Sub

    Private Sub b_demo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_demo.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub b_register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_register.Click
        register.ShowDialog(Me)
    End Sub

    Private Sub b_abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_abbrechen.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
