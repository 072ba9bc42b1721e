Partial Class seriennummer
    Inherits System.Windows.Forms.TextBox

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        'seriennummer
        Me.ResumeLayout(False)

    End Sub
End Class
