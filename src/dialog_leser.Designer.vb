<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_leser
    Inherits dialog_dummy

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gb_schluessel = New System.Windows.Forms.GroupBox()
        Me.l_projekt = New System.Windows.Forms.Label()
        Me.lb_n_key = New System.Windows.Forms.ListBox()
        Me.b_einlernen = New System.Windows.Forms.Button()
        Me.b_auslernen = New System.Windows.Forms.Button()
        Me.l_leser = New System.Windows.Forms.Label()
        Me.lb_key = New System.Windows.Forms.ListBox()
        Me.l_funktion = New System.Windows.Forms.Label()
        Me.cb_funktion = New System.Windows.Forms.ComboBox()
        Me.b_neu = New System.Windows.Forms.Button()
        Me.b_loeschen = New System.Windows.Forms.Button()
        Me.cb_sortnames = New System.Windows.Forms.CheckBox()
        Me.gb_schluessel.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb_schluessel
        '
        Me.gb_schluessel.Controls.Add(Me.l_projekt)
        Me.gb_schluessel.Controls.Add(Me.lb_n_key)
        Me.gb_schluessel.Controls.Add(Me.b_einlernen)
        Me.gb_schluessel.Controls.Add(Me.b_auslernen)
        Me.gb_schluessel.Controls.Add(Me.l_leser)
        Me.gb_schluessel.Controls.Add(Me.lb_key)
        Me.gb_schluessel.Controls.Add(Me.l_funktion)
        Me.gb_schluessel.Controls.Add(Me.cb_funktion)
        Me.gb_schluessel.Controls.Add(Me.b_neu)
        Me.gb_schluessel.Controls.Add(Me.b_loeschen)
        Me.gb_schluessel.Controls.Add(Me.cb_sortnames)
        Me.gb_schluessel.Location = New System.Drawing.Point(73, 210)
        Me.gb_schluessel.Name = "gb_schluessel"
        Me.gb_schluessel.Size = New System.Drawing.Size(690, 340)
        Me.gb_schluessel.TabStop = False
        Me.gb_schluessel.Text = "Schlüssel"
        '
        'l_projekt
        '
        Me.l_projekt.AutoSize = True
        Me.l_projekt.Location = New System.Drawing.Point(10, 20)
        Me.l_projekt.Name = "l_projekt"
        Me.l_projekt.Text = "Schlüssel im Projekt:"
        '
        'lb_n_key
        '
        Me.lb_n_key.FormattingEnabled = True
        Me.lb_n_key.Location = New System.Drawing.Point(10, 38)
        Me.lb_n_key.Name = "lb_n_key"
        Me.lb_n_key.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lb_n_key.Size = New System.Drawing.Size(260, 199)
        Me.lb_n_key.Sorted = True
        Me.lb_n_key.TabIndex = 0
        '
        'b_einlernen
        '
        Me.b_einlernen.Location = New System.Drawing.Point(280, 90)
        Me.b_einlernen.Name = "b_einlernen"
        Me.b_einlernen.Size = New System.Drawing.Size(120, 23)
        Me.b_einlernen.TabIndex = 1
        Me.b_einlernen.Text = "Einlernen >>"
        '
        'b_auslernen
        '
        Me.b_auslernen.Location = New System.Drawing.Point(280, 125)
        Me.b_auslernen.Name = "b_auslernen"
        Me.b_auslernen.Size = New System.Drawing.Size(120, 23)
        Me.b_auslernen.TabIndex = 2
        Me.b_auslernen.Text = "<< Auslernen"
        '
        'l_leser
        '
        Me.l_leser.AutoSize = True
        Me.l_leser.Location = New System.Drawing.Point(410, 20)
        Me.l_leser.Name = "l_leser"
        Me.l_leser.Text = "Schlüssel im Leser:"
        '
        'lb_key
        '
        Me.lb_key.FormattingEnabled = True
        Me.lb_key.Location = New System.Drawing.Point(410, 38)
        Me.lb_key.Name = "lb_key"
        Me.lb_key.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lb_key.Size = New System.Drawing.Size(260, 199)
        Me.lb_key.Sorted = True
        Me.lb_key.TabIndex = 3
        '
        'l_funktion
        '
        Me.l_funktion.AutoSize = True
        Me.l_funktion.Location = New System.Drawing.Point(410, 250)
        Me.l_funktion.Name = "l_funktion"
        Me.l_funktion.Text = "Funktion:"
        '
        'cb_funktion
        '
        Me.cb_funktion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_funktion.Enabled = False
        Me.cb_funktion.Location = New System.Drawing.Point(410, 268)
        Me.cb_funktion.Name = "cb_funktion"
        Me.cb_funktion.Size = New System.Drawing.Size(260, 21)
        Me.cb_funktion.TabIndex = 4
        '
        'b_neu
        '
        Me.b_neu.Location = New System.Drawing.Point(10, 246)
        Me.b_neu.Name = "b_neu"
        Me.b_neu.Size = New System.Drawing.Size(260, 23)
        Me.b_neu.TabIndex = 5
        '
        'b_loeschen
        '
        Me.b_loeschen.Location = New System.Drawing.Point(10, 276)
        Me.b_loeschen.Name = "b_loeschen"
        Me.b_loeschen.Size = New System.Drawing.Size(260, 23)
        Me.b_loeschen.TabIndex = 6
        Me.b_loeschen.Text = "Schlüssel löschen"
        '
        'cb_sortnames
        '
        Me.cb_sortnames.AutoSize = True
        Me.cb_sortnames.Location = New System.Drawing.Point(10, 310)
        Me.cb_sortnames.Name = "cb_sortnames"
        Me.cb_sortnames.TabIndex = 7
        Me.cb_sortnames.Text = "Bezeichnung vor Schlüssel anzeigen"
        '
        'dialog_leser
        '
        Me.ClientSize = New System.Drawing.Size(800, 640)
        Me.Controls.Add(Me.gb_schluessel)
        Me.Name = "dialog_leser"
        Me.gb_schluessel.ResumeLayout(False)
        Me.gb_schluessel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gb_schluessel As System.Windows.Forms.GroupBox
    Friend WithEvents l_projekt As System.Windows.Forms.Label
    Friend WithEvents lb_n_key As System.Windows.Forms.ListBox
    Friend WithEvents b_einlernen As System.Windows.Forms.Button
    Friend WithEvents b_auslernen As System.Windows.Forms.Button
    Friend WithEvents l_leser As System.Windows.Forms.Label
    Friend WithEvents lb_key As System.Windows.Forms.ListBox
    Friend WithEvents l_funktion As System.Windows.Forms.Label
    Friend WithEvents cb_funktion As System.Windows.Forms.ComboBox
    Friend WithEvents b_neu As System.Windows.Forms.Button
    Friend WithEvents b_loeschen As System.Windows.Forms.Button
    Friend WithEvents cb_sortnames As System.Windows.Forms.CheckBox
End Class
