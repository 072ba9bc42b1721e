<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_nbv2600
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
        Me.cb_tdauer = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cb_ldauer = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.l_software = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tb_lichtschaltprotokoll = New System.Windows.Forms.TextBox()
        Me.l_protokoll = New System.Windows.Forms.Label()
        Me.gb_securityMode = New System.Windows.Forms.GroupBox()
        Me.cb_LightRelais = New System.Windows.Forms.CheckBox()
        Me.cb_securityMode = New System.Windows.Forms.CheckBox()
        Me.l_protokoll2 = New System.Windows.Forms.Label()
        Me.b_readout_protocols = New System.Windows.Forms.Button()
        Me.b_protokoll = New System.Windows.Forms.Button()
        Me.gb_version.SuspendLayout()
        Me.SuspendLayout()
        '
        'cb_tdauer
        '
        Me.cb_tdauer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_tdauer.FormattingEnabled = True
        Me.cb_tdauer.Location = New System.Drawing.Point(189, 105)
        Me.cb_tdauer.Name = "cb_tdauer"
        Me.cb_tdauer.Size = New System.Drawing.Size(154, 21)
        Me.cb_tdauer.TabIndex = 58
        Me.cb_tdauer.Tag = ""
        '
        'Label7
        '
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(37, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 22)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "Türöffner-Dauer:"
        '
        'cb_ldauer
        '
        Me.cb_ldauer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_ldauer.FormattingEnabled = True
        Me.cb_ldauer.Location = New System.Drawing.Point(189, 138)
        Me.cb_ldauer.Name = "cb_ldauer"
        Me.cb_ldauer.Size = New System.Drawing.Size(154, 21)
        Me.cb_ldauer.TabIndex = 60
        Me.cb_ldauer.Tag = ""
        '
        'Label1
        '
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(37, 142)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 22)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "Lichtschalt-Dauer:"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(122, 37)
        Me.tb_bezeichnung.MaxLength = 50
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(161, 20)
        Me.tb_bezeichnung.TabIndex = 145
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(509, 121)
        Me.tb_bemerkung.MaxLength = 1000
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(176, 96)
        Me.tb_bemerkung.TabIndex = 147
        Me.tb_bemerkung.Text = ""
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(500, 37)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(118, 56)
        Me.gb_version.TabIndex = 148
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
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(506, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 146
        Me.Label8.Text = "Bemerkung:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(37, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 144
        Me.Label6.Text = "Bezeichnung:"
        '
        'tb_lichtschaltprotokoll
        '
        Me.tb_lichtschaltprotokoll.Location = New System.Drawing.Point(189, 209)
        Me.tb_lichtschaltprotokoll.MaxLength = 8
        Me.tb_lichtschaltprotokoll.Name = "tb_lichtschaltprotokoll"
        Me.tb_lichtschaltprotokoll.Size = New System.Drawing.Size(100, 20)
        Me.tb_lichtschaltprotokoll.TabIndex = 149
        Me.tb_lichtschaltprotokoll.Tag = "0"
        '
        'l_protokoll
        '
        Me.l_protokoll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_protokoll.Location = New System.Drawing.Point(37, 212)
        Me.l_protokoll.Name = "l_protokoll"
        Me.l_protokoll.Size = New System.Drawing.Size(121, 17)
        Me.l_protokoll.TabIndex = 150
        Me.l_protokoll.Text = "Protokoll"
        '
        'gb_securityMode
        '
        Me.gb_securityMode.Location = New System.Drawing.Point(40, 336)
        Me.gb_securityMode.Name = "gb_securityMode"
        Me.gb_securityMode.Size = New System.Drawing.Size(477, 295)
        Me.gb_securityMode.TabIndex = 151
        Me.gb_securityMode.TabStop = False
        Me.gb_securityMode.Text = "Security Mode"
        '
        'cb_LightRelais
        '
        Me.cb_LightRelais.AutoSize = True
        Me.cb_LightRelais.Location = New System.Drawing.Point(40, 186)
        Me.cb_LightRelais.Name = "cb_LightRelais"
        Me.cb_LightRelais.Size = New System.Drawing.Size(173, 17)
        Me.cb_LightRelais.TabIndex = 152
        Me.cb_LightRelais.Text = "freies Protokoll Lichtschaltrelais"
        Me.cb_LightRelais.UseVisualStyleBackColor = True
        '
        'cb_securityMode
        '
        Me.cb_securityMode.AutoSize = True
        Me.cb_securityMode.Location = New System.Drawing.Point(40, 300)
        Me.cb_securityMode.Name = "cb_securityMode"
        Me.cb_securityMode.Size = New System.Drawing.Size(143, 17)
        Me.cb_securityMode.TabIndex = 153
        Me.cb_securityMode.Text = "Security Mode aktivieren"
        Me.cb_securityMode.UseVisualStyleBackColor = True
        '
        'l_protokoll2
        '
        Me.l_protokoll2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_protokoll2.Location = New System.Drawing.Point(37, 236)
        Me.l_protokoll2.Name = "l_protokoll2"
        Me.l_protokoll2.Size = New System.Drawing.Size(188, 22)
        Me.l_protokoll2.TabIndex = 154
        Me.l_protokoll2.Text = "Eingabe von X stellt eine Variable dar"
        '
        'b_readout_protocols
        '
        Me.b_readout_protocols.Location = New System.Drawing.Point(40, 261)
        Me.b_readout_protocols.Name = "b_readout_protocols"
        Me.b_readout_protocols.Size = New System.Drawing.Size(226, 23)
        Me.b_readout_protocols.TabIndex = 155
        Me.b_readout_protocols.Text = "Busprotokolle auslesen"
        Me.b_readout_protocols.UseVisualStyleBackColor = True
        '
        'b_protokoll
        '
        Me.b_protokoll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.b_protokoll.Location = New System.Drawing.Point(309, 205)
        Me.b_protokoll.Name = "b_protokoll"
        Me.b_protokoll.Size = New System.Drawing.Size(128, 26)
        Me.b_protokoll.TabIndex = 156
        Me.b_protokoll.Text = "Protokoll eingeben"
        Me.b_protokoll.UseVisualStyleBackColor = True
        Me.b_protokoll.Visible = False
        '
        'dialog_nbv2600
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(986, 819)
        Me.Controls.Add(Me.b_protokoll)
        Me.Controls.Add(Me.b_readout_protocols)
        Me.Controls.Add(Me.l_protokoll2)
        Me.Controls.Add(Me.l_protokoll)
        Me.Controls.Add(Me.tb_bezeichnung)
        Me.Controls.Add(Me.tb_bemerkung)
        Me.Controls.Add(Me.gb_version)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cb_ldauer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb_tdauer)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cb_LightRelais)
        Me.Controls.Add(Me.tb_lichtschaltprotokoll)
        Me.Controls.Add(Me.cb_securityMode)
        Me.Controls.Add(Me.gb_securityMode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_nbv2600"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_nbv2600"
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cb_tdauer As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cb_ldauer As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents tb_bemerkung As System.Windows.Forms.RichTextBox
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents l_software As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb_lichtschaltprotokoll As System.Windows.Forms.TextBox
    Friend WithEvents l_protokoll As System.Windows.Forms.Label
    Friend WithEvents gb_securityMode As System.Windows.Forms.GroupBox
    Friend WithEvents cb_LightRelais As System.Windows.Forms.CheckBox
    Friend WithEvents cb_securityMode As System.Windows.Forms.CheckBox
    Friend WithEvents l_protokoll2 As System.Windows.Forms.Label
    Friend WithEvents b_readout_protocols As System.Windows.Forms.Button
    Friend WithEvents b_protokoll As System.Windows.Forms.Button
End Class
