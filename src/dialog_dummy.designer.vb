<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_dummy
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
    Me.l_text = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.tb_bemerkung = New System.Windows.Forms.TextBox()
    Me.gb_version = New System.Windows.Forms.GroupBox()
    Me.l_hardware = New System.Windows.Forms.Label()
    Me.l_software = New System.Windows.Forms.Label()
    Me.gb_version.SuspendLayout()
    Me.SuspendLayout()
    '
    'l_text
    '
    Me.l_text.AutoSize = True
    Me.l_text.Location = New System.Drawing.Point(73, 248)
    Me.l_text.Name = "l_text"
    Me.l_text.Size = New System.Drawing.Size(0, 13)
    Me.l_text.TabIndex = 60
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(73, 43)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(72, 13)
    Me.Label1.TabIndex = 61
    Me.Label1.Text = "Bezeichnung:"
    '
    'tb_bezeichnung
    '
    Me.tb_bezeichnung.Location = New System.Drawing.Point(183, 40)
    Me.tb_bezeichnung.Name = "tb_bezeichnung"
    Me.tb_bezeichnung.Size = New System.Drawing.Size(100, 20)
    Me.tb_bezeichnung.TabIndex = 62
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(73, 94)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(64, 13)
    Me.Label3.TabIndex = 63
    Me.Label3.Text = "Bemerkung:"
    '
    'tb_bemerkung
    '
    Me.tb_bemerkung.Location = New System.Drawing.Point(183, 91)
    Me.tb_bemerkung.Multiline = True
    Me.tb_bemerkung.Name = "tb_bemerkung"
    Me.tb_bemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.tb_bemerkung.Size = New System.Drawing.Size(177, 92)
    Me.tb_bemerkung.TabIndex = 64
    '
    'gb_version
    '
    Me.gb_version.Controls.Add(Me.l_hardware)
    Me.gb_version.Controls.Add(Me.l_software)
    Me.gb_version.Location = New System.Drawing.Point(420, 40)
    Me.gb_version.Name = "gb_version"
    Me.gb_version.Size = New System.Drawing.Size(118, 56)
    Me.gb_version.TabIndex = 104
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
    'dialog_dummy
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(579, 315)
    Me.Controls.Add(Me.gb_version)
    Me.Controls.Add(Me.tb_bemerkung)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.tb_bezeichnung)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.l_text)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "dialog_dummy"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "dialog_dummy"
    Me.gb_version.ResumeLayout(False)
    Me.gb_version.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents l_text As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents tb_bemerkung As System.Windows.Forms.TextBox
  Friend WithEvents gb_version As System.Windows.Forms.GroupBox
  Friend WithEvents l_hardware As System.Windows.Forms.Label
  Friend WithEvents l_software As System.Windows.Forms.Label
End Class
