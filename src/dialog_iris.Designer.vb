<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_iris
    Inherits dialog_tcu3

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.b_preset = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(720, 90)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(150, 220)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 103
        Me.PictureBox1.TabStop = False
        '
        'b_preset
        '
        Me.b_preset.Location = New System.Drawing.Point(68, 206)
        Me.b_preset.Name = "b_preset"
        Me.b_preset.Size = New System.Drawing.Size(333, 23)
        Me.b_preset.TabIndex = 5
        Me.b_preset.Text = "Kamera / Preset"
        Me.b_preset.UseVisualStyleBackColor = True
        '
        'dialog_iris
        '
        Me.Controls.Add(Me.b_preset)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "dialog_iris"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents b_preset As System.Windows.Forms.Button
End Class
