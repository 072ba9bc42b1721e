<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_tcu3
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tb_bemerkung = New System.Windows.Forms.TextBox()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.l_software = New System.Windows.Forms.Label()
        Me.l_module = New System.Windows.Forms.Label()
        Me.cbox_module = New System.Windows.Forms.ComboBox()
        Me.Testmodus = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.gb_version.SuspendLayout()
        Me.SuspendLayout()
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(379, 23)
        Me.tb_bemerkung.Multiline = True
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(142, 90)
        Me.tb_bemerkung.TabIndex = 2
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(146, 23)
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(135, 20)
        Me.tb_bezeichnung.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(306, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Bemerkung: "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(65, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Bezeichnung: "
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(548, 17)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(150, 56)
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
        '
        'l_software
        '
        Me.l_software.AutoSize = True
        Me.l_software.Location = New System.Drawing.Point(6, 16)
        Me.l_software.Name = "l_software"
        Me.l_software.Size = New System.Drawing.Size(49, 13)
        Me.l_software.TabIndex = 0
        '
        'l_module
        '
        Me.l_module.AutoSize = True
        Me.l_module.Location = New System.Drawing.Point(65, 66)
        Me.l_module.Name = "l_module"
        Me.l_module.Size = New System.Drawing.Size(200, 13)
        Me.l_module.TabIndex = 45
        Me.l_module.Text = "Anzahl Erweiterungsmodule (ASI21000)"
        '
        'cbox_module
        '
        Me.cbox_module.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_module.Location = New System.Drawing.Point(68, 86)
        Me.cbox_module.Name = "cbox_module"
        Me.cbox_module.Size = New System.Drawing.Size(60, 21)
        Me.cbox_module.TabIndex = 3
        '
        'Testmodus
        '
        Me.Testmodus.Location = New System.Drawing.Point(68, 136)
        Me.Testmodus.Name = "Testmodus"
        Me.Testmodus.Size = New System.Drawing.Size(333, 23)
        Me.Testmodus.TabIndex = 4
        Me.Testmodus.Text = "Tastenprüfmodus starten"
        Me.Testmodus.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(65, 166)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(433, 13)
        Me.Label9.TabIndex = 90
        Me.Label9.Text = "ermöglicht die Bestimmung: an welchen Klemmpunkten ist die Klingeltaste angeschlossen?"
        '
        'dialog_tcu3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 420)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Testmodus)
        Me.Controls.Add(Me.cbox_module)
        Me.Controls.Add(Me.l_module)
        Me.Controls.Add(Me.gb_version)
        Me.Controls.Add(Me.tb_bemerkung)
        Me.Controls.Add(Me.tb_bezeichnung)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "dialog_tcu3"
        Me.Text = "dialog_tcu3"
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb_bemerkung As System.Windows.Forms.TextBox
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents l_software As System.Windows.Forms.Label
    Friend WithEvents l_module As System.Windows.Forms.Label
    Friend WithEvents cbox_module As System.Windows.Forms.ComboBox
    Friend WithEvents Testmodus As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
