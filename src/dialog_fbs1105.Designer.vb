<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_fbs1105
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
        Me.l_Bezeichnung = New System.Windows.Forms.Label
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox
        Me.l_Bemerkung = New System.Windows.Forms.Label
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox
        Me.l_Sensorprotokoll = New System.Windows.Forms.GroupBox
        Me.Seriennummer1 = New CymeLin.seriennummer
        Me.l_seriennummer = New System.Windows.Forms.Label
        Me.l_as = New System.Windows.Forms.Label
        Me.As_combobox1 = New CymeLin.as_combobox
        Me.l_stfkt = New System.Windows.Forms.Label
        Me.Steuerfunktion1 = New CymeLin.steuerfunktion
        Me.rb_tuerkurz = New System.Windows.Forms.RadioButton
        Me.rb_tuerlang = New System.Windows.Forms.RadioButton
        Me.rb_steuerprotokoll = New System.Windows.Forms.RadioButton
        Me.rb_licht = New System.Windows.Forms.RadioButton
        Me.rb_etagenruf = New System.Windows.Forms.RadioButton
        Me.rb_internruf = New System.Windows.Forms.RadioButton
        Me.gb_KontaktOptionen = New System.Windows.Forms.GroupBox
        Me.rb_normalyclosed = New System.Windows.Forms.RadioButton
        Me.rb_normalyopen = New System.Windows.Forms.RadioButton
        Me.gb_version = New System.Windows.Forms.GroupBox
        Me.l_hardware = New System.Windows.Forms.Label
        Me.l_software = New System.Windows.Forms.Label
        Me.l_Sensorprotokoll.SuspendLayout()
        Me.gb_KontaktOptionen.SuspendLayout()
        Me.gb_version.SuspendLayout()
        Me.SuspendLayout()
        '
        'l_Bezeichnung
        '
        Me.l_Bezeichnung.AutoSize = True
        Me.l_Bezeichnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Bezeichnung.Location = New System.Drawing.Point(30, 33)
        Me.l_Bezeichnung.Name = "l_Bezeichnung"
        Me.l_Bezeichnung.Size = New System.Drawing.Size(72, 13)
        Me.l_Bezeichnung.TabIndex = 65
        Me.l_Bezeichnung.Text = "Bezeichnung:"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(115, 30)
        Me.tb_bezeichnung.MaxLength = 50
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(161, 20)
        Me.tb_bezeichnung.TabIndex = 66
        '
        'l_Bemerkung
        '
        Me.l_Bemerkung.AutoSize = True
        Me.l_Bemerkung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Bemerkung.Location = New System.Drawing.Point(30, 97)
        Me.l_Bemerkung.Name = "l_Bemerkung"
        Me.l_Bemerkung.Size = New System.Drawing.Size(64, 13)
        Me.l_Bemerkung.TabIndex = 67
        Me.l_Bemerkung.Text = "Bemerkung:"
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(33, 124)
        Me.tb_bemerkung.MaxLength = 1000
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(173, 96)
        Me.tb_bemerkung.TabIndex = 68
        Me.tb_bemerkung.Text = ""
        '
        'l_Sensorprotokoll
        '
        Me.l_Sensorprotokoll.Controls.Add(Me.rb_internruf)
        Me.l_Sensorprotokoll.Controls.Add(Me.rb_etagenruf)
        Me.l_Sensorprotokoll.Controls.Add(Me.rb_licht)
        Me.l_Sensorprotokoll.Controls.Add(Me.rb_steuerprotokoll)
        Me.l_Sensorprotokoll.Controls.Add(Me.rb_tuerlang)
        Me.l_Sensorprotokoll.Controls.Add(Me.rb_tuerkurz)
        Me.l_Sensorprotokoll.Controls.Add(Me.Steuerfunktion1)
        Me.l_Sensorprotokoll.Controls.Add(Me.Seriennummer1)
        Me.l_Sensorprotokoll.Controls.Add(Me.As_combobox1)
        Me.l_Sensorprotokoll.Controls.Add(Me.l_seriennummer)
        Me.l_Sensorprotokoll.Controls.Add(Me.l_as)
        Me.l_Sensorprotokoll.Controls.Add(Me.l_stfkt)
        Me.l_Sensorprotokoll.Location = New System.Drawing.Point(375, 33)
        Me.l_Sensorprotokoll.Name = "l_Sensorprotokoll"
        Me.l_Sensorprotokoll.Size = New System.Drawing.Size(248, 311)
        Me.l_Sensorprotokoll.TabIndex = 69
        Me.l_Sensorprotokoll.TabStop = False
        Me.l_Sensorprotokoll.Text = "Sensorprotokoll"
        '
        'Seriennummer1
        '
        Me.Seriennummer1.AllowDrop = True
        Me.Seriennummer1.Location = New System.Drawing.Point(121, 234)
        Me.Seriennummer1.MaxLength = 7
        Me.Seriennummer1.Name = "Seriennummer1"
        Me.Seriennummer1.Size = New System.Drawing.Size(74, 20)
        Me.Seriennummer1.TabIndex = 45
        Me.Seriennummer1.Visible = False
        '
        'l_seriennummer
        '
        Me.l_seriennummer.AutoSize = True
        Me.l_seriennummer.Location = New System.Drawing.Point(21, 237)
        Me.l_seriennummer.Name = "l_seriennummer"
        Me.l_seriennummer.Size = New System.Drawing.Size(74, 13)
        Me.l_seriennummer.TabIndex = 44
        Me.l_seriennummer.Text = "Seriennummer"
        Me.l_seriennummer.Visible = False
        '
        'l_as
        '
        Me.l_as.AutoSize = True
        Me.l_as.Location = New System.Drawing.Point(21, 271)
        Me.l_as.Name = "l_as"
        Me.l_as.Size = New System.Drawing.Size(62, 13)
        Me.l_as.TabIndex = 43
        Me.l_as.Text = "AS Adresse"
        Me.l_as.Visible = False
        '
        'As_combobox1
        '
        Me.As_combobox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox1.FormattingEnabled = True
        Me.As_combobox1.Location = New System.Drawing.Point(121, 268)
        Me.As_combobox1.Name = "As_combobox1"
        Me.As_combobox1.Size = New System.Drawing.Size(48, 21)
        Me.As_combobox1.TabIndex = 42
        Me.As_combobox1.Visible = False
        '
        'l_stfkt
        '
        Me.l_stfkt.AutoSize = True
        Me.l_stfkt.Location = New System.Drawing.Point(21, 207)
        Me.l_stfkt.Name = "l_stfkt"
        Me.l_stfkt.Size = New System.Drawing.Size(76, 13)
        Me.l_stfkt.TabIndex = 41
        Me.l_stfkt.Text = "Steuerfunktion"
        Me.l_stfkt.Visible = False
        '
        'Steuerfunktion1
        '
        Me.Steuerfunktion1.Location = New System.Drawing.Point(121, 204)
        Me.Steuerfunktion1.MaxLength = 3
        Me.Steuerfunktion1.Name = "Steuerfunktion1"
        Me.Steuerfunktion1.Size = New System.Drawing.Size(48, 20)
        Me.Steuerfunktion1.TabIndex = 40
        Me.Steuerfunktion1.Text = "0"
        Me.Steuerfunktion1.Visible = False
        '
        'rb_tuerkurz
        '
        Me.rb_tuerkurz.AutoSize = True
        Me.rb_tuerkurz.Location = New System.Drawing.Point(23, 143)
        Me.rb_tuerkurz.Name = "rb_tuerkurz"
        Me.rb_tuerkurz.Size = New System.Drawing.Size(94, 17)
        Me.rb_tuerkurz.TabIndex = 38
        Me.rb_tuerkurz.Text = "Türöffner, kurz"
        Me.rb_tuerkurz.UseVisualStyleBackColor = True
        '
        'rb_tuerlang
        '
        Me.rb_tuerlang.AutoSize = True
        Me.rb_tuerlang.Location = New System.Drawing.Point(23, 120)
        Me.rb_tuerlang.Name = "rb_tuerlang"
        Me.rb_tuerlang.Size = New System.Drawing.Size(94, 17)
        Me.rb_tuerlang.TabIndex = 37
        Me.rb_tuerlang.Text = "Türöffner, lang"
        Me.rb_tuerlang.UseVisualStyleBackColor = True
        '
        'rb_steuerprotokoll
        '
        Me.rb_steuerprotokoll.AutoSize = True
        Me.rb_steuerprotokoll.Location = New System.Drawing.Point(24, 97)
        Me.rb_steuerprotokoll.Name = "rb_steuerprotokoll"
        Me.rb_steuerprotokoll.Size = New System.Drawing.Size(96, 17)
        Me.rb_steuerprotokoll.TabIndex = 36
        Me.rb_steuerprotokoll.Text = "Steuerprotokoll"
        Me.rb_steuerprotokoll.UseVisualStyleBackColor = True
        '
        'rb_licht
        '
        Me.rb_licht.AutoSize = True
        Me.rb_licht.Location = New System.Drawing.Point(23, 74)
        Me.rb_licht.Name = "rb_licht"
        Me.rb_licht.Size = New System.Drawing.Size(48, 17)
        Me.rb_licht.TabIndex = 35
        Me.rb_licht.Text = "Licht"
        Me.rb_licht.UseVisualStyleBackColor = True
        '
        'rb_etagenruf
        '
        Me.rb_etagenruf.AutoSize = True
        Me.rb_etagenruf.Location = New System.Drawing.Point(24, 51)
        Me.rb_etagenruf.Name = "rb_etagenruf"
        Me.rb_etagenruf.Size = New System.Drawing.Size(71, 17)
        Me.rb_etagenruf.TabIndex = 34
        Me.rb_etagenruf.Text = "Etagenruf"
        Me.rb_etagenruf.UseVisualStyleBackColor = True
        '
        'rb_internruf
        '
        Me.rb_internruf.AutoSize = True
        Me.rb_internruf.Location = New System.Drawing.Point(23, 28)
        Me.rb_internruf.Name = "rb_internruf"
        Me.rb_internruf.Size = New System.Drawing.Size(64, 17)
        Me.rb_internruf.TabIndex = 33
        Me.rb_internruf.Text = "Internruf"
        Me.rb_internruf.UseVisualStyleBackColor = True
        '
        'gb_KontaktOptionen
        '
        Me.gb_KontaktOptionen.Controls.Add(Me.rb_normalyopen)
        Me.gb_KontaktOptionen.Controls.Add(Me.rb_normalyclosed)
        Me.gb_KontaktOptionen.Location = New System.Drawing.Point(33, 257)
        Me.gb_KontaktOptionen.Name = "gb_KontaktOptionen"
        Me.gb_KontaktOptionen.Size = New System.Drawing.Size(323, 87)
        Me.gb_KontaktOptionen.TabIndex = 70
        Me.gb_KontaktOptionen.TabStop = False
        Me.gb_KontaktOptionen.Text = "Kontakt Optionen"
        '
        'rb_normalyclosed
        '
        Me.rb_normalyclosed.AutoSize = True
        Me.rb_normalyclosed.Location = New System.Drawing.Point(15, 51)
        Me.rb_normalyclosed.Name = "rb_normalyclosed"
        Me.rb_normalyclosed.Size = New System.Drawing.Size(197, 17)
        Me.rb_normalyclosed.TabIndex = 1
        Me.rb_normalyclosed.Text = "Öffnen des Sensors sendet Protokoll"
        Me.rb_normalyclosed.UseVisualStyleBackColor = True
        '
        'rb_normalyopen
        '
        Me.rb_normalyopen.AutoSize = True
        Me.rb_normalyopen.Location = New System.Drawing.Point(15, 28)
        Me.rb_normalyopen.Name = "rb_normalyopen"
        Me.rb_normalyopen.Size = New System.Drawing.Size(212, 17)
        Me.rb_normalyopen.TabIndex = 0
        Me.rb_normalyopen.Text = "Schließen des Sensors sendet Protokoll"
        Me.rb_normalyopen.UseVisualStyleBackColor = True
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(658, 33)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(118, 56)
        Me.gb_version.TabIndex = 102
        Me.gb_version.TabStop = False
        Me.gb_version.Text = "Version"
        '
        'l_hardware
        '
        Me.l_hardware.AutoSize = True
        Me.l_hardware.Location = New System.Drawing.Point(6, 34)
        Me.l_hardware.Name = "l_hardware"
        Me.l_hardware.Size = New System.Drawing.Size(53, 13)
        Me.l_hardware.TabIndex = 1
        Me.l_hardware.Text = "Harware: "
        '
        'l_software
        '
        Me.l_software.AutoSize = True
        Me.l_software.Location = New System.Drawing.Point(6, 16)
        Me.l_software.Name = "l_software"
        Me.l_software.Size = New System.Drawing.Size(55, 13)
        Me.l_software.TabIndex = 0
        Me.l_software.Text = "Software: "
        '
        'dialog_fbs1105
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 592)
        Me.Controls.Add(Me.gb_version)
        Me.Controls.Add(Me.gb_KontaktOptionen)
        Me.Controls.Add(Me.l_Sensorprotokoll)
        Me.Controls.Add(Me.l_Bezeichnung)
        Me.Controls.Add(Me.tb_bezeichnung)
        Me.Controls.Add(Me.l_Bemerkung)
        Me.Controls.Add(Me.tb_bemerkung)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_fbs1105"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_fbs1105"
        Me.l_Sensorprotokoll.ResumeLayout(False)
        Me.l_Sensorprotokoll.PerformLayout()
        Me.gb_KontaktOptionen.ResumeLayout(False)
        Me.gb_KontaktOptionen.PerformLayout()
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents l_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents l_Bemerkung As System.Windows.Forms.Label
    Friend WithEvents tb_bemerkung As System.Windows.Forms.RichTextBox
    Friend WithEvents l_Sensorprotokoll As System.Windows.Forms.GroupBox
    Friend WithEvents rb_steuerprotokoll As System.Windows.Forms.RadioButton
    Friend WithEvents rb_licht As System.Windows.Forms.RadioButton
    Friend WithEvents rb_etagenruf As System.Windows.Forms.RadioButton
    Friend WithEvents rb_internruf As System.Windows.Forms.RadioButton
    Friend WithEvents l_stfkt As System.Windows.Forms.Label
    Friend WithEvents Steuerfunktion1 As CymeLin.steuerfunktion
    Friend WithEvents rb_tuerkurz As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tuerlang As System.Windows.Forms.RadioButton
    Friend WithEvents As_combobox1 As CymeLin.as_combobox
    Friend WithEvents l_as As System.Windows.Forms.Label
    Friend WithEvents Seriennummer1 As CymeLin.seriennummer
    Friend WithEvents l_seriennummer As System.Windows.Forms.Label
    Friend WithEvents gb_KontaktOptionen As System.Windows.Forms.GroupBox
    Friend WithEvents rb_normalyclosed As System.Windows.Forms.RadioButton
    Friend WithEvents rb_normalyopen As System.Windows.Forms.RadioButton
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents l_software As System.Windows.Forms.Label
End Class
