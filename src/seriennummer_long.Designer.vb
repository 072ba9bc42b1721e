Partial Class seriennummer_long
    Inherits System.Windows.Forms.TextBox

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        'seriennummer_long
        Me.ResumeLayout(False)

    End Sub
End Class
