Partial Class ipfeld
    Inherits System.Windows.Forms.MaskedTextBox

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        'ipfeld
        Me.ResumeLayout(False)

    End Sub
End Class
