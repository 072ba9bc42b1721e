<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_tklw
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dialog_tklw))
        Me.comb_ringtone_profile = New System.Windows.Forms.ComboBox()
        Me.l_Klangprofil = New System.Windows.Forms.Label()
        Me.Ruftonauswahl = New System.Windows.Forms.GroupBox()
        Me.l_rufton = New System.Windows.Forms.Label()
        Me.lautspr8 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.cbox_subrufton4 = New CymeLin.rufton_cb()
        Me.lautspr7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.cbox_subrufton3 = New CymeLin.rufton_cb()
        Me.lautspr5 = New System.Windows.Forms.Panel()
        Me.cbox_subrufton1 = New CymeLin.rufton_cb()
        Me.lautspr6 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.cbox_subrufton2 = New CymeLin.rufton_cb()
        Me.Label_sub1 = New System.Windows.Forms.Label()
        Me.Label_sub2 = New System.Windows.Forms.Label()
        Me.Label_sub3 = New System.Windows.Forms.Label()
        Me.Label_sub4 = New System.Windows.Forms.Label()
        Me.lautspr4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cbox_ertruf = New CymeLin.rufton_cb()
        Me.lautspr3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cbox_intruf = New CymeLin.rufton_cb()
        Me.lautspr1 = New System.Windows.Forms.Panel()
        Me.cbox_asruf = New CymeLin.rufton_cb()
        Me.lautspr2 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cbox_as2ruf = New CymeLin.rufton_cb()
        Me.Label_asklein = New System.Windows.Forms.Label()
        Me.Label_asgroß = New System.Windows.Forms.Label()
        Me.Label_internruf = New System.Windows.Forms.Label()
        Me.Label_etagenruf = New System.Windows.Forms.Label()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.l_software = New System.Windows.Forms.Label()
        Me.cb_sync = New System.Windows.Forms.CheckBox()
        Me.cb_durchsage_n_ir = New System.Windows.Forms.CheckBox()
        Me.l_gespraech = New System.Windows.Forms.Label()
        Me.TrackBar_gespraech = New System.Windows.Forms.TrackBar()
        Me.TrackBar_rufton = New System.Windows.Forms.TrackBar()
        Me.l_ruftonlautstaerke = New System.Windows.Forms.Label()
        Me.l_GrenzRuftonAS = New System.Windows.Forms.Label()
        Me.L_ParalleleSN2 = New System.Windows.Forms.Label()
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox()
        Me.l_Bemerkung = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.l_Bezeichnung = New System.Windows.Forms.Label()
        Me.L_ParalleleSN1 = New System.Windows.Forms.Label()
        Me.cbox_grenzas = New CymeLin.as_combobox()
        Me.sn_parallel_2 = New CymeLin.seriennummer()
        Me.sn_parallel_1 = New CymeLin.seriennummer()
        Me.l_typ = New System.Windows.Forms.Label()
        Me.cbox_tklw_name = New System.Windows.Forms.ComboBox()
        Me.Ruftonauswahl.SuspendLayout()
        Me.lautspr8.SuspendLayout()
        Me.lautspr7.SuspendLayout()
        Me.lautspr6.SuspendLayout()
        Me.lautspr4.SuspendLayout()
        Me.lautspr3.SuspendLayout()
        Me.lautspr2.SuspendLayout()
        Me.gb_version.SuspendLayout()
        CType(Me.TrackBar_gespraech, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_rufton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'comb_ringtone_profile
        '
        Me.comb_ringtone_profile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comb_ringtone_profile.FormattingEnabled = True
        Me.comb_ringtone_profile.Items.AddRange(New Object() {"TKISA", "ISH3030", "TKISV"})
        Me.comb_ringtone_profile.Location = New System.Drawing.Point(434, 171)
        Me.comb_ringtone_profile.Name = "comb_ringtone_profile"
        Me.comb_ringtone_profile.Size = New System.Drawing.Size(155, 21)
        Me.comb_ringtone_profile.TabIndex = 203
        '
        'l_Klangprofil
        '
        Me.l_Klangprofil.AutoSize = True
        Me.l_Klangprofil.Location = New System.Drawing.Point(340, 174)
        Me.l_Klangprofil.Name = "l_Klangprofil"
        Me.l_Klangprofil.Size = New System.Drawing.Size(59, 13)
        Me.l_Klangprofil.TabIndex = 202
        Me.l_Klangprofil.Text = "Klangprofil:"
        '
        'Ruftonauswahl
        '
        Me.Ruftonauswahl.Controls.Add(Me.l_rufton)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr8)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_subrufton4)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr7)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_subrufton3)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr5)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_subrufton1)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr6)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_subrufton2)
        Me.Ruftonauswahl.Controls.Add(Me.Label_sub1)
        Me.Ruftonauswahl.Controls.Add(Me.Label_sub2)
        Me.Ruftonauswahl.Controls.Add(Me.Label_sub3)
        Me.Ruftonauswahl.Controls.Add(Me.Label_sub4)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr4)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_ertruf)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr3)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_intruf)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr1)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_asruf)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr2)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_as2ruf)
        Me.Ruftonauswahl.Controls.Add(Me.Label_asklein)
        Me.Ruftonauswahl.Controls.Add(Me.Label_asgroß)
        Me.Ruftonauswahl.Controls.Add(Me.Label_internruf)
        Me.Ruftonauswahl.Controls.Add(Me.Label_etagenruf)
        Me.Ruftonauswahl.Location = New System.Drawing.Point(331, 208)
        Me.Ruftonauswahl.Margin = New System.Windows.Forms.Padding(0)
        Me.Ruftonauswahl.Name = "Ruftonauswahl"
        Me.Ruftonauswahl.Padding = New System.Windows.Forms.Padding(0)
        Me.Ruftonauswahl.Size = New System.Drawing.Size(352, 308)
        Me.Ruftonauswahl.TabIndex = 201
        Me.Ruftonauswahl.TabStop = False
        Me.Ruftonauswahl.Text = "Ruftonauswahl"
        '
        'l_rufton
        '
        Me.l_rufton.AutoSize = True
        Me.l_rufton.Location = New System.Drawing.Point(147, 45)
        Me.l_rufton.Name = "l_rufton"
        Me.l_rufton.Size = New System.Drawing.Size(39, 13)
        Me.l_rufton.TabIndex = 85
        Me.l_rufton.Text = "Rufton"
        '
        'lautspr8
        '
        Me.lautspr8.BackgroundImage = CType(resources.GetObject("lautspr8.BackgroundImage"), System.Drawing.Image)
        Me.lautspr8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.lautspr8.Controls.Add(Me.Panel6)
        Me.lautspr8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lautspr8.Location = New System.Drawing.Point(282, 265)
        Me.lautspr8.Name = "lautspr8"
        Me.lautspr8.Size = New System.Drawing.Size(26, 21)
        Me.lautspr8.TabIndex = 66
        Me.lautspr8.Tag = ""
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = CType(resources.GetObject("Panel6.BackgroundImage"), System.Drawing.Image)
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel6.Location = New System.Drawing.Point(-18, -43)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(26, 21)
        Me.Panel6.TabIndex = 49
        '
        'cbox_subrufton4
        '
        Me.cbox_subrufton4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_subrufton4.FormattingEnabled = True
        Me.cbox_subrufton4.Location = New System.Drawing.Point(150, 265)
        Me.cbox_subrufton4.Name = "cbox_subrufton4"
        Me.cbox_subrufton4.Size = New System.Drawing.Size(126, 21)
        Me.cbox_subrufton4.TabIndex = 65
        '
        'lautspr7
        '
        Me.lautspr7.BackgroundImage = CType(resources.GetObject("lautspr7.BackgroundImage"), System.Drawing.Image)
        Me.lautspr7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.lautspr7.Controls.Add(Me.Panel8)
        Me.lautspr7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lautspr7.Location = New System.Drawing.Point(282, 238)
        Me.lautspr7.Name = "lautspr7"
        Me.lautspr7.Size = New System.Drawing.Size(26, 21)
        Me.lautspr7.TabIndex = 64
        '
        'Panel8
        '
        Me.Panel8.BackgroundImage = CType(resources.GetObject("Panel8.BackgroundImage"), System.Drawing.Image)
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel8.Location = New System.Drawing.Point(-18, -43)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(26, 21)
        Me.Panel8.TabIndex = 49
        '
        'cbox_subrufton3
        '
        Me.cbox_subrufton3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_subrufton3.FormattingEnabled = True
        Me.cbox_subrufton3.Location = New System.Drawing.Point(150, 238)
        Me.cbox_subrufton3.Name = "cbox_subrufton3"
        Me.cbox_subrufton3.Size = New System.Drawing.Size(126, 21)
        Me.cbox_subrufton3.TabIndex = 63
        '
        'lautspr5
        '
        Me.lautspr5.BackgroundImage = CType(resources.GetObject("lautspr5.BackgroundImage"), System.Drawing.Image)
        Me.lautspr5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.lautspr5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lautspr5.Location = New System.Drawing.Point(282, 184)
        Me.lautspr5.Name = "lautspr5"
        Me.lautspr5.Size = New System.Drawing.Size(26, 21)
        Me.lautspr5.TabIndex = 62
        '
        'cbox_subrufton1
        '
        Me.cbox_subrufton1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_subrufton1.FormattingEnabled = True
        Me.cbox_subrufton1.Location = New System.Drawing.Point(150, 184)
        Me.cbox_subrufton1.Name = "cbox_subrufton1"
        Me.cbox_subrufton1.Size = New System.Drawing.Size(126, 21)
        Me.cbox_subrufton1.TabIndex = 61
        '
        'lautspr6
        '
        Me.lautspr6.BackgroundImage = CType(resources.GetObject("lautspr6.BackgroundImage"), System.Drawing.Image)
        Me.lautspr6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.lautspr6.Controls.Add(Me.Panel11)
        Me.lautspr6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lautspr6.Location = New System.Drawing.Point(282, 211)
        Me.lautspr6.Name = "lautspr6"
        Me.lautspr6.Size = New System.Drawing.Size(26, 21)
        Me.lautspr6.TabIndex = 60
        '
        'Panel11
        '
        Me.Panel11.BackgroundImage = CType(resources.GetObject("Panel11.BackgroundImage"), System.Drawing.Image)
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel11.Location = New System.Drawing.Point(-18, -43)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(26, 21)
        Me.Panel11.TabIndex = 49
        '
        'cbox_subrufton2
        '
        Me.cbox_subrufton2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_subrufton2.FormattingEnabled = True
        Me.cbox_subrufton2.Location = New System.Drawing.Point(150, 211)
        Me.cbox_subrufton2.Name = "cbox_subrufton2"
        Me.cbox_subrufton2.Size = New System.Drawing.Size(126, 21)
        Me.cbox_subrufton2.TabIndex = 59
        '
        'Label_sub1
        '
        Me.Label_sub1.AutoSize = True
        Me.Label_sub1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_sub1.Location = New System.Drawing.Point(15, 188)
        Me.Label_sub1.Name = "Label_sub1"
        Me.Label_sub1.Size = New System.Drawing.Size(62, 13)
        Me.Label_sub1.TabIndex = 55
        Me.Label_sub1.Text = "Subrufton 1"
        '
        'Label_sub2
        '
        Me.Label_sub2.AutoSize = True
        Me.Label_sub2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_sub2.Location = New System.Drawing.Point(15, 214)
        Me.Label_sub2.Name = "Label_sub2"
        Me.Label_sub2.Size = New System.Drawing.Size(62, 13)
        Me.Label_sub2.TabIndex = 56
        Me.Label_sub2.Text = "Subrufton 2"
        '
        'Label_sub3
        '
        Me.Label_sub3.AutoSize = True
        Me.Label_sub3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_sub3.Location = New System.Drawing.Point(15, 241)
        Me.Label_sub3.Name = "Label_sub3"
        Me.Label_sub3.Size = New System.Drawing.Size(62, 13)
        Me.Label_sub3.TabIndex = 57
        Me.Label_sub3.Text = "Subrufton 3"
        '
        'Label_sub4
        '
        Me.Label_sub4.AutoSize = True
        Me.Label_sub4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_sub4.Location = New System.Drawing.Point(15, 268)
        Me.Label_sub4.Name = "Label_sub4"
        Me.Label_sub4.Size = New System.Drawing.Size(62, 13)
        Me.Label_sub4.TabIndex = 58
        Me.Label_sub4.Text = "Subrufton 4"
        '
        'lautspr4
        '
        Me.lautspr4.BackgroundImage = CType(resources.GetObject("lautspr4.BackgroundImage"), System.Drawing.Image)
        Me.lautspr4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.lautspr4.Controls.Add(Me.Panel5)
        Me.lautspr4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lautspr4.Location = New System.Drawing.Point(282, 157)
        Me.lautspr4.Name = "lautspr4"
        Me.lautspr4.Size = New System.Drawing.Size(26, 21)
        Me.lautspr4.TabIndex = 54
        '
        'Panel5
        '
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel5.Location = New System.Drawing.Point(-18, -43)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(26, 21)
        Me.Panel5.TabIndex = 49
        '
        'cbox_ertruf
        '
        Me.cbox_ertruf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_ertruf.FormattingEnabled = True
        Me.cbox_ertruf.Location = New System.Drawing.Point(150, 157)
        Me.cbox_ertruf.Name = "cbox_ertruf"
        Me.cbox_ertruf.Size = New System.Drawing.Size(126, 21)
        Me.cbox_ertruf.TabIndex = 53
        '
        'lautspr3
        '
        Me.lautspr3.BackgroundImage = CType(resources.GetObject("lautspr3.BackgroundImage"), System.Drawing.Image)
        Me.lautspr3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.lautspr3.Controls.Add(Me.Panel4)
        Me.lautspr3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lautspr3.Location = New System.Drawing.Point(282, 129)
        Me.lautspr3.Name = "lautspr3"
        Me.lautspr3.Size = New System.Drawing.Size(26, 21)
        Me.lautspr3.TabIndex = 52
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel4.Location = New System.Drawing.Point(-18, -43)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(26, 21)
        Me.Panel4.TabIndex = 49
        '
        'cbox_intruf
        '
        Me.cbox_intruf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_intruf.FormattingEnabled = True
        Me.cbox_intruf.Location = New System.Drawing.Point(150, 129)
        Me.cbox_intruf.Name = "cbox_intruf"
        Me.cbox_intruf.Size = New System.Drawing.Size(126, 21)
        Me.cbox_intruf.TabIndex = 51
        '
        'lautspr1
        '
        Me.lautspr1.BackgroundImage = CType(resources.GetObject("lautspr1.BackgroundImage"), System.Drawing.Image)
        Me.lautspr1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.lautspr1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lautspr1.Location = New System.Drawing.Point(282, 75)
        Me.lautspr1.Name = "lautspr1"
        Me.lautspr1.Size = New System.Drawing.Size(26, 21)
        Me.lautspr1.TabIndex = 50
        '
        'cbox_asruf
        '
        Me.cbox_asruf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_asruf.FormattingEnabled = True
        Me.cbox_asruf.Location = New System.Drawing.Point(150, 75)
        Me.cbox_asruf.Name = "cbox_asruf"
        Me.cbox_asruf.Size = New System.Drawing.Size(126, 21)
        Me.cbox_asruf.TabIndex = 49
        '
        'lautspr2
        '
        Me.lautspr2.BackgroundImage = CType(resources.GetObject("lautspr2.BackgroundImage"), System.Drawing.Image)
        Me.lautspr2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.lautspr2.Controls.Add(Me.Panel2)
        Me.lautspr2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lautspr2.Location = New System.Drawing.Point(282, 102)
        Me.lautspr2.Name = "lautspr2"
        Me.lautspr2.Size = New System.Drawing.Size(26, 21)
        Me.lautspr2.TabIndex = 48
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel2.Location = New System.Drawing.Point(-18, -43)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(26, 21)
        Me.Panel2.TabIndex = 49
        '
        'cbox_as2ruf
        '
        Me.cbox_as2ruf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_as2ruf.FormattingEnabled = True
        Me.cbox_as2ruf.Items.AddRange(New Object() {"wie AS=0"})
        Me.cbox_as2ruf.Location = New System.Drawing.Point(150, 102)
        Me.cbox_as2ruf.Name = "cbox_as2ruf"
        Me.cbox_as2ruf.Size = New System.Drawing.Size(126, 21)
        Me.cbox_as2ruf.TabIndex = 10
        '
        'Label_asklein
        '
        Me.Label_asklein.AutoSize = True
        Me.Label_asklein.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_asklein.Location = New System.Drawing.Point(15, 78)
        Me.Label_asklein.Name = "Label_asklein"
        Me.Label_asklein.Size = New System.Drawing.Size(84, 13)
        Me.Label_asklein.TabIndex = 2
        Me.Label_asklein.Text = "AS <= Grenz-AS"
        '
        'Label_asgroß
        '
        Me.Label_asgroß.AutoSize = True
        Me.Label_asgroß.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_asgroß.Location = New System.Drawing.Point(15, 105)
        Me.Label_asgroß.Name = "Label_asgroß"
        Me.Label_asgroß.Size = New System.Drawing.Size(78, 13)
        Me.Label_asgroß.TabIndex = 3
        Me.Label_asgroß.Text = "AS > Grenz-AS"
        '
        'Label_internruf
        '
        Me.Label_internruf.AutoSize = True
        Me.Label_internruf.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_internruf.Location = New System.Drawing.Point(15, 132)
        Me.Label_internruf.Name = "Label_internruf"
        Me.Label_internruf.Size = New System.Drawing.Size(46, 13)
        Me.Label_internruf.TabIndex = 4
        Me.Label_internruf.Text = "Internruf"
        '
        'Label_etagenruf
        '
        Me.Label_etagenruf.AutoSize = True
        Me.Label_etagenruf.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_etagenruf.Location = New System.Drawing.Point(15, 160)
        Me.Label_etagenruf.Name = "Label_etagenruf"
        Me.Label_etagenruf.Size = New System.Drawing.Size(53, 13)
        Me.Label_etagenruf.TabIndex = 5
        Me.Label_etagenruf.Text = "Etagenruf"
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(575, 28)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(118, 56)
        Me.gb_version.TabIndex = 200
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
        'cb_sync
        '
        Me.cb_sync.AutoSize = True
        Me.cb_sync.Location = New System.Drawing.Point(33, 357)
        Me.cb_sync.Name = "cb_sync"
        Me.cb_sync.Size = New System.Drawing.Size(149, 17)
        Me.cb_sync.TabIndex = 199
        Me.cb_sync.Text = "mit TKISV synchronisieren"
        Me.cb_sync.UseVisualStyleBackColor = True
        '
        'cb_durchsage_n_ir
        '
        Me.cb_durchsage_n_ir.AutoSize = True
        Me.cb_durchsage_n_ir.Location = New System.Drawing.Point(33, 334)
        Me.cb_durchsage_n_ir.Name = "cb_durchsage_n_ir"
        Me.cb_durchsage_n_ir.Size = New System.Drawing.Size(147, 17)
        Me.cb_durchsage_n_ir.TabIndex = 198
        Me.cb_durchsage_n_ir.Text = "Durchsage nach Internruf"
        Me.cb_durchsage_n_ir.UseVisualStyleBackColor = True
        '
        'l_gespraech
        '
        Me.l_gespraech.AutoSize = True
        Me.l_gespraech.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_gespraech.Location = New System.Drawing.Point(30, 275)
        Me.l_gespraech.Name = "l_gespraech"
        Me.l_gespraech.Size = New System.Drawing.Size(107, 13)
        Me.l_gespraech.TabIndex = 194
        Me.l_gespraech.Text = "Gesprächslautstärke:"
        '
        'TrackBar_gespraech
        '
        Me.TrackBar_gespraech.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TrackBar_gespraech.LargeChange = 1
        Me.TrackBar_gespraech.Location = New System.Drawing.Point(155, 267)
        Me.TrackBar_gespraech.Maximum = 7
        Me.TrackBar_gespraech.Name = "TrackBar_gespraech"
        Me.TrackBar_gespraech.Size = New System.Drawing.Size(141, 45)
        Me.TrackBar_gespraech.TabIndex = 195
        '
        'TrackBar_rufton
        '
        Me.TrackBar_rufton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TrackBar_rufton.LargeChange = 1
        Me.TrackBar_rufton.Location = New System.Drawing.Point(155, 231)
        Me.TrackBar_rufton.Maximum = 7
        Me.TrackBar_rufton.Name = "TrackBar_rufton"
        Me.TrackBar_rufton.Size = New System.Drawing.Size(141, 45)
        Me.TrackBar_rufton.TabIndex = 193
        '
        'l_ruftonlautstaerke
        '
        Me.l_ruftonlautstaerke.AutoSize = True
        Me.l_ruftonlautstaerke.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_ruftonlautstaerke.Location = New System.Drawing.Point(30, 239)
        Me.l_ruftonlautstaerke.Name = "l_ruftonlautstaerke"
        Me.l_ruftonlautstaerke.Size = New System.Drawing.Size(88, 13)
        Me.l_ruftonlautstaerke.TabIndex = 192
        Me.l_ruftonlautstaerke.Text = "Ruftonlautstärke:"
        '
        'l_GrenzRuftonAS
        '
        Me.l_GrenzRuftonAS.AutoSize = True
        Me.l_GrenzRuftonAS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_GrenzRuftonAS.Location = New System.Drawing.Point(30, 150)
        Me.l_GrenzRuftonAS.Name = "l_GrenzRuftonAS"
        Me.l_GrenzRuftonAS.Size = New System.Drawing.Size(87, 13)
        Me.l_GrenzRuftonAS.TabIndex = 196
        Me.l_GrenzRuftonAS.Text = "Grenz-Rufton-AS"
        '
        'L_ParalleleSN2
        '
        Me.L_ParalleleSN2.AutoSize = True
        Me.L_ParalleleSN2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_ParalleleSN2.Location = New System.Drawing.Point(30, 118)
        Me.L_ParalleleSN2.Name = "L_ParalleleSN2"
        Me.L_ParalleleSN2.Size = New System.Drawing.Size(132, 13)
        Me.L_ParalleleSN2.TabIndex = 191
        Me.L_ParalleleSN2.Text = "Parallele Seriennummer 2: "
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(335, 44)
        Me.tb_bemerkung.MaxLength = 1000
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(176, 96)
        Me.tb_bemerkung.TabIndex = 187
        Me.tb_bemerkung.Text = ""
        '
        'l_Bemerkung
        '
        Me.l_Bemerkung.AutoSize = True
        Me.l_Bemerkung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Bemerkung.Location = New System.Drawing.Point(332, 28)
        Me.l_Bemerkung.Name = "l_Bemerkung"
        Me.l_Bemerkung.Size = New System.Drawing.Size(67, 13)
        Me.l_Bemerkung.TabIndex = 190
        Me.l_Bemerkung.Text = "Bemerkung :"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(161, 44)
        Me.tb_bezeichnung.MaxLength = 50
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(121, 20)
        Me.tb_bezeichnung.TabIndex = 184
        '
        'l_Bezeichnung
        '
        Me.l_Bezeichnung.AutoSize = True
        Me.l_Bezeichnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Bezeichnung.Location = New System.Drawing.Point(30, 47)
        Me.l_Bezeichnung.Name = "l_Bezeichnung"
        Me.l_Bezeichnung.Size = New System.Drawing.Size(72, 13)
        Me.l_Bezeichnung.TabIndex = 189
        Me.l_Bezeichnung.Text = "Bezeichnung:"
        '
        'L_ParalleleSN1
        '
        Me.L_ParalleleSN1.AutoSize = True
        Me.L_ParalleleSN1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_ParalleleSN1.Location = New System.Drawing.Point(30, 82)
        Me.L_ParalleleSN1.Name = "L_ParalleleSN1"
        Me.L_ParalleleSN1.Size = New System.Drawing.Size(132, 13)
        Me.L_ParalleleSN1.TabIndex = 188
        Me.L_ParalleleSN1.Text = "Parallele Seriennummer 1: "
        '
        'cbox_grenzas
        '
        Me.cbox_grenzas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_grenzas.FormattingEnabled = True
        Me.cbox_grenzas.Items.AddRange(New Object() {"0", "1"})
        Me.cbox_grenzas.Location = New System.Drawing.Point(182, 147)
        Me.cbox_grenzas.Name = "cbox_grenzas"
        Me.cbox_grenzas.Size = New System.Drawing.Size(100, 21)
        Me.cbox_grenzas.TabIndex = 197
        '
        'sn_parallel_2
        '
        Me.sn_parallel_2.AllowDrop = True
        Me.sn_parallel_2.Location = New System.Drawing.Point(182, 115)
        Me.sn_parallel_2.MaxLength = 7
        Me.sn_parallel_2.Name = "sn_parallel_2"
        Me.sn_parallel_2.Size = New System.Drawing.Size(100, 20)
        Me.sn_parallel_2.TabIndex = 186
        '
        'sn_parallel_1
        '
        Me.sn_parallel_1.AllowDrop = True
        Me.sn_parallel_1.Location = New System.Drawing.Point(182, 79)
        Me.sn_parallel_1.MaxLength = 7
        Me.sn_parallel_1.Name = "sn_parallel_1"
        Me.sn_parallel_1.Size = New System.Drawing.Size(100, 20)
        Me.sn_parallel_1.TabIndex = 185
        '
        'l_typ
        '
        Me.l_typ.AutoSize = True
        Me.l_typ.Location = New System.Drawing.Point(36, 425)
        Me.l_typ.Name = "l_typ"
        Me.l_typ.Size = New System.Drawing.Size(28, 13)
        Me.l_typ.TabIndex = 205
        Me.l_typ.Text = "Typ:"
        '
        'cbox_tklw_name
        '
        Me.cbox_tklw_name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_tklw_name.FormattingEnabled = True
        Me.cbox_tklw_name.Items.AddRange(New Object() {"TKLWA15AL", "TKLWA15SW", "TKLWA15W", "TKLWA15WW", "TKLWAL2915", "TKLWAL2915AN", "TKLWCD15GR", "TKLWCD15LG", "TKLWCD15SW", "TKLWCD15W", "TKLWCD15WW", "TKLWES2915", "TKLWLS15LG", "TKLWLS15SW", "TKLWLS15W", "TKLWLS15WW"})
        Me.cbox_tklw_name.Location = New System.Drawing.Point(86, 422)
        Me.cbox_tklw_name.Name = "cbox_tklw_name"
        Me.cbox_tklw_name.Size = New System.Drawing.Size(196, 21)
        Me.cbox_tklw_name.Sorted = True
        Me.cbox_tklw_name.TabIndex = 204
        '
        'dialog_tklw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1244, 792)
        Me.Controls.Add(Me.l_typ)
        Me.Controls.Add(Me.cbox_tklw_name)
        Me.Controls.Add(Me.comb_ringtone_profile)
        Me.Controls.Add(Me.l_Klangprofil)
        Me.Controls.Add(Me.Ruftonauswahl)
        Me.Controls.Add(Me.gb_version)
        Me.Controls.Add(Me.cb_sync)
        Me.Controls.Add(Me.cb_durchsage_n_ir)
        Me.Controls.Add(Me.l_gespraech)
        Me.Controls.Add(Me.TrackBar_gespraech)
        Me.Controls.Add(Me.TrackBar_rufton)
        Me.Controls.Add(Me.l_ruftonlautstaerke)
        Me.Controls.Add(Me.l_GrenzRuftonAS)
        Me.Controls.Add(Me.cbox_grenzas)
        Me.Controls.Add(Me.sn_parallel_2)
        Me.Controls.Add(Me.L_ParalleleSN2)
        Me.Controls.Add(Me.tb_bemerkung)
        Me.Controls.Add(Me.l_Bemerkung)
        Me.Controls.Add(Me.tb_bezeichnung)
        Me.Controls.Add(Me.l_Bezeichnung)
        Me.Controls.Add(Me.sn_parallel_1)
        Me.Controls.Add(Me.L_ParalleleSN1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_tklw"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_tklw"
        Me.Ruftonauswahl.ResumeLayout(False)
        Me.Ruftonauswahl.PerformLayout()
        Me.lautspr8.ResumeLayout(False)
        Me.lautspr7.ResumeLayout(False)
        Me.lautspr6.ResumeLayout(False)
        Me.lautspr4.ResumeLayout(False)
        Me.lautspr3.ResumeLayout(False)
        Me.lautspr2.ResumeLayout(False)
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        CType(Me.TrackBar_gespraech, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_rufton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents comb_ringtone_profile As System.Windows.Forms.ComboBox
    Friend WithEvents l_Klangprofil As System.Windows.Forms.Label
    Friend WithEvents Ruftonauswahl As System.Windows.Forms.GroupBox
    Friend WithEvents l_rufton As System.Windows.Forms.Label
    Friend WithEvents lautspr8 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents cbox_subrufton4 As CymeLin.rufton_cb
    Friend WithEvents lautspr7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents cbox_subrufton3 As CymeLin.rufton_cb
    Friend WithEvents lautspr5 As System.Windows.Forms.Panel
    Friend WithEvents cbox_subrufton1 As CymeLin.rufton_cb
    Friend WithEvents lautspr6 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents cbox_subrufton2 As CymeLin.rufton_cb
    Friend WithEvents Label_sub1 As System.Windows.Forms.Label
    Friend WithEvents Label_sub2 As System.Windows.Forms.Label
    Friend WithEvents Label_sub3 As System.Windows.Forms.Label
    Friend WithEvents Label_sub4 As System.Windows.Forms.Label
    Friend WithEvents lautspr4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents cbox_ertruf As CymeLin.rufton_cb
    Friend WithEvents lautspr3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cbox_intruf As CymeLin.rufton_cb
    Friend WithEvents lautspr1 As System.Windows.Forms.Panel
    Friend WithEvents cbox_asruf As CymeLin.rufton_cb
    Friend WithEvents lautspr2 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cbox_as2ruf As CymeLin.rufton_cb
    Friend WithEvents Label_asklein As System.Windows.Forms.Label
    Friend WithEvents Label_asgroß As System.Windows.Forms.Label
    Friend WithEvents Label_internruf As System.Windows.Forms.Label
    Friend WithEvents Label_etagenruf As System.Windows.Forms.Label
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents l_software As System.Windows.Forms.Label
    Friend WithEvents cb_sync As System.Windows.Forms.CheckBox
    Friend WithEvents cb_durchsage_n_ir As System.Windows.Forms.CheckBox
    Friend WithEvents l_gespraech As System.Windows.Forms.Label
    Friend WithEvents TrackBar_gespraech As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar_rufton As System.Windows.Forms.TrackBar
    Friend WithEvents l_ruftonlautstaerke As System.Windows.Forms.Label
    Friend WithEvents l_GrenzRuftonAS As System.Windows.Forms.Label
    Friend WithEvents cbox_grenzas As CymeLin.as_combobox
    Friend WithEvents sn_parallel_2 As CymeLin.seriennummer
    Friend WithEvents L_ParalleleSN2 As System.Windows.Forms.Label
    Friend WithEvents tb_bemerkung As System.Windows.Forms.RichTextBox
    Friend WithEvents l_Bemerkung As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents l_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents sn_parallel_1 As CymeLin.seriennummer
    Friend WithEvents L_ParalleleSN1 As System.Windows.Forms.Label
    Friend WithEvents l_typ As System.Windows.Forms.Label
    Friend WithEvents cbox_tklw_name As System.Windows.Forms.ComboBox
End Class
