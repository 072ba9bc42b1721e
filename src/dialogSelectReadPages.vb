''' <summary>
''' Fills the combo box with a disabled option plus thirteen entry-count options, preselects the
''' disabled option, and on OK or Cancel sets the matching DialogResult and closes.
''' </summary>
Public Class dialogSelectReadPages

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialogSelectReadPages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbPageNumber.Items.Clear()
        cbPageNumber.Items.Add(set_string(791, "deaktiviert")) 'deaktiviert
        For i As Integer = 0 To 12

            ' Entries grow by 5 and minutes by 4 per step, so i=0 gives 5 entries and 5 min, i=12
            ' gives 65 entries and 53 min; each item sits at index i+1.
            cbPageNumber.Items.Add(set_string(1570, "Einträge") & "= " & (5 + i * 5) & " (" & set_string(1571, "Lesezeit") & "= " & (5 + i * 4) & " min.)")
        Next
        Label1.Text = set_string(1569, "Auslesen der Datenbank")
        cbPageNumber.SelectedIndex = 0
    End Sub
End Class
