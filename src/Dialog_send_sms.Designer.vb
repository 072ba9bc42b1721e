<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_send_sms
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
        Me.gb_auswahl_an = New System.Windows.Forms.GroupBox()
        Me.tb_sn_device = New CymeLin.seriennummer()
        Me.cbox_gruppe = New CymeLin.as_combobox()
        Me.rb_alle = New System.Windows.Forms.RadioButton()
        Me.rb_gruppe = New System.Windows.Forms.RadioButton()
        Me.rb_seriennummer = New System.Windows.Forms.RadioButton()
        Me.l_kurzm_text = New System.Windows.Forms.Label()
        Me.tb_sms = New System.Windows.Forms.TextBox()
        Me.b_senden = New System.Windows.Forms.Button()
        Me.b_schliessen = New System.Windows.Forms.Button()
        Me.gb_auswahl_an.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb_auswahl_an
        '
        Me.gb_auswahl_an.Controls.Add(Me.tb_sn_device)
        Me.gb_auswahl_an.Controls.Add(Me.cbox_gruppe)
        Me.gb_auswahl_an.Controls.Add(Me.rb_alle)
        Me.gb_auswahl_an.Controls.Add(Me.rb_gruppe)
        Me.gb_auswahl_an.Controls.Add(Me.rb_seriennummer)
        Me.gb_auswahl_an.Location = New System.Drawing.Point(26, 12)
        Me.gb_auswahl_an.Name = "gb_auswahl_an"
        Me.gb_auswahl_an.Size = New System.Drawing.Size(284, 100)
        Me.gb_auswahl_an.TabIndex = 1
        Me.gb_auswahl_an.TabStop = False
        Me.gb_auswahl_an.Text = "Kurzmitteilung an"
        '
        'tb_sn_device
        '
        Me.tb_sn_device.AllowDrop = True
        Me.tb_sn_device.Location = New System.Drawing.Point(149, 19)
        Me.tb_sn_device.MaxLength = 7
        Me.tb_sn_device.Name = "tb_sn_device"
        Me.tb_sn_device.Size = New System.Drawing.Size(100, 20)
        Me.tb_sn_device.TabIndex = 101
        '
        'cbox_gruppe
        '
        Me.cbox_gruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_gruppe.FormattingEnabled = True
        Me.cbox_gruppe.Location = New System.Drawing.Point(149, 42)
        Me.cbox_gruppe.Name = "cbox_gruppe"
        Me.cbox_gruppe.Size = New System.Drawing.Size(80, 21)
        Me.cbox_gruppe.TabIndex = 3
        Me.cbox_gruppe.Visible = False
        '
        'rb_alle
        '
        Me.rb_alle.AutoSize = True
        Me.rb_alle.Location = New System.Drawing.Point(7, 66)
        Me.rb_alle.Name = "rb_alle"
        Me.rb_alle.Size = New System.Drawing.Size(42, 17)
        Me.rb_alle.TabIndex = 2
        Me.rb_alle.TabStop = True
        Me.rb_alle.Text = "Alle"
        Me.rb_alle.UseVisualStyleBackColor = True
        '
        'rb_gruppe
        '
        Me.rb_gruppe.AutoSize = True
        Me.rb_gruppe.Location = New System.Drawing.Point(7, 43)
        Me.rb_gruppe.Name = "rb_gruppe"
        Me.rb_gruppe.Size = New System.Drawing.Size(60, 17)
        Me.rb_gruppe.TabIndex = 1
        Me.rb_gruppe.TabStop = True
        Me.rb_gruppe.Text = "Gruppe"
        Me.rb_gruppe.UseVisualStyleBackColor = True
        '
        'rb_seriennummer
        '
        Me.rb_seriennummer.AutoSize = True
        Me.rb_seriennummer.Location = New System.Drawing.Point(7, 20)
        Me.rb_seriennummer.Name = "rb_seriennummer"
        Me.rb_seriennummer.Size = New System.Drawing.Size(135, 17)
        Me.rb_seriennummer.TabIndex = 0
        Me.rb_seriennummer.TabStop = True
        Me.rb_seriennummer.Text = "Einzelne Seriennummer"
        Me.rb_seriennummer.UseVisualStyleBackColor = True
        '
        'l_kurzm_text
        '
        Me.l_kurzm_text.AutoSize = True
        Me.l_kurzm_text.Location = New System.Drawing.Point(30, 131)
        Me.l_kurzm_text.Name = "l_kurzm_text"
        Me.l_kurzm_text.Size = New System.Drawing.Size(94, 13)
        Me.l_kurzm_text.TabIndex = 2
        Me.l_kurzm_text.Text = "Kurzmitteilungstext"
        '
        'tb_sms
        '
        Me.tb_sms.Location = New System.Drawing.Point(26, 147)
        Me.tb_sms.MaxLength = 100
        Me.tb_sms.Multiline = True
        Me.tb_sms.Name = "tb_sms"
        Me.tb_sms.Size = New System.Drawing.Size(380, 66)
        Me.tb_sms.TabIndex = 3
        '
        'b_senden
        '
        Me.b_senden.Location = New System.Drawing.Point(26, 238)
        Me.b_senden.Name = "b_senden"
        Me.b_senden.Size = New System.Drawing.Size(75, 23)
        Me.b_senden.TabIndex = 4
        Me.b_senden.Text = "Senden"
        Me.b_senden.UseVisualStyleBackColor = True
        '
        'b_schliessen
        '
        Me.b_schliessen.Location = New System.Drawing.Point(107, 238)
        Me.b_schliessen.Name = "b_schliessen"
        Me.b_schliessen.Size = New System.Drawing.Size(75, 23)
        Me.b_schliessen.TabIndex = 5
        Me.b_schliessen.Text = "Schließen"
        Me.b_schliessen.UseVisualStyleBackColor = True
        '
        'dialog_send_sms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 281)
        Me.Controls.Add(Me.b_schliessen)
        Me.Controls.Add(Me.b_senden)
        Me.Controls.Add(Me.tb_sms)
        Me.Controls.Add(Me.l_kurzm_text)
        Me.Controls.Add(Me.gb_auswahl_an)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_send_sms"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_send_sms"
        Me.gb_auswahl_an.ResumeLayout(False)
        Me.gb_auswahl_an.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gb_auswahl_an As System.Windows.Forms.GroupBox
    Friend WithEvents rb_alle As System.Windows.Forms.RadioButton
    Friend WithEvents rb_gruppe As System.Windows.Forms.RadioButton
    Friend WithEvents rb_seriennummer As System.Windows.Forms.RadioButton
    Friend WithEvents cbox_gruppe As CymeLin.as_combobox
    Friend WithEvents tb_sn_device As CymeLin.seriennummer
    Friend WithEvents l_kurzm_text As System.Windows.Forms.Label
    Friend WithEvents tb_sms As System.Windows.Forms.TextBox
    Friend WithEvents b_senden As System.Windows.Forms.Button
    Friend WithEvents b_schliessen As System.Windows.Forms.Button
End Class
