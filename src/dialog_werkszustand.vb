''' <summary>
''' Lets the user choose between first start from factory state and reading programmed devices, and
''' sets labels through set_string with German fallback text. The factory-state option is
''' preselected on load. Weiter returns OK and Abbrechen returns Cancel through DialogResult. The
''' caller reads the radio buttons after the dialog closes.
''' </summary>
Public Class dialog_werkszustand

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_werkszustand_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rb_werkszustand.Text = set_string(1185, "Erstinbetriebnahme (Werkszustand)")
        l_ladezeiten1.Text = set_string(1186, "Ladezeiten pro TKISV < 5 sec.")
        rb_auslesen.Text = set_string(1187, "Programmierte Geräte auslesen")
        l_ladezeiten2.Text = set_string(1188, "Ladezeiten pro TKISV > 5 min.")
        b_weiter.Text = set_string(1189, "Weiter")
        b_abbrechen.Text = set_string(8, "Abbrechen")

        rb_werkszustand.Checked = True
        PictureBox1.Image = System.Drawing.SystemIcons.Exclamation.ToBitmap
        PictureBox2.Image = System.Drawing.SystemIcons.Exclamation.ToBitmap
    End Sub

    Private Sub b_abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_abbrechen.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub b_weiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_weiter.Click
        ' Setting DialogResult closes a form shown modally, so no Close call is needed here.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub
End Class
