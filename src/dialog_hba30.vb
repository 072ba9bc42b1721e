''' <summary>
''' Window of an HBA30 or BLM30 (hba30). No line of the code shows what its memory holds, so it
''' shows what dialog_dummy shows, and the three pictures the resources keep for it: what the
''' device signals for a door call, for speaking and for the door opener.
''' </summary>
Public Class dialog_hba30

    Private Sub dialog_hba30_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        l_tuerruf.Text = set_string(57, "Türruf")
        l_sprechen.Text = set_string(3000, "Sprechen")
        l_tueroeffner.Text = set_string(1025, "Türöffner")
    End Sub

End Class
