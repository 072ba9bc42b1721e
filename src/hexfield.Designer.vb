Partial Class hexfield
    Inherits System.Windows.Forms.TextBox

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        'hexfield
        Me.ResumeLayout(False)

    End Sub
End Class
