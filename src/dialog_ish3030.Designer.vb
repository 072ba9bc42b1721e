<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_ish3030
    Inherits dialog_innenstation

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Testmodus = New System.Windows.Forms.Button()
        Me.l_funksensor = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(12, 140)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(562, 432)
        '
        'Testmodus
        '
        Me.Testmodus.Location = New System.Drawing.Point(600, 325)
        Me.Testmodus.Name = "Testmodus"
        Me.Testmodus.Size = New System.Drawing.Size(250, 23)
        Me.Testmodus.TabIndex = 20
        Me.Testmodus.Text = "Funksensor anlernen"
        Me.Testmodus.UseVisualStyleBackColor = True
        '
        'l_funksensor
        '
        Me.l_funksensor.AutoSize = True
        Me.l_funksensor.Location = New System.Drawing.Point(600, 355)
        Me.l_funksensor.Name = "l_funksensor"
        '
        'dialog_ish3030
        '
        Me.ClientSize = New System.Drawing.Size(980, 600)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Testmodus)
        Me.Controls.Add(Me.l_funksensor)
        Me.Name = "dialog_ish3030"
        Me.Text = "dialog_ish3030"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Testmodus As System.Windows.Forms.Button
    Friend WithEvents l_funksensor As System.Windows.Forms.Label
End Class
