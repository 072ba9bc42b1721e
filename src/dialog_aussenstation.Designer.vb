<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_aussenstation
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
        Me.b_progmod = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbox_tasten = New System.Windows.Forms.ComboBox()
        Me.l_as = New System.Windows.Forms.Label()
        Me.cbox_as = New System.Windows.Forms.ComboBox()
        Me.tb_bemerkung = New System.Windows.Forms.TextBox()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.l_pes = New System.Windows.Forms.Label()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.l_software = New System.Windows.Forms.Label()
        Me.gb_version.SuspendLayout()
        Me.SuspendLayout()
        '
        'b_progmod
        '
        Me.b_progmod.Location = New System.Drawing.Point(361, 201)
        Me.b_progmod.Name = "b_progmod"
        Me.b_progmod.Size = New System.Drawing.Size(142, 34)
        Me.b_progmod.TabIndex = 31
        Me.b_progmod.Text = "Programmiermodus an"
        Me.b_progmod.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(50, 201)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(160, 200)
        Me.Panel1.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(47, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Tastenanzahl wählen"
        '
        'cbox_tasten
        '
        Me.cbox_tasten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_tasten.FormattingEnabled = True
        Me.cbox_tasten.Location = New System.Drawing.Point(163, 97)
        Me.cbox_tasten.Name = "cbox_tasten"
        Me.cbox_tasten.Size = New System.Drawing.Size(100, 21)
        Me.cbox_tasten.TabIndex = 26
        '
        'l_as
        '
        Me.l_as.AutoSize = True
        Me.l_as.Location = New System.Drawing.Point(47, 130)
        Me.l_as.Name = "l_as"
        Me.l_as.Size = New System.Drawing.Size(60, 13)
        Me.l_as.TabIndex = 33
        Me.l_as.Text = "AS-Adresse"
        '
        'cbox_as
        '
        Me.cbox_as.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_as.FormattingEnabled = True
        Me.cbox_as.Location = New System.Drawing.Point(163, 127)
        Me.cbox_as.Name = "cbox_as"
        Me.cbox_as.Size = New System.Drawing.Size(100, 21)
        Me.cbox_as.TabIndex = 27
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(361, 51)
        Me.tb_bemerkung.Multiline = True
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.Size = New System.Drawing.Size(142, 90)
        Me.tb_bemerkung.TabIndex = 25
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(128, 51)
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(135, 20)
        Me.tb_bezeichnung.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(288, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Bemerkung: "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(47, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Bezeichnung: "
        '
        'l_pes
        '
        Me.l_pes.AutoSize = True
        Me.l_pes.Location = New System.Drawing.Point(47, 172)
        Me.l_pes.Name = "l_pes"
        Me.l_pes.Size = New System.Drawing.Size(584, 13)
        Me.l_pes.TabIndex = 32
        Me.l_pes.Text = "Zur Programmierung Klicken Sie auf die zu programmierende Taste!!. Zur Übernahme " & _
    "mit der rechten Maustaste anklicken."
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(530, 51)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(140, 56)
        Me.gb_version.TabIndex = 34
        Me.gb_version.TabStop = False
        Me.gb_version.Text = "Version"
        '
        'l_hardware
        '
        Me.l_hardware.AutoSize = True
        Me.l_hardware.Location = New System.Drawing.Point(6, 34)
        Me.l_hardware.Name = "l_hardware"
        Me.l_hardware.Size = New System.Drawing.Size(0, 13)
        Me.l_hardware.TabIndex = 1
        '
        'l_software
        '
        Me.l_software.AutoSize = True
        Me.l_software.Location = New System.Drawing.Point(6, 16)
        Me.l_software.Name = "l_software"
        Me.l_software.Size = New System.Drawing.Size(0, 13)
        Me.l_software.TabIndex = 0
        '
        'dialog_aussenstation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 441)
        Me.Controls.Add(Me.gb_version)
        Me.Controls.Add(Me.l_pes)
        Me.Controls.Add(Me.b_progmod)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cbox_as)
        Me.Controls.Add(Me.l_as)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbox_tasten)
        Me.Controls.Add(Me.tb_bemerkung)
        Me.Controls.Add(Me.tb_bezeichnung)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "dialog_aussenstation"
        Me.ShowInTaskbar = False
        Me.Text = "dialog_aussenstation"
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents b_progmod As System.Windows.Forms.Button
    ''' <summary>
    ''' Public, because klingeltaste adds itself to the Panel1 of whichever station window it is
    ''' given, through late binding.
    ''' </summary>
    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbox_tasten As System.Windows.Forms.ComboBox
    Friend WithEvents l_as As System.Windows.Forms.Label
    Friend WithEvents cbox_as As System.Windows.Forms.ComboBox
    Friend WithEvents tb_bemerkung As System.Windows.Forms.TextBox
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents l_pes As System.Windows.Forms.Label
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents l_software As System.Windows.Forms.Label
End Class
