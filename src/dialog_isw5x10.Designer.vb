<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_isw5x10
    Inherits dialog_innenstation

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_dsgvo = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(12, 140)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(562, 432)
        '
        'cb_dsgvo
        '
        Me.cb_dsgvo.AutoSize = True
        Me.cb_dsgvo.Location = New System.Drawing.Point(600, 325)
        Me.cb_dsgvo.Name = "cb_dsgvo"
        Me.cb_dsgvo.Text = "Mitsehsperre (DSGVO)"
        Me.cb_dsgvo.Visible = False
        '
        'dialog_isw5x10
        '
        Me.ClientSize = New System.Drawing.Size(980, 600)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cb_dsgvo)
        Me.Name = "dialog_isw5x10"
        Me.Text = "dialog_isw5x10"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_dsgvo As System.Windows.Forms.CheckBox
End Class
