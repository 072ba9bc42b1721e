Option Compare Text

''' <summary>
''' Window of the ADX5: Bezeichnung/Bemerkung, picture, version and how many database entries the
''' last read took (loadSides, chosen in dialogSelectReadPages). The code shows no layout of its
''' pages, so the window shows no more.
''' </summary>
Public Class dialog_adx5

    Public myowner As PagedDevice

    Private Sub dialog_adx5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = set_string(111, "Bezeichnung:")
        Label2.Text = set_string(110, "Bemerkung:")
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If
        l_eintraege.Text = set_string(1570, "Einträge") & ": " & If(myowner.loadSides > 0, CStr(myowner.loadSides), set_string(1298, "nicht ausgelesen"))
        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung
        PictureBox1.Image = My.Resources.ADx5
    End Sub

    Private Sub dialog_adx5_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub
End Class
