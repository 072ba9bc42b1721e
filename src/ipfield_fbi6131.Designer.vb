Partial Class ipfield_fbi6131
    Inherits System.Windows.Forms.MaskedTextBox

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        'ipfield_fbi6131
        Me.ResumeLayout(False)

    End Sub
End Class
