<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_ivh3222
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dialog_ivh3222))
        Me.lautspr3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lautspr4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lautspr1 = New System.Windows.Forms.Panel()
        Me.lautspr2 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Ruftonauswahl = New System.Windows.Forms.GroupBox()
        Me.cbox_asruf = New CymeLin.rufton_cb()
        Me.cbox_as2ruf = New CymeLin.rufton_cb()
        Me.cbox_intruf = New CymeLin.rufton_cb()
        Me.cbox_ertruf = New CymeLin.rufton_cb()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbox_sondertaste = New System.Windows.Forms.ComboBox()
        Me.l_funktionstaste = New System.Windows.Forms.Label()
        Me.GroupBox_videoeffekte = New System.Windows.Forms.GroupBox()
        Me.TrackBar_Farbton = New System.Windows.Forms.TrackBar()
        Me.TrackBar_Helligkeit = New System.Windows.Forms.TrackBar()
        Me.l_kontrast = New System.Windows.Forms.Label()
        Me.TrackBar_Kontrast = New System.Windows.Forms.TrackBar()
        Me.l_helligkeit = New System.Windows.Forms.Label()
        Me.l_farbton = New System.Windows.Forms.Label()
        Me.sn_parallel = New CymeLin.seriennummer()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.l_software = New System.Windows.Forms.Label()
        Me.cb_videoswitching = New System.Windows.Forms.CheckBox()
        Me.lautspr3.SuspendLayout()
        Me.lautspr4.SuspendLayout()
        Me.lautspr2.SuspendLayout()
        Me.Ruftonauswahl.SuspendLayout()
        Me.GroupBox_videoeffekte.SuspendLayout()
        CType(Me.TrackBar_Farbton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_Helligkeit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_Kontrast, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_version.SuspendLayout()
        Me.SuspendLayout()
        '
        'lautspr3
        '
        Me.lautspr3.BackgroundImage = CType(resources.GetObject("lautspr3.BackgroundImage"), System.Drawing.Image)
        Me.lautspr3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.lautspr3.Controls.Add(Me.Panel4)
        Me.lautspr3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lautspr3.Location = New System.Drawing.Point(387, 116)
        Me.lautspr3.Name = "lautspr3"
        Me.lautspr3.Size = New System.Drawing.Size(26, 21)
        Me.lautspr3.TabIndex = 52
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel4.Location = New System.Drawing.Point(6, -43)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(26, 21)
        Me.Panel4.TabIndex = 49
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(297, 521)
        Me.tb_bemerkung.MaxLength = 1000
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(176, 96)
        Me.tb_bemerkung.TabIndex = 62
        Me.tb_bemerkung.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(294, 505)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 61
        Me.Label8.Text = "Bemerkung:"
        '
        'lautspr4
        '
        Me.lautspr4.BackgroundImage = CType(resources.GetObject("lautspr4.BackgroundImage"), System.Drawing.Image)
        Me.lautspr4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.lautspr4.Controls.Add(Me.Panel5)
        Me.lautspr4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lautspr4.Location = New System.Drawing.Point(387, 155)
        Me.lautspr4.Name = "lautspr4"
        Me.lautspr4.Size = New System.Drawing.Size(26, 21)
        Me.lautspr4.TabIndex = 54
        '
        'Panel5
        '
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel5.Location = New System.Drawing.Point(6, -43)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(26, 21)
        Me.Panel5.TabIndex = 49
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.IVH3222
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel1.Location = New System.Drawing.Point(31, 146)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(253, 603)
        Me.Panel1.TabIndex = 55
        '
        'lautspr1
        '
        Me.lautspr1.BackgroundImage = CType(resources.GetObject("lautspr1.BackgroundImage"), System.Drawing.Image)
        Me.lautspr1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.lautspr1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lautspr1.Location = New System.Drawing.Point(387, 32)
        Me.lautspr1.Name = "lautspr1"
        Me.lautspr1.Size = New System.Drawing.Size(26, 21)
        Me.lautspr1.TabIndex = 50
        '
        'lautspr2
        '
        Me.lautspr2.BackgroundImage = CType(resources.GetObject("lautspr2.BackgroundImage"), System.Drawing.Image)
        Me.lautspr2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.lautspr2.Controls.Add(Me.Panel2)
        Me.lautspr2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lautspr2.Location = New System.Drawing.Point(387, 75)
        Me.lautspr2.Name = "lautspr2"
        Me.lautspr2.Size = New System.Drawing.Size(26, 21)
        Me.lautspr2.TabIndex = 48
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel2.Location = New System.Drawing.Point(6, -43)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(26, 21)
        Me.Panel2.TabIndex = 49
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(18, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "Bezeichnung:"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(153, 25)
        Me.tb_bezeichnung.MaxLength = 50
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(121, 20)
        Me.tb_bezeichnung.TabIndex = 60
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(18, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 13)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = "Parallele Seriennummer:"
        '
        'Ruftonauswahl
        '
        Me.Ruftonauswahl.Controls.Add(Me.cbox_asruf)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_as2ruf)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_intruf)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_ertruf)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr4)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr3)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr1)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr2)
        Me.Ruftonauswahl.Controls.Add(Me.Label2)
        Me.Ruftonauswahl.Controls.Add(Me.Label3)
        Me.Ruftonauswahl.Controls.Add(Me.Label4)
        Me.Ruftonauswahl.Controls.Add(Me.Label5)
        Me.Ruftonauswahl.Location = New System.Drawing.Point(290, 25)
        Me.Ruftonauswahl.Margin = New System.Windows.Forms.Padding(0)
        Me.Ruftonauswahl.Name = "Ruftonauswahl"
        Me.Ruftonauswahl.Padding = New System.Windows.Forms.Padding(0)
        Me.Ruftonauswahl.Size = New System.Drawing.Size(429, 203)
        Me.Ruftonauswahl.TabIndex = 57
        Me.Ruftonauswahl.TabStop = False
        Me.Ruftonauswahl.Text = "Ruftonauswahl"
        '
        'cbox_asruf
        '
        Me.cbox_asruf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_asruf.FormattingEnabled = True
        Me.cbox_asruf.Items.AddRange(New Object() {"Alphaton 1", "Alphaton 2", "Alphaton 3", "Alphaton 4", "Alphaton 5", "Alphaton 6", "Gong einfach", "Zweiklangton 1", "Zweiklangton 2", "Dreiklangton", "Alphaton dreifach", "Gong mehrfach 1", "Gong mehrfach 2", "Alphaton 1", "Alphaton 2", "Alphaton 3", "Alphaton 4", "Alphaton 5", "Alphaton 6", "Gong einfach", "Zweiklangton 1", "Zweiklangton 2", "Dreiklangton", "Alphaton dreifach", "Gong mehrfach 1", "Gong mehrfach 2"})
        Me.cbox_asruf.Location = New System.Drawing.Point(225, 32)
        Me.cbox_asruf.Name = "cbox_asruf"
        Me.cbox_asruf.Size = New System.Drawing.Size(155, 21)
        Me.cbox_asruf.TabIndex = 49
        '
        'cbox_as2ruf
        '
        Me.cbox_as2ruf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_as2ruf.FormattingEnabled = True
        Me.cbox_as2ruf.Items.AddRange(New Object() {"Alphaton 1", "Alphaton 2", "Alphaton 3", "Alphaton 4", "Alphaton 5", "Alphaton 6", "Gong einfach", "Zweiklangton 1", "Zweiklangton 2", "Dreiklangton", "Alphaton dreifach", "Gong mehrfach 1", "Gong mehrfach 2", "Alphaton 1", "Alphaton 2", "Alphaton 3", "Alphaton 4", "Alphaton 5", "Alphaton 6", "Gong einfach", "Zweiklangton 1", "Zweiklangton 2", "Dreiklangton", "Alphaton dreifach", "Gong mehrfach 1", "Gong mehrfach 2", "wie AS=0"})
        Me.cbox_as2ruf.Location = New System.Drawing.Point(225, 75)
        Me.cbox_as2ruf.Name = "cbox_as2ruf"
        Me.cbox_as2ruf.Size = New System.Drawing.Size(155, 21)
        Me.cbox_as2ruf.TabIndex = 10
        '
        'cbox_intruf
        '
        Me.cbox_intruf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_intruf.FormattingEnabled = True
        Me.cbox_intruf.Items.AddRange(New Object() {"Alphaton 1", "Alphaton 2", "Alphaton 3", "Alphaton 4", "Alphaton 5", "Alphaton 6", "Gong einfach", "Zweiklangton 1", "Zweiklangton 2", "Dreiklangton", "Alphaton dreifach", "Gong mehrfach 1", "Gong mehrfach 2", "Alphaton 1", "Alphaton 2", "Alphaton 3", "Alphaton 4", "Alphaton 5", "Alphaton 6", "Gong einfach", "Zweiklangton 1", "Zweiklangton 2", "Dreiklangton", "Alphaton dreifach", "Gong mehrfach 1", "Gong mehrfach 2"})
        Me.cbox_intruf.Location = New System.Drawing.Point(225, 116)
        Me.cbox_intruf.Name = "cbox_intruf"
        Me.cbox_intruf.Size = New System.Drawing.Size(155, 21)
        Me.cbox_intruf.TabIndex = 51
        '
        'cbox_ertruf
        '
        Me.cbox_ertruf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_ertruf.FormattingEnabled = True
        Me.cbox_ertruf.Items.AddRange(New Object() {"Alphaton 1", "Alphaton 2", "Alphaton 3", "Alphaton 4", "Alphaton 5", "Alphaton 6", "Gong einfach", "Zweiklangton 1", "Zweiklangton 2", "Dreiklangton", "Alphaton dreifach", "Gong mehrfach 1", "Gong mehrfach 2", "Alphaton 1", "Alphaton 2", "Alphaton 3", "Alphaton 4", "Alphaton 5", "Alphaton 6", "Gong einfach", "Zweiklangton 1", "Zweiklangton 2", "Dreiklangton", "Alphaton dreifach", "Gong mehrfach 1", "Gong mehrfach 2"})
        Me.cbox_ertruf.Location = New System.Drawing.Point(225, 155)
        Me.cbox_ertruf.Name = "cbox_ertruf"
        Me.cbox_ertruf.Size = New System.Drawing.Size(155, 21)
        Me.cbox_ertruf.TabIndex = 53
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(15, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Türruf"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(15, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "AS > 0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(15, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Internruf"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(15, 158)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Etagenruf"
        '
        'cbox_sondertaste
        '
        Me.cbox_sondertaste.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_sondertaste.FormattingEnabled = True
        Me.cbox_sondertaste.Location = New System.Drawing.Point(153, 97)
        Me.cbox_sondertaste.Name = "cbox_sondertaste"
        Me.cbox_sondertaste.Size = New System.Drawing.Size(121, 21)
        Me.cbox_sondertaste.TabIndex = 133
        '
        'l_funktionstaste
        '
        Me.l_funktionstaste.AutoSize = True
        Me.l_funktionstaste.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_funktionstaste.Location = New System.Drawing.Point(18, 100)
        Me.l_funktionstaste.Name = "l_funktionstaste"
        Me.l_funktionstaste.Size = New System.Drawing.Size(129, 13)
        Me.l_funktionstaste.TabIndex = 132
        Me.l_funktionstaste.Text = "Funktion der Sondertaste:"
        '
        'GroupBox_videoeffekte
        '
        Me.GroupBox_videoeffekte.Controls.Add(Me.TrackBar_Farbton)
        Me.GroupBox_videoeffekte.Controls.Add(Me.TrackBar_Helligkeit)
        Me.GroupBox_videoeffekte.Controls.Add(Me.l_kontrast)
        Me.GroupBox_videoeffekte.Controls.Add(Me.TrackBar_Kontrast)
        Me.GroupBox_videoeffekte.Controls.Add(Me.l_helligkeit)
        Me.GroupBox_videoeffekte.Controls.Add(Me.l_farbton)
        Me.GroupBox_videoeffekte.Location = New System.Drawing.Point(290, 285)
        Me.GroupBox_videoeffekte.Name = "GroupBox_videoeffekte"
        Me.GroupBox_videoeffekte.Size = New System.Drawing.Size(369, 201)
        Me.GroupBox_videoeffekte.TabIndex = 134
        Me.GroupBox_videoeffekte.TabStop = False
        Me.GroupBox_videoeffekte.Text = "Videoeffekte"
        '
        'TrackBar_Farbton
        '
        Me.TrackBar_Farbton.Location = New System.Drawing.Point(96, 39)
        Me.TrackBar_Farbton.Maximum = 255
        Me.TrackBar_Farbton.Name = "TrackBar_Farbton"
        Me.TrackBar_Farbton.Size = New System.Drawing.Size(226, 45)
        Me.TrackBar_Farbton.TabIndex = 0
        Me.TrackBar_Farbton.Value = 8
        '
        'TrackBar_Helligkeit
        '
        Me.TrackBar_Helligkeit.Location = New System.Drawing.Point(96, 90)
        Me.TrackBar_Helligkeit.Maximum = 255
        Me.TrackBar_Helligkeit.Name = "TrackBar_Helligkeit"
        Me.TrackBar_Helligkeit.Size = New System.Drawing.Size(226, 45)
        Me.TrackBar_Helligkeit.TabIndex = 1
        Me.TrackBar_Helligkeit.Value = 8
        '
        'l_kontrast
        '
        Me.l_kontrast.AutoSize = True
        Me.l_kontrast.Location = New System.Drawing.Point(22, 141)
        Me.l_kontrast.Name = "l_kontrast"
        Me.l_kontrast.Size = New System.Drawing.Size(49, 13)
        Me.l_kontrast.TabIndex = 5
        Me.l_kontrast.Text = "Kontrast:"
        '
        'TrackBar_Kontrast
        '
        Me.TrackBar_Kontrast.Location = New System.Drawing.Point(96, 141)
        Me.TrackBar_Kontrast.Maximum = 255
        Me.TrackBar_Kontrast.Name = "TrackBar_Kontrast"
        Me.TrackBar_Kontrast.Size = New System.Drawing.Size(226, 45)
        Me.TrackBar_Kontrast.TabIndex = 2
        Me.TrackBar_Kontrast.Value = 8
        '
        'l_helligkeit
        '
        Me.l_helligkeit.AutoSize = True
        Me.l_helligkeit.Location = New System.Drawing.Point(22, 90)
        Me.l_helligkeit.Name = "l_helligkeit"
        Me.l_helligkeit.Size = New System.Drawing.Size(53, 13)
        Me.l_helligkeit.TabIndex = 4
        Me.l_helligkeit.Text = "Helligkeit:"
        '
        'l_farbton
        '
        Me.l_farbton.AutoSize = True
        Me.l_farbton.Location = New System.Drawing.Point(22, 39)
        Me.l_farbton.Name = "l_farbton"
        Me.l_farbton.Size = New System.Drawing.Size(46, 13)
        Me.l_farbton.TabIndex = 3
        Me.l_farbton.Text = "Farbton:"
        '
        'sn_parallel
        '
        Me.sn_parallel.AllowDrop = True
        Me.sn_parallel.Location = New System.Drawing.Point(153, 65)
        Me.sn_parallel.MaxLength = 7
        Me.sn_parallel.Name = "sn_parallel"
        Me.sn_parallel.Size = New System.Drawing.Size(104, 20)
        Me.sn_parallel.TabIndex = 58
        Me.sn_parallel.Text = "0"
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(737, 28)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(118, 56)
        Me.gb_version.TabIndex = 135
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
        'cb_videoswitching
        '
        Me.cb_videoswitching.AutoSize = True
        Me.cb_videoswitching.Location = New System.Drawing.Point(328, 245)
        Me.cb_videoswitching.Name = "cb_videoswitching"
        Me.cb_videoswitching.Size = New System.Drawing.Size(170, 17)
        Me.cb_videoswitching.TabIndex = 136
        Me.cb_videoswitching.Text = "Bildaufschaltung bei Parallelruf"
        Me.cb_videoswitching.UseVisualStyleBackColor = True
        Me.cb_videoswitching.Visible = False
        '
        'dialog_ivh3222
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(966, 741)
        Me.Controls.Add(Me.cb_videoswitching)
        Me.Controls.Add(Me.gb_version)
        Me.Controls.Add(Me.sn_parallel)
        Me.Controls.Add(Me.cbox_sondertaste)
        Me.Controls.Add(Me.Ruftonauswahl)
        Me.Controls.Add(Me.GroupBox_videoeffekte)
        Me.Controls.Add(Me.l_funktionstaste)
        Me.Controls.Add(Me.tb_bemerkung)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb_bezeichnung)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_ivh3222"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_ivh3222"
        Me.lautspr3.ResumeLayout(False)
        Me.lautspr4.ResumeLayout(False)
        Me.lautspr2.ResumeLayout(False)
        Me.Ruftonauswahl.ResumeLayout(False)
        Me.Ruftonauswahl.PerformLayout()
        Me.GroupBox_videoeffekte.ResumeLayout(False)
        Me.GroupBox_videoeffekte.PerformLayout()
        CType(Me.TrackBar_Farbton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_Helligkeit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_Kontrast, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lautspr3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cbox_intruf As rufton_cb
    Friend WithEvents cbox_ertruf As rufton_cb
    Friend WithEvents tb_bemerkung As System.Windows.Forms.RichTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lautspr4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbox_asruf As rufton_cb
    Friend WithEvents cbox_as2ruf As rufton_cb
    Friend WithEvents lautspr1 As System.Windows.Forms.Panel
    Friend WithEvents lautspr2 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Ruftonauswahl As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents sn_parallel As CymeLin.seriennummer
    Friend WithEvents cbox_sondertaste As System.Windows.Forms.ComboBox
    Friend WithEvents l_funktionstaste As System.Windows.Forms.Label
    Friend WithEvents GroupBox_videoeffekte As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBar_Farbton As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar_Helligkeit As System.Windows.Forms.TrackBar
    Friend WithEvents l_kontrast As System.Windows.Forms.Label
    Friend WithEvents TrackBar_Kontrast As System.Windows.Forms.TrackBar
    Friend WithEvents l_helligkeit As System.Windows.Forms.Label
    Friend WithEvents l_farbton As System.Windows.Forms.Label
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents l_software As System.Windows.Forms.Label
    Friend WithEvents cb_videoswitching As System.Windows.Forms.CheckBox
End Class
