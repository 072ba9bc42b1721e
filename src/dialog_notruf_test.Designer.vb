<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_notruf_test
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.b_alarm = New System.Windows.Forms.Button()
        Me.b_stop = New System.Windows.Forms.Button()
        Me.b_schliessen = New System.Windows.Forms.Button()
        Me.cb_gruppe = New as_combobox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(32, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Gruppe:"
        '
        'b_alarm
        '
        Me.b_alarm.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.b_alarm.Location = New System.Drawing.Point(35, 84)
        Me.b_alarm.Name = "b_alarm"
        Me.b_alarm.Size = New System.Drawing.Size(191, 23)
        Me.b_alarm.TabIndex = 2
        Me.b_alarm.Text = "Alarm starten"
        Me.b_alarm.UseVisualStyleBackColor = True
        '
        'b_stop
        '
        Me.b_stop.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.b_stop.Location = New System.Drawing.Point(35, 136)
        Me.b_stop.Name = "b_stop"
        Me.b_stop.Size = New System.Drawing.Size(191, 23)
        Me.b_stop.TabIndex = 4
        Me.b_stop.Text = "Stop"
        Me.b_stop.UseVisualStyleBackColor = True
        '
        'b_schliessen
        '
        Me.b_schliessen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.b_schliessen.Location = New System.Drawing.Point(35, 185)
        Me.b_schliessen.Name = "b_schliessen"
        Me.b_schliessen.Size = New System.Drawing.Size(191, 23)
        Me.b_schliessen.TabIndex = 5
        Me.b_schliessen.Text = "Schließen"
        Me.b_schliessen.UseVisualStyleBackColor = True
        '
        'cb_gruppe
        '
        Me.cb_gruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_gruppe.FormattingEnabled = True
        Me.cb_gruppe.Location = New System.Drawing.Point(105, 37)
        Me.cb_gruppe.Name = "cb_gruppe"
        Me.cb_gruppe.Size = New System.Drawing.Size(121, 21)
        Me.cb_gruppe.TabIndex = 0
        '
        'dialog_notruf_test
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(264, 238)
        Me.Controls.Add(Me.b_schliessen)
        Me.Controls.Add(Me.b_stop)
        Me.Controls.Add(Me.b_alarm)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb_gruppe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_notruf_test"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alarmierung testen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cb_gruppe As as_combobox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents b_alarm As System.Windows.Forms.Button
    Friend WithEvents b_stop As System.Windows.Forms.Button
    Friend WithEvents b_schliessen As System.Windows.Forms.Button
End Class
