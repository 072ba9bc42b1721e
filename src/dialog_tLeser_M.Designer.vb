<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_tLeser_M
    Inherits dialog_leser

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.l_mastertransponder = New System.Windows.Forms.Label()
        Me.tb_mastertransponder = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'l_mastertransponder
        '
        Me.l_mastertransponder.AutoSize = True
        Me.l_mastertransponder.Location = New System.Drawing.Point(73, 563)
        Me.l_mastertransponder.Name = "l_mastertransponder"
        Me.l_mastertransponder.Text = "aktueller Mastertransponder:"
        '
        'tb_mastertransponder
        '
        ' Where the reader keeps its master transponder is not known, so the box only shows.
        Me.tb_mastertransponder.Location = New System.Drawing.Point(260, 560)
        Me.tb_mastertransponder.Name = "tb_mastertransponder"
        Me.tb_mastertransponder.ReadOnly = True
        Me.tb_mastertransponder.Size = New System.Drawing.Size(120, 20)
        '
        'dialog_tLeser_M
        '
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.l_mastertransponder)
        Me.Controls.Add(Me.tb_mastertransponder)
        Me.Name = "dialog_tLeser_M"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents l_mastertransponder As System.Windows.Forms.Label
    Friend WithEvents tb_mastertransponder As System.Windows.Forms.TextBox
End Class
