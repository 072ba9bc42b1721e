<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_fbi6119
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
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.l_software = New System.Windows.Forms.Label()
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.l_ipaddress = New System.Windows.Forms.Label()
        Me.l_subnet = New System.Windows.Forms.Label()
        Me.l_gateway = New System.Windows.Forms.Label()
        Me.l_dnsserver = New System.Windows.Forms.Label()
        Me.DhcpCheckBox = New System.Windows.Forms.CheckBox()
        Me.b_webinterface = New System.Windows.Forms.Button()
        Me.Ipfeld1 = New CymeLin.ipfeld()
        Me.Ipfeld2 = New CymeLin.ipfeld()
        Me.Ipfeld3 = New CymeLin.ipfeld()
        Me.Ipfeld4 = New CymeLin.ipfeld()
        Me.b_PasswordAdmin = New CymeLin.passwordButton()
        Me.b_PasswordUser = New CymeLin.passwordButton()
        Me.gb_version.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(436, 38)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(118, 56)
        Me.gb_version.TabIndex = 117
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
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(121, 78)
        Me.tb_bemerkung.MaxLength = 1000
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(173, 96)
        Me.tb_bemerkung.TabIndex = 116
        Me.tb_bemerkung.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(39, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 115
        Me.Label8.Text = "Bemerkung:"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(121, 35)
        Me.tb_bezeichnung.MaxLength = 50
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(161, 20)
        Me.tb_bezeichnung.TabIndex = 114
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(36, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "Bezeichnung:"
        '
        'l_ipaddress
        '
        Me.l_ipaddress.AutoSize = True
        Me.l_ipaddress.Location = New System.Drawing.Point(51, 298)
        Me.l_ipaddress.Name = "l_ipaddress"
        Me.l_ipaddress.Size = New System.Drawing.Size(61, 13)
        Me.l_ipaddress.TabIndex = 118
        Me.l_ipaddress.Text = "IP Adresse:"
        '
        'l_subnet
        '
        Me.l_subnet.AutoSize = True
        Me.l_subnet.Location = New System.Drawing.Point(51, 341)
        Me.l_subnet.Name = "l_subnet"
        Me.l_subnet.Size = New System.Drawing.Size(75, 13)
        Me.l_subnet.TabIndex = 120
        Me.l_subnet.Text = "Subnetmaske:"
        '
        'l_gateway
        '
        Me.l_gateway.AutoSize = True
        Me.l_gateway.Location = New System.Drawing.Point(51, 383)
        Me.l_gateway.Name = "l_gateway"
        Me.l_gateway.Size = New System.Drawing.Size(52, 13)
        Me.l_gateway.TabIndex = 121
        Me.l_gateway.Tag = ""
        Me.l_gateway.Text = "Gateway:"
        '
        'l_dnsserver
        '
        Me.l_dnsserver.AutoSize = True
        Me.l_dnsserver.Location = New System.Drawing.Point(51, 425)
        Me.l_dnsserver.Name = "l_dnsserver"
        Me.l_dnsserver.Size = New System.Drawing.Size(67, 13)
        Me.l_dnsserver.TabIndex = 122
        Me.l_dnsserver.Tag = ""
        Me.l_dnsserver.Text = "DNS Server:"
        '
        'DhcpCheckBox
        '
        Me.DhcpCheckBox.AutoSize = True
        Me.DhcpCheckBox.Location = New System.Drawing.Point(54, 258)
        Me.DhcpCheckBox.Name = "DhcpCheckBox"
        Me.DhcpCheckBox.Size = New System.Drawing.Size(105, 17)
        Me.DhcpCheckBox.TabIndex = 123
        Me.DhcpCheckBox.Text = "DHCP aktivieren"
        Me.DhcpCheckBox.UseVisualStyleBackColor = True
        '
        'b_webinterface
        '
        Me.b_webinterface.Location = New System.Drawing.Point(119, 576)
        Me.b_webinterface.Name = "b_webinterface"
        Me.b_webinterface.Size = New System.Drawing.Size(203, 23)
        Me.b_webinterface.TabIndex = 133
        Me.b_webinterface.Text = "Webinterface"
        Me.b_webinterface.UseVisualStyleBackColor = True
        '
        'Ipfeld1
        '
        Me.Ipfeld1.Location = New System.Drawing.Point(172, 295)
        Me.Ipfeld1.Name = "Ipfeld1"
        Me.Ipfeld1.Size = New System.Drawing.Size(150, 20)
        Me.Ipfeld1.TabIndex = 119
        '
        'Ipfeld2
        '
        Me.Ipfeld2.Location = New System.Drawing.Point(172, 338)
        Me.Ipfeld2.Name = "Ipfeld2"
        Me.Ipfeld2.Size = New System.Drawing.Size(150, 20)
        Me.Ipfeld2.TabIndex = 124
        '
        'Ipfeld3
        '
        Me.Ipfeld3.Location = New System.Drawing.Point(172, 380)
        Me.Ipfeld3.Name = "Ipfeld3"
        Me.Ipfeld3.Size = New System.Drawing.Size(150, 20)
        Me.Ipfeld3.TabIndex = 125
        '
        'Ipfeld4
        '
        Me.Ipfeld4.Location = New System.Drawing.Point(172, 422)
        Me.Ipfeld4.Name = "Ipfeld4"
        Me.Ipfeld4.Size = New System.Drawing.Size(150, 20)
        Me.Ipfeld4.TabIndex = 126
        '
        'b_PasswordAdmin
        '
        Me.b_PasswordAdmin.Location = New System.Drawing.Point(119, 511)
        Me.b_PasswordAdmin.myStartByte = CType(200, Byte)
        Me.b_PasswordAdmin.Name = "b_PasswordAdmin"
        Me.b_PasswordAdmin.Size = New System.Drawing.Size(203, 23)
        Me.b_PasswordAdmin.TabIndex = 132
        Me.b_PasswordAdmin.Text = "Passwort ""Admin"""
        Me.b_PasswordAdmin.UseVisualStyleBackColor = True
        '
        'b_PasswordUser
        '
        Me.b_PasswordUser.Location = New System.Drawing.Point(119, 471)
        Me.b_PasswordUser.myStartByte = CType(216, Byte)
        Me.b_PasswordUser.Name = "b_PasswordUser"
        Me.b_PasswordUser.Size = New System.Drawing.Size(203, 23)
        Me.b_PasswordUser.TabIndex = 131
        Me.b_PasswordUser.Text = "Passwort ""User"""
        Me.b_PasswordUser.UseVisualStyleBackColor = True
        '
        'dialog_fbi6119
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(932, 754)
        Me.Controls.Add(Me.gb_version)
        Me.Controls.Add(Me.DhcpCheckBox)
        Me.Controls.Add(Me.Ipfeld1)
        Me.Controls.Add(Me.Ipfeld2)
        Me.Controls.Add(Me.Ipfeld3)
        Me.Controls.Add(Me.Ipfeld4)
        Me.Controls.Add(Me.b_webinterface)
        Me.Controls.Add(Me.b_PasswordAdmin)
        Me.Controls.Add(Me.b_PasswordUser)
        Me.Controls.Add(Me.l_dnsserver)
        Me.Controls.Add(Me.l_gateway)
        Me.Controls.Add(Me.l_subnet)
        Me.Controls.Add(Me.l_ipaddress)
        Me.Controls.Add(Me.tb_bemerkung)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tb_bezeichnung)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_fbi6119"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_fbi6119"
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents l_software As System.Windows.Forms.Label
    Friend WithEvents tb_bemerkung As System.Windows.Forms.RichTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents l_ipaddress As System.Windows.Forms.Label
    Friend WithEvents Ipfeld1 As CymeLin.ipfeld
    Friend WithEvents l_subnet As System.Windows.Forms.Label
    Friend WithEvents l_gateway As System.Windows.Forms.Label
    Friend WithEvents l_dnsserver As System.Windows.Forms.Label
    Friend WithEvents DhcpCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Ipfeld2 As CymeLin.ipfeld
    Friend WithEvents Ipfeld3 As CymeLin.ipfeld
    Friend WithEvents Ipfeld4 As CymeLin.ipfeld
    Friend WithEvents b_webinterface As System.Windows.Forms.Button
    Friend WithEvents b_PasswordUser As CymeLin.passwordButton
    Friend WithEvents b_PasswordAdmin As CymeLin.passwordButton
End Class
