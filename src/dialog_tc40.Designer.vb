<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_tc40
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.l_typ = New System.Windows.Forms.Label()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_software = New System.Windows.Forms.Label()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.Ruftonauswahl = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbox_asruf = New CymeLin.rufton_cb()
        Me.lautspr1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbox_as2ruf = New CymeLin.rufton_cb()
        Me.lautspr2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbox_intruf = New CymeLin.rufton_cb()
        Me.lautspr3 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbox_ertruf = New CymeLin.rufton_cb()
        Me.lautspr4 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox()
        Me.gb_version.SuspendLayout()
        Me.Ruftonauswahl.SuspendLayout()
        Me.lautspr1.SuspendLayout()
        Me.lautspr2.SuspendLayout()
        Me.lautspr3.SuspendLayout()
        Me.lautspr4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bezeichnung:"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(120, 21)
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(150, 20)
        Me.tb_bezeichnung.TabIndex = 1
        Me.tb_bezeichnung.MaxLength = 50
        '
        'l_typ
        '
        Me.l_typ.AutoSize = True
        Me.l_typ.Location = New System.Drawing.Point(27, 60)
        Me.l_typ.Name = "l_typ"
        Me.l_typ.TabIndex = 2
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Location = New System.Drawing.Point(27, 90)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(160, 56)
        Me.gb_version.TabIndex = 3
        Me.gb_version.Text = "Version"
        '
        'l_software
        '
        Me.l_software.AutoSize = True
        Me.l_software.Location = New System.Drawing.Point(6, 16)
        Me.l_software.Name = "l_software"
        Me.l_software.TabIndex = 4
        '
        'l_hardware
        '
        Me.l_hardware.AutoSize = True
        Me.l_hardware.Location = New System.Drawing.Point(6, 33)
        Me.l_hardware.Name = "l_hardware"
        Me.l_hardware.TabIndex = 5
        '
        'Ruftonauswahl
        '
        Me.Ruftonauswahl.Controls.Add(Me.Label2)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_asruf)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr1)
        Me.Ruftonauswahl.Controls.Add(Me.Label3)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_as2ruf)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr2)
        Me.Ruftonauswahl.Controls.Add(Me.Label4)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_intruf)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr3)
        Me.Ruftonauswahl.Controls.Add(Me.Label5)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_ertruf)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr4)
        Me.Ruftonauswahl.Location = New System.Drawing.Point(300, 21)
        Me.Ruftonauswahl.Name = "Ruftonauswahl"
        Me.Ruftonauswahl.Size = New System.Drawing.Size(280, 190)
        Me.Ruftonauswahl.TabIndex = 6
        Me.Ruftonauswahl.Text = "Ruftonauswahl"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "AS = 0"
        '
        'cbox_asruf
        '
        Me.cbox_asruf.Location = New System.Drawing.Point(100, 27)
        Me.cbox_asruf.Name = "cbox_asruf"
        Me.cbox_asruf.Size = New System.Drawing.Size(135, 21)
        Me.cbox_asruf.TabIndex = 8
        '
        'lautspr1
        '
        Me.lautspr1.Location = New System.Drawing.Point(242, 27)
        Me.lautspr1.Name = "lautspr1"
        Me.lautspr1.Size = New System.Drawing.Size(26, 21)
        Me.lautspr1.TabIndex = 9
        Me.lautspr1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lautspr1.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "AS > 0"
        '
        'cbox_as2ruf
        '
        Me.cbox_as2ruf.Location = New System.Drawing.Point(100, 67)
        Me.cbox_as2ruf.Name = "cbox_as2ruf"
        Me.cbox_as2ruf.Size = New System.Drawing.Size(135, 21)
        Me.cbox_as2ruf.TabIndex = 11
        '
        'lautspr2
        '
        Me.lautspr2.Location = New System.Drawing.Point(242, 67)
        Me.lautspr2.Name = "lautspr2"
        Me.lautspr2.Size = New System.Drawing.Size(26, 21)
        Me.lautspr2.TabIndex = 12
        Me.lautspr2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lautspr2.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Internruf"
        '
        'cbox_intruf
        '
        Me.cbox_intruf.Location = New System.Drawing.Point(100, 107)
        Me.cbox_intruf.Name = "cbox_intruf"
        Me.cbox_intruf.Size = New System.Drawing.Size(135, 21)
        Me.cbox_intruf.TabIndex = 14
        '
        'lautspr3
        '
        Me.lautspr3.Location = New System.Drawing.Point(242, 107)
        Me.lautspr3.Name = "lautspr3"
        Me.lautspr3.Size = New System.Drawing.Size(26, 21)
        Me.lautspr3.TabIndex = 15
        Me.lautspr3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lautspr3.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Etagenruf"
        '
        'cbox_ertruf
        '
        Me.cbox_ertruf.Location = New System.Drawing.Point(100, 147)
        Me.cbox_ertruf.Name = "cbox_ertruf"
        Me.cbox_ertruf.Size = New System.Drawing.Size(135, 21)
        Me.cbox_ertruf.TabIndex = 17
        '
        'lautspr4
        '
        Me.lautspr4.Location = New System.Drawing.Point(242, 147)
        Me.lautspr4.Name = "lautspr4"
        Me.lautspr4.Size = New System.Drawing.Size(26, 21)
        Me.lautspr4.TabIndex = 18
        Me.lautspr4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lautspr4.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(300, 225)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Bemerkung:"
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(300, 242)
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.Size = New System.Drawing.Size(280, 90)
        Me.tb_bemerkung.TabIndex = 20
        Me.tb_bemerkung.Text = ""
        Me.tb_bemerkung.MaxLength = 1000
        '
        'dialog_tc40
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(604, 360)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb_bezeichnung)
        Me.Controls.Add(Me.l_typ)
        Me.Controls.Add(Me.gb_version)
        Me.Controls.Add(Me.Ruftonauswahl)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tb_bemerkung)
        Me.Name = "dialog_tc40"
        Me.Text = "dialog_tc40"
        Me.lautspr4.ResumeLayout(False)
        Me.lautspr4.PerformLayout()
        Me.lautspr3.ResumeLayout(False)
        Me.lautspr3.PerformLayout()
        Me.lautspr2.ResumeLayout(False)
        Me.lautspr2.PerformLayout()
        Me.lautspr1.ResumeLayout(False)
        Me.lautspr1.PerformLayout()
        Me.Ruftonauswahl.ResumeLayout(False)
        Me.Ruftonauswahl.PerformLayout()
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents l_typ As System.Windows.Forms.Label
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_software As System.Windows.Forms.Label
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents Ruftonauswahl As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbox_asruf As CymeLin.rufton_cb
    Friend WithEvents lautspr1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbox_as2ruf As CymeLin.rufton_cb
    Friend WithEvents lautspr2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbox_intruf As CymeLin.rufton_cb
    Friend WithEvents lautspr3 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbox_ertruf As CymeLin.rufton_cb
    Friend WithEvents lautspr4 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb_bemerkung As System.Windows.Forms.RichTextBox
End Class
