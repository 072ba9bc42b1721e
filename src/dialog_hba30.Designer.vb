<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_hba30
    Inherits dialog_dummy

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pb_tuerruf = New System.Windows.Forms.PictureBox()
        Me.pb_sprechen = New System.Windows.Forms.PictureBox()
        Me.pb_tueroeffner = New System.Windows.Forms.PictureBox()
        Me.l_tuerruf = New System.Windows.Forms.Label()
        Me.l_sprechen = New System.Windows.Forms.Label()
        Me.l_tueroeffner = New System.Windows.Forms.Label()
        CType(Me.pb_tuerruf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_sprechen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_tueroeffner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pb_tuerruf
        '
        Me.pb_tuerruf.Image = My.Resources.Resources.Türruf_hba30
        Me.pb_tuerruf.Location = New System.Drawing.Point(76, 220)
        Me.pb_tuerruf.Name = "pb_tuerruf"
        Me.pb_tuerruf.Size = New System.Drawing.Size(96, 96)
        Me.pb_tuerruf.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_tuerruf.TabStop = False
        '
        'pb_sprechen
        '
        Me.pb_sprechen.Image = My.Resources.Resources.Sprechen_hba30
        Me.pb_sprechen.Location = New System.Drawing.Point(183, 220)
        Me.pb_sprechen.Name = "pb_sprechen"
        Me.pb_sprechen.Size = New System.Drawing.Size(96, 96)
        Me.pb_sprechen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_sprechen.TabStop = False
        '
        'pb_tueroeffner
        '
        Me.pb_tueroeffner.Image = My.Resources.Resources.Türöffner_hba30
        Me.pb_tueroeffner.Location = New System.Drawing.Point(290, 220)
        Me.pb_tueroeffner.Name = "pb_tueroeffner"
        Me.pb_tueroeffner.Size = New System.Drawing.Size(96, 96)
        Me.pb_tueroeffner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_tueroeffner.TabStop = False
        '
        'l_tuerruf
        '
        Me.l_tuerruf.AutoSize = True
        Me.l_tuerruf.Location = New System.Drawing.Point(76, 322)
        Me.l_tuerruf.Name = "l_tuerruf"
        Me.l_tuerruf.Text = "Türruf"
        '
        'l_sprechen
        '
        Me.l_sprechen.AutoSize = True
        Me.l_sprechen.Location = New System.Drawing.Point(183, 322)
        Me.l_sprechen.Name = "l_sprechen"
        Me.l_sprechen.Text = "Sprechen"
        '
        'l_tueroeffner
        '
        Me.l_tueroeffner.AutoSize = True
        Me.l_tueroeffner.Location = New System.Drawing.Point(290, 322)
        Me.l_tueroeffner.Name = "l_tueroeffner"
        Me.l_tueroeffner.Text = "Türöffner"
        '
        'dialog_hba30
        '
        Me.ClientSize = New System.Drawing.Size(579, 350)
        Me.Controls.Add(Me.pb_tuerruf)
        Me.Controls.Add(Me.pb_sprechen)
        Me.Controls.Add(Me.pb_tueroeffner)
        Me.Controls.Add(Me.l_tuerruf)
        Me.Controls.Add(Me.l_sprechen)
        Me.Controls.Add(Me.l_tueroeffner)
        Me.Name = "dialog_hba30"
        CType(Me.pb_tuerruf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_sprechen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_tueroeffner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pb_tuerruf As System.Windows.Forms.PictureBox
    Friend WithEvents pb_sprechen As System.Windows.Forms.PictureBox
    Friend WithEvents pb_tueroeffner As System.Windows.Forms.PictureBox
    Friend WithEvents l_tuerruf As System.Windows.Forms.Label
    Friend WithEvents l_sprechen As System.Windows.Forms.Label
    Friend WithEvents l_tueroeffner As System.Windows.Forms.Label
End Class
