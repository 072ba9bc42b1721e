<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_scope
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panel_scope = New System.Windows.Forms.Panel()
        Me.cb_Trigger = New System.Windows.Forms.CheckBox()
        Me.cb_hold = New System.Windows.Forms.CheckBox()
        Me.tb_zeitbasis = New System.Windows.Forms.TrackBar()
        Me.l_zeitbasis = New System.Windows.Forms.Label()
        Me.b_schliessen = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.b_speichern = New System.Windows.Forms.Button()
        CType(Me.tb_zeitbasis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panal_scope
        '
        Me.panel_scope.BackColor = System.Drawing.Color.Transparent
        Me.panel_scope.Location = New System.Drawing.Point(12, 32)
        Me.panel_scope.Name = "panal_scope"
        Me.panel_scope.Size = New System.Drawing.Size(613, 300)
        Me.panel_scope.TabIndex = 1
        '
        'cb_Trigger
        '
        Me.cb_Trigger.AutoSize = True
        Me.cb_Trigger.Location = New System.Drawing.Point(187, 358)
        Me.cb_Trigger.Name = "cb_Trigger"
        Me.cb_Trigger.Size = New System.Drawing.Size(59, 17)
        Me.cb_Trigger.TabIndex = 2
        Me.cb_Trigger.Text = "Trigger"
        Me.cb_Trigger.UseVisualStyleBackColor = True
        '
        'cb_hold
        '
        Me.cb_hold.AutoSize = True
        Me.cb_hold.Location = New System.Drawing.Point(59, 358)
        Me.cb_hold.Name = "cb_hold"
        Me.cb_hold.Size = New System.Drawing.Size(57, 17)
        Me.cb_hold.TabIndex = 3
        Me.cb_hold.Text = "Halten"
        Me.cb_hold.UseVisualStyleBackColor = True
        '
        'tb_zeitbasis
        '
        Me.tb_zeitbasis.Location = New System.Drawing.Point(389, 358)
        Me.tb_zeitbasis.Maximum = 4
        Me.tb_zeitbasis.Minimum = 1
        Me.tb_zeitbasis.Name = "tb_zeitbasis"
        Me.tb_zeitbasis.Size = New System.Drawing.Size(228, 45)
        Me.tb_zeitbasis.TabIndex = 4
        Me.tb_zeitbasis.Value = 1
        '
        'l_zeitbasis
        '
        Me.l_zeitbasis.AutoSize = True
        Me.l_zeitbasis.Location = New System.Drawing.Point(331, 359)
        Me.l_zeitbasis.Name = "l_zeitbasis"
        Me.l_zeitbasis.Size = New System.Drawing.Size(52, 13)
        Me.l_zeitbasis.TabIndex = 5
        Me.l_zeitbasis.Text = "Zeitbasis:"
        '
        'b_schliessen
        '
        Me.b_schliessen.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.b_schliessen.Location = New System.Drawing.Point(518, 409)
        Me.b_schliessen.Name = "b_schliessen"
        Me.b_schliessen.Size = New System.Drawing.Size(99, 23)
        Me.b_schliessen.TabIndex = 6
        Me.b_schliessen.Text = "Schließen"
        Me.b_schliessen.UseVisualStyleBackColor = True
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 28800
        Me.SerialPort1.DtrEnable = True
        Me.SerialPort1.WriteTimeout = 1000
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'b_speichern
        '
        Me.b_speichern.Location = New System.Drawing.Point(413, 409)
        Me.b_speichern.Name = "b_speichern"
        Me.b_speichern.Size = New System.Drawing.Size(99, 23)
        Me.b_speichern.TabIndex = 7
        Me.b_speichern.Text = "Speichern"
        Me.b_speichern.UseVisualStyleBackColor = True
        Me.b_speichern.Visible = False
        '
        'dialog_scope
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(637, 457)
        Me.Controls.Add(Me.b_speichern)
        Me.Controls.Add(Me.b_schliessen)
        Me.Controls.Add(Me.l_zeitbasis)
        Me.Controls.Add(Me.tb_zeitbasis)
        Me.Controls.Add(Me.cb_hold)
        Me.Controls.Add(Me.cb_Trigger)
        Me.Controls.Add(Me.panel_scope)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_scope"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scope"
        CType(Me.tb_zeitbasis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panel_scope As System.Windows.Forms.Panel
    Friend WithEvents cb_Trigger As System.Windows.Forms.CheckBox
    Friend WithEvents cb_hold As System.Windows.Forms.CheckBox
    Friend WithEvents tb_zeitbasis As System.Windows.Forms.TrackBar
    Friend WithEvents l_zeitbasis As System.Windows.Forms.Label
    Friend WithEvents b_schliessen As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents b_speichern As System.Windows.Forms.Button
End Class
