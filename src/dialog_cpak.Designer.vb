<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_cpak
    Inherits dialog_dummy

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gb_codes = New System.Windows.Forms.GroupBox()
        Me.l_funktion = New System.Windows.Forms.Label()
        Me.l_code = New System.Windows.Forms.Label()
        Me.l_relais = New System.Windows.Forms.Label()
        Me.gb_codes.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb_codes
        '
        Me.gb_codes.AutoSize = True
        Me.gb_codes.Controls.Add(Me.l_funktion)
        Me.gb_codes.Controls.Add(Me.l_code)
        Me.gb_codes.Controls.Add(Me.l_relais)
        Me.gb_codes.Location = New System.Drawing.Point(73, 210)
        Me.gb_codes.Name = "gb_codes"
        Me.gb_codes.Size = New System.Drawing.Size(760, 60)
        Me.gb_codes.TabStop = False
        Me.gb_codes.Text = "Codes"
        '
        'l_funktion
        '
        Me.l_funktion.AutoSize = True
        Me.l_funktion.Location = New System.Drawing.Point(75, 18)
        Me.l_funktion.Name = "l_funktion"
        Me.l_funktion.Text = "Funktion:"
        '
        'l_code
        '
        Me.l_code.AutoSize = True
        Me.l_code.Location = New System.Drawing.Point(554, 18)
        Me.l_code.Name = "l_code"
        Me.l_code.Text = "Code:"
        '
        'l_relais
        '
        Me.l_relais.AutoSize = True
        Me.l_relais.Location = New System.Drawing.Point(640, 18)
        Me.l_relais.Name = "l_relais"
        Me.l_relais.Text = "Relais schalten:"
        '
        'dialog_cpak
        '
        Me.ClientSize = New System.Drawing.Size(860, 700)
        Me.Controls.Add(Me.gb_codes)
        Me.Name = "dialog_cpak"
        Me.gb_codes.ResumeLayout(False)
        Me.gb_codes.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gb_codes As System.Windows.Forms.GroupBox
    Friend WithEvents l_funktion As System.Windows.Forms.Label
    Friend WithEvents l_code As System.Windows.Forms.Label
    Friend WithEvents l_relais As System.Windows.Forms.Label
End Class
