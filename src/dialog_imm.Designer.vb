<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_imm
    Inherits dialog_innenstation

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.l_hinweis = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'l_hinweis
        '
        Me.l_hinweis.AutoSize = True
        Me.l_hinweis.Location = New System.Drawing.Point(12, 115)
        Me.l_hinweis.Name = "l_hinweis"
        Me.l_hinweis.Text = "Klicken Sie auf die zu programmierende Taste!!"
        '
        'TabControl1
        '
        Me.TabControl1.Location = New System.Drawing.Point(12, 140)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(300, 380)
        '
        'dialog_imm
        '
        Me.ClientSize = New System.Drawing.Size(980, 600)
        Me.Controls.Add(Me.l_hinweis)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "dialog_imm"
        Me.Text = "dialog_imm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents l_hinweis As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
End Class
