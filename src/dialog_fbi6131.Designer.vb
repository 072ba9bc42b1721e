<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_fbi6131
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
        Me.b_Password = New CymeLin.passwordButton()
        Me.cb_dhcp = New System.Windows.Forms.CheckBox()
        Me.l_dnsserver = New System.Windows.Forms.Label()
        Me.l_gateway = New System.Windows.Forms.Label()
        Me.l_subnet = New System.Windows.Forms.Label()
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.l_software = New System.Windows.Forms.Label()
        Me.l_ipaddress = New System.Windows.Forms.Label()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_HttpPort = New System.Windows.Forms.ComboBox()
        Me.Ipfeld4 = New CymeLin.ipfield_fbi6131()
        Me.Ipfeld3 = New CymeLin.ipfield_fbi6131()
        Me.Ipfeld2 = New CymeLin.ipfield_fbi6131()
        Me.Ipfeld1 = New CymeLin.ipfield_fbi6131()
        Me.b_webinterface = New System.Windows.Forms.Button()
        Me.gb_version.SuspendLayout()
        Me.SuspendLayout()
        '
        'b_Password
        '
        Me.b_Password.Location = New System.Drawing.Point(48, 486)
        Me.b_Password.myStartByte = CType(216, Short)
        Me.b_Password.Name = "b_Password"
        Me.b_Password.Size = New System.Drawing.Size(203, 23)
        Me.b_Password.TabIndex = 148
        Me.b_Password.Text = "Password"
        Me.b_Password.UseVisualStyleBackColor = True
        '
        'cb_dhcp
        '
        Me.cb_dhcp.AutoSize = True
        Me.cb_dhcp.Location = New System.Drawing.Point(48, 262)
        Me.cb_dhcp.Name = "cb_dhcp"
        Me.cb_dhcp.Size = New System.Drawing.Size(105, 17)
        Me.cb_dhcp.TabIndex = 143
        Me.cb_dhcp.Text = "DHCP aktivieren"
        Me.cb_dhcp.UseVisualStyleBackColor = True
        '
        'l_dnsserver
        '
        Me.l_dnsserver.AutoSize = True
        Me.l_dnsserver.Location = New System.Drawing.Point(45, 429)
        Me.l_dnsserver.Name = "l_dnsserver"
        Me.l_dnsserver.Size = New System.Drawing.Size(67, 13)
        Me.l_dnsserver.TabIndex = 142
        Me.l_dnsserver.Tag = ""
        Me.l_dnsserver.Text = "DNS Server:"
        '
        'l_gateway
        '
        Me.l_gateway.AutoSize = True
        Me.l_gateway.Location = New System.Drawing.Point(45, 387)
        Me.l_gateway.Name = "l_gateway"
        Me.l_gateway.Size = New System.Drawing.Size(52, 13)
        Me.l_gateway.TabIndex = 141
        Me.l_gateway.Tag = ""
        Me.l_gateway.Text = "Gateway:"
        '
        'l_subnet
        '
        Me.l_subnet.AutoSize = True
        Me.l_subnet.Location = New System.Drawing.Point(45, 345)
        Me.l_subnet.Name = "l_subnet"
        Me.l_subnet.Size = New System.Drawing.Size(75, 13)
        Me.l_subnet.TabIndex = 140
        Me.l_subnet.Text = "Subnetmaske:"
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(115, 82)
        Me.tb_bemerkung.MaxLength = 1000
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(173, 96)
        Me.tb_bemerkung.TabIndex = 136
        Me.tb_bemerkung.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(33, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 135
        Me.Label8.Text = "Bemerkung:"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(115, 39)
        Me.tb_bezeichnung.MaxLength = 50
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(161, 20)
        Me.tb_bezeichnung.TabIndex = 134
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(30, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 133
        Me.Label6.Text = "Bezeichnung:"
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
        'l_ipaddress
        '
        Me.l_ipaddress.AutoSize = True
        Me.l_ipaddress.Location = New System.Drawing.Point(45, 302)
        Me.l_ipaddress.Name = "l_ipaddress"
        Me.l_ipaddress.Size = New System.Drawing.Size(61, 13)
        Me.l_ipaddress.TabIndex = 138
        Me.l_ipaddress.Text = "IP Adresse:"
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(430, 42)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(118, 56)
        Me.gb_version.TabIndex = 137
        Me.gb_version.TabStop = False
        Me.gb_version.Text = "Version"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(45, 226)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 149
        Me.Label1.Text = "HTTP Port:"
        '
        'cb_HttpPort
        '
        Me.cb_HttpPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_HttpPort.FormattingEnabled = True
        Me.cb_HttpPort.Location = New System.Drawing.Point(166, 223)
        Me.cb_HttpPort.Name = "cb_HttpPort"
        Me.cb_HttpPort.Size = New System.Drawing.Size(95, 21)
        Me.cb_HttpPort.TabIndex = 150
        '
        'Ipfeld4
        '
        Me.Ipfeld4.Location = New System.Drawing.Point(166, 426)
        Me.Ipfeld4.Name = "Ipfeld4"
        Me.Ipfeld4.Size = New System.Drawing.Size(150, 20)
        Me.Ipfeld4.TabIndex = 146
        '
        'Ipfeld3
        '
        Me.Ipfeld3.Location = New System.Drawing.Point(166, 384)
        Me.Ipfeld3.Name = "Ipfeld3"
        Me.Ipfeld3.Size = New System.Drawing.Size(150, 20)
        Me.Ipfeld3.TabIndex = 145
        '
        'Ipfeld2
        '
        Me.Ipfeld2.Location = New System.Drawing.Point(166, 342)
        Me.Ipfeld2.Name = "Ipfeld2"
        Me.Ipfeld2.Size = New System.Drawing.Size(150, 20)
        Me.Ipfeld2.TabIndex = 144
        '
        'Ipfeld1
        '
        Me.Ipfeld1.Location = New System.Drawing.Point(166, 299)
        Me.Ipfeld1.Name = "Ipfeld1"
        Me.Ipfeld1.Size = New System.Drawing.Size(150, 20)
        Me.Ipfeld1.TabIndex = 139
        '
        'b_webinterface
        '
        Me.b_webinterface.Location = New System.Drawing.Point(48, 547)
        Me.b_webinterface.Name = "b_webinterface"
        Me.b_webinterface.Size = New System.Drawing.Size(203, 23)
        Me.b_webinterface.TabIndex = 151
        Me.b_webinterface.Text = "Webinterface"
        Me.b_webinterface.UseVisualStyleBackColor = True
        '
        'dialog_fbi6131
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(806, 595)
        Me.Controls.Add(Me.gb_version)
        Me.Controls.Add(Me.cb_HttpPort)
        Me.Controls.Add(Me.cb_dhcp)
        Me.Controls.Add(Me.Ipfeld1)
        Me.Controls.Add(Me.Ipfeld2)
        Me.Controls.Add(Me.Ipfeld3)
        Me.Controls.Add(Me.Ipfeld4)
        Me.Controls.Add(Me.b_webinterface)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.b_Password)
        Me.Controls.Add(Me.l_dnsserver)
        Me.Controls.Add(Me.l_gateway)
        Me.Controls.Add(Me.l_subnet)
        Me.Controls.Add(Me.tb_bemerkung)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tb_bezeichnung)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.l_ipaddress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_fbi6131"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_fbi6131"
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Ipfeld4 As CymeLin.ipfield_fbi6131
    Friend WithEvents Ipfeld3 As CymeLin.ipfield_fbi6131
    Friend WithEvents Ipfeld2 As CymeLin.ipfield_fbi6131
    Friend WithEvents cb_dhcp As System.Windows.Forms.CheckBox
    Friend WithEvents l_dnsserver As System.Windows.Forms.Label
    Friend WithEvents l_gateway As System.Windows.Forms.Label
    Friend WithEvents l_subnet As System.Windows.Forms.Label
    Friend WithEvents Ipfeld1 As CymeLin.ipfield_fbi6131
    Friend WithEvents tb_bemerkung As System.Windows.Forms.RichTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents l_software As System.Windows.Forms.Label
    Friend WithEvents l_ipaddress As System.Windows.Forms.Label
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb_HttpPort As System.Windows.Forms.ComboBox
    Friend WithEvents b_webinterface As System.Windows.Forms.Button
    Friend WithEvents b_Password As CymeLin.passwordButton
End Class
