''' <summary>
''' Asks for one line of text. The caller sets Text and LabelText.Text and reads TextBox1.Text
''' after OK.
''' </summary>
Public Class OBDAVIOInputBox

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The default instance is reused, so the last entry is cleared each time it opens.
    ''' </summary>
    Private Sub OBDAVIOInputBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OK_Button.Text = set_string(7, "OK")
        Cancel_Button.Text = set_string(8, "Abbrechen")
        TextBox1.Text = ""
        TextBox1.Select()
    End Sub
End Class
