<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_fil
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dialog_fil))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tp_Allgemein = New System.Windows.Forms.TabPage()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.l_software = New System.Windows.Forms.Label()
        Me.sn_parallel_1 = New CymeLin.seriennummer()
        Me.sn_parallel_2 = New CymeLin.seriennummer()
        Me.cbox_grenzas = New CymeLin.as_combobox()
        Me.TrackBar_rufton = New System.Windows.Forms.TrackBar()
        Me.TrackBar_gespraech = New System.Windows.Forms.TrackBar()
        Me.cb_prog_ir = New System.Windows.Forms.CheckBox()
        Me.cb_bedien_ir = New System.Windows.Forms.CheckBox()
        Me.cb_leuchtbalken = New System.Windows.Forms.CheckBox()
        Me.cb_gfa = New System.Windows.Forms.CheckBox()
        Me.cb_durchsage_n_ir = New System.Windows.Forms.CheckBox()
        Me.cb_tastensperre = New System.Windows.Forms.CheckBox()
        Me.cb_mastercode = New System.Windows.Forms.CheckBox()
        Me.tb_mastercode = New CymeLin.seriennummer()
        Me.gruppe_gfa = New System.Windows.Forms.GroupBox()
        Me.cb_gruppe1 = New CymeLin.as_combobox()
        Me.cb_gruppe2 = New CymeLin.as_combobox()
        Me.cb_gruppe3 = New CymeLin.as_combobox()
        Me.l_gruppe3 = New System.Windows.Forms.Label()
        Me.l_gruppe2 = New System.Windows.Forms.Label()
        Me.l_gruppe1 = New System.Windows.Forms.Label()
        Me.l_mastercode = New System.Windows.Forms.Label()
        Me.l_gespraech = New System.Windows.Forms.Label()
        Me.l_ruftonlautstaerke = New System.Windows.Forms.Label()
        Me.l_plus_gespraech = New System.Windows.Forms.Label()
        Me.l_minus_gespraech = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.l_GrenzRuftonAS = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.L_ParalleleSN2 = New System.Windows.Forms.Label()
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox()
        Me.l_Bemerkung = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.l_Bezeichnung = New System.Windows.Forms.Label()
        Me.L_ParalleleSN1 = New System.Windows.Forms.Label()
        Me.tp_Ruftoene = New System.Windows.Forms.TabPage()
        Me.comb_ringtone_profile = New System.Windows.Forms.ComboBox()
        Me.Ruftonauswahl = New System.Windows.Forms.GroupBox()
        Me.cbox_asruf = New CymeLin.rufton_cb()
        Me.cb_blinkmode_1 = New System.Windows.Forms.ComboBox()
        Me.cb_blinkdauer_as = New System.Windows.Forms.ComboBox()
        Me.cbox_as2ruf = New CymeLin.rufton_cb()
        Me.cb_blinkmode_2 = New System.Windows.Forms.ComboBox()
        Me.cb_blinkdauer_as2 = New System.Windows.Forms.ComboBox()
        Me.cbox_intruf = New CymeLin.rufton_cb()
        Me.cb_blinkmode_3 = New System.Windows.Forms.ComboBox()
        Me.cb_blinkdauer_internruf = New System.Windows.Forms.ComboBox()
        Me.cbox_ertruf = New CymeLin.rufton_cb()
        Me.cb_blinkmode_4 = New System.Windows.Forms.ComboBox()
        Me.cb_blinkdauer_etagenruf = New System.Windows.Forms.ComboBox()
        Me.cbox_subrufton1 = New CymeLin.rufton_cb()
        Me.cb_blinkmode_5 = New System.Windows.Forms.ComboBox()
        Me.cb_blinkdauer_sub1 = New System.Windows.Forms.ComboBox()
        Me.cbox_subrufton2 = New CymeLin.rufton_cb()
        Me.cb_blinkmode_6 = New System.Windows.Forms.ComboBox()
        Me.cb_blinkdauer_sub2 = New System.Windows.Forms.ComboBox()
        Me.cbox_subrufton3 = New CymeLin.rufton_cb()
        Me.cb_blinkmode_7 = New System.Windows.Forms.ComboBox()
        Me.cb_blinkdauer_sub3 = New System.Windows.Forms.ComboBox()
        Me.cbox_subrufton4 = New CymeLin.rufton_cb()
        Me.cb_blinkmode_8 = New System.Windows.Forms.ComboBox()
        Me.cb_blinkdauer_sub4 = New System.Windows.Forms.ComboBox()
        Me.cb_blinkmode_9 = New System.Windows.Forms.ComboBox()
        Me.cb_blinkdauer_gfa = New System.Windows.Forms.ComboBox()
        Me.l_GFA = New System.Windows.Forms.Label()
        Me.l_rufton = New System.Windows.Forms.Label()
        Me.l_Dauer = New System.Windows.Forms.Label()
        Me.l_Blinkfrequenz = New System.Windows.Forms.Label()
        Me.lautspr8 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lautspr7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lautspr5 = New System.Windows.Forms.Panel()
        Me.lautspr6 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label_sub1 = New System.Windows.Forms.Label()
        Me.Label_sub2 = New System.Windows.Forms.Label()
        Me.Label_sub3 = New System.Windows.Forms.Label()
        Me.Label_sub4 = New System.Windows.Forms.Label()
        Me.lautspr4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lautspr3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lautspr1 = New System.Windows.Forms.Panel()
        Me.lautspr2 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label_asklein = New System.Windows.Forms.Label()
        Me.Label_asgroß = New System.Windows.Forms.Label()
        Me.Label_internruf = New System.Windows.Forms.Label()
        Me.Label_etagenruf = New System.Windows.Forms.Label()
        Me.l_Klangprofil = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.tp_Allgemein.SuspendLayout()
        Me.gb_version.SuspendLayout()
        CType(Me.TrackBar_rufton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_gespraech, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gruppe_gfa.SuspendLayout()
        Me.tp_Ruftoene.SuspendLayout()
        Me.Ruftonauswahl.SuspendLayout()
        Me.lautspr8.SuspendLayout()
        Me.lautspr7.SuspendLayout()
        Me.lautspr6.SuspendLayout()
        Me.lautspr4.SuspendLayout()
        Me.lautspr3.SuspendLayout()
        Me.lautspr2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tp_Allgemein)
        Me.TabControl1.Controls.Add(Me.tp_Ruftoene)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(927, 780)
        Me.TabControl1.TabIndex = 0
        '
        'tp_Allgemein
        '
        Me.tp_Allgemein.BackColor = System.Drawing.SystemColors.Control
        Me.tp_Allgemein.Controls.Add(Me.gb_version)
        Me.tp_Allgemein.Controls.Add(Me.sn_parallel_1)
        Me.tp_Allgemein.Controls.Add(Me.sn_parallel_2)
        Me.tp_Allgemein.Controls.Add(Me.cbox_grenzas)
        Me.tp_Allgemein.Controls.Add(Me.TrackBar_rufton)
        Me.tp_Allgemein.Controls.Add(Me.TrackBar_gespraech)
        Me.tp_Allgemein.Controls.Add(Me.cb_prog_ir)
        Me.tp_Allgemein.Controls.Add(Me.cb_bedien_ir)
        Me.tp_Allgemein.Controls.Add(Me.cb_leuchtbalken)
        Me.tp_Allgemein.Controls.Add(Me.cb_gfa)
        Me.tp_Allgemein.Controls.Add(Me.cb_durchsage_n_ir)
        Me.tp_Allgemein.Controls.Add(Me.cb_tastensperre)
        Me.tp_Allgemein.Controls.Add(Me.cb_mastercode)
        Me.tp_Allgemein.Controls.Add(Me.tb_mastercode)
        Me.tp_Allgemein.Controls.Add(Me.gruppe_gfa)
        Me.tp_Allgemein.Controls.Add(Me.l_mastercode)
        Me.tp_Allgemein.Controls.Add(Me.l_gespraech)
        Me.tp_Allgemein.Controls.Add(Me.l_ruftonlautstaerke)
        Me.tp_Allgemein.Controls.Add(Me.l_plus_gespraech)
        Me.tp_Allgemein.Controls.Add(Me.l_minus_gespraech)
        Me.tp_Allgemein.Controls.Add(Me.Label14)
        Me.tp_Allgemein.Controls.Add(Me.l_GrenzRuftonAS)
        Me.tp_Allgemein.Controls.Add(Me.Label15)
        Me.tp_Allgemein.Controls.Add(Me.L_ParalleleSN2)
        Me.tp_Allgemein.Controls.Add(Me.tb_bemerkung)
        Me.tp_Allgemein.Controls.Add(Me.l_Bemerkung)
        Me.tp_Allgemein.Controls.Add(Me.tb_bezeichnung)
        Me.tp_Allgemein.Controls.Add(Me.l_Bezeichnung)
        Me.tp_Allgemein.Controls.Add(Me.L_ParalleleSN1)
        Me.tp_Allgemein.Location = New System.Drawing.Point(4, 22)
        Me.tp_Allgemein.Name = "tp_Allgemein"
        Me.tp_Allgemein.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Allgemein.Size = New System.Drawing.Size(919, 754)
        Me.tp_Allgemein.TabIndex = 0
        Me.tp_Allgemein.Text = "Allgemein"
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(581, 63)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(118, 56)
        Me.gb_version.TabIndex = 180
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
        'sn_parallel_1
        '
        Me.sn_parallel_1.AllowDrop = True
        Me.sn_parallel_1.Location = New System.Drawing.Point(188, 114)
        Me.sn_parallel_1.MaxLength = 7
        Me.sn_parallel_1.Name = "sn_parallel_1"
        Me.sn_parallel_1.Size = New System.Drawing.Size(100, 20)
        Me.sn_parallel_1.TabIndex = 152
        Me.sn_parallel_1.Text = "0"
        '
        'sn_parallel_2
        '
        Me.sn_parallel_2.AllowDrop = True
        Me.sn_parallel_2.Location = New System.Drawing.Point(188, 150)
        Me.sn_parallel_2.MaxLength = 7
        Me.sn_parallel_2.Name = "sn_parallel_2"
        Me.sn_parallel_2.Size = New System.Drawing.Size(100, 20)
        Me.sn_parallel_2.TabIndex = 153
        Me.sn_parallel_2.Text = "0"
        '
        'cbox_grenzas
        '
        Me.cbox_grenzas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_grenzas.FormattingEnabled = True
        Me.cbox_grenzas.Items.AddRange(New Object() {"0", "1"})
        Me.cbox_grenzas.Location = New System.Drawing.Point(188, 182)
        Me.cbox_grenzas.Name = "cbox_grenzas"
        Me.cbox_grenzas.Size = New System.Drawing.Size(100, 21)
        Me.cbox_grenzas.TabIndex = 169
        '
        'TrackBar_rufton
        '
        Me.TrackBar_rufton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TrackBar_rufton.LargeChange = 1
        Me.TrackBar_rufton.Location = New System.Drawing.Point(161, 248)
        Me.TrackBar_rufton.Maximum = 7
        Me.TrackBar_rufton.Name = "TrackBar_rufton"
        Me.TrackBar_rufton.Size = New System.Drawing.Size(141, 45)
        Me.TrackBar_rufton.TabIndex = 161
        '
        'TrackBar_gespraech
        '
        Me.TrackBar_gespraech.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TrackBar_gespraech.LargeChange = 1
        Me.TrackBar_gespraech.Location = New System.Drawing.Point(161, 302)
        Me.TrackBar_gespraech.Maximum = 7
        Me.TrackBar_gespraech.Name = "TrackBar_gespraech"
        Me.TrackBar_gespraech.Size = New System.Drawing.Size(141, 45)
        Me.TrackBar_gespraech.TabIndex = 163
        '
        'cb_prog_ir
        '
        Me.cb_prog_ir.AutoSize = True
        Me.cb_prog_ir.Location = New System.Drawing.Point(425, 321)
        Me.cb_prog_ir.Name = "cb_prog_ir"
        Me.cb_prog_ir.Size = New System.Drawing.Size(206, 17)
        Me.cb_prog_ir.TabIndex = 173
        Me.cb_prog_ir.Text = "Programmierung mit IR-Fernbedienung"
        Me.cb_prog_ir.UseVisualStyleBackColor = True
        '
        'cb_bedien_ir
        '
        Me.cb_bedien_ir.AutoSize = True
        Me.cb_bedien_ir.Location = New System.Drawing.Point(425, 344)
        Me.cb_bedien_ir.Name = "cb_bedien_ir"
        Me.cb_bedien_ir.Size = New System.Drawing.Size(181, 17)
        Me.cb_bedien_ir.TabIndex = 174
        Me.cb_bedien_ir.Text = "Bedienung mit IR-Fernbedienung"
        Me.cb_bedien_ir.UseVisualStyleBackColor = True
        '
        'cb_leuchtbalken
        '
        Me.cb_leuchtbalken.AutoSize = True
        Me.cb_leuchtbalken.Location = New System.Drawing.Point(425, 367)
        Me.cb_leuchtbalken.Name = "cb_leuchtbalken"
        Me.cb_leuchtbalken.Size = New System.Drawing.Size(140, 17)
        Me.cb_leuchtbalken.TabIndex = 179
        Me.cb_leuchtbalken.Text = "Leuchtbalken aktivieren"
        Me.cb_leuchtbalken.UseVisualStyleBackColor = True
        '
        'cb_gfa
        '
        Me.cb_gfa.AutoSize = True
        Me.cb_gfa.Location = New System.Drawing.Point(425, 390)
        Me.cb_gfa.Name = "cb_gfa"
        Me.cb_gfa.Size = New System.Drawing.Size(103, 17)
        Me.cb_gfa.TabIndex = 175
        Me.cb_gfa.Text = "GFA Funktionen"
        Me.cb_gfa.UseVisualStyleBackColor = True
        '
        'cb_durchsage_n_ir
        '
        Me.cb_durchsage_n_ir.AutoSize = True
        Me.cb_durchsage_n_ir.Location = New System.Drawing.Point(425, 410)
        Me.cb_durchsage_n_ir.Name = "cb_durchsage_n_ir"
        Me.cb_durchsage_n_ir.Size = New System.Drawing.Size(147, 17)
        Me.cb_durchsage_n_ir.TabIndex = 176
        Me.cb_durchsage_n_ir.Text = "Durchsage nach Internruf"
        Me.cb_durchsage_n_ir.UseVisualStyleBackColor = True
        '
        'cb_tastensperre
        '
        Me.cb_tastensperre.AutoSize = True
        Me.cb_tastensperre.Location = New System.Drawing.Point(425, 433)
        Me.cb_tastensperre.Name = "cb_tastensperre"
        Me.cb_tastensperre.Size = New System.Drawing.Size(88, 17)
        Me.cb_tastensperre.TabIndex = 177
        Me.cb_tastensperre.Text = "Tastensperre"
        Me.cb_tastensperre.UseVisualStyleBackColor = True
        '
        'cb_mastercode
        '
        Me.cb_mastercode.AutoSize = True
        Me.cb_mastercode.Location = New System.Drawing.Point(425, 456)
        Me.cb_mastercode.Name = "cb_mastercode"
        Me.cb_mastercode.Size = New System.Drawing.Size(209, 17)
        Me.cb_mastercode.TabIndex = 178
        Me.cb_mastercode.Text = "Kein Mastercode für IR-Fernbedienung"
        Me.cb_mastercode.UseVisualStyleBackColor = True
        '
        'tb_mastercode
        '
        Me.tb_mastercode.AllowDrop = True
        Me.tb_mastercode.Location = New System.Drawing.Point(537, 489)
        Me.tb_mastercode.MaxLength = 7
        Me.tb_mastercode.Name = "tb_mastercode"
        Me.tb_mastercode.Size = New System.Drawing.Size(100, 20)
        Me.tb_mastercode.TabIndex = 172
        Me.tb_mastercode.Text = "0"
        '
        'gruppe_gfa
        '
        Me.gruppe_gfa.Controls.Add(Me.cb_gruppe1)
        Me.gruppe_gfa.Controls.Add(Me.cb_gruppe2)
        Me.gruppe_gfa.Controls.Add(Me.cb_gruppe3)
        Me.gruppe_gfa.Controls.Add(Me.l_gruppe3)
        Me.gruppe_gfa.Controls.Add(Me.l_gruppe2)
        Me.gruppe_gfa.Controls.Add(Me.l_gruppe1)
        Me.gruppe_gfa.Location = New System.Drawing.Point(35, 362)
        Me.gruppe_gfa.Name = "gruppe_gfa"
        Me.gruppe_gfa.Size = New System.Drawing.Size(253, 125)
        Me.gruppe_gfa.TabIndex = 170
        Me.gruppe_gfa.TabStop = False
        Me.gruppe_gfa.Text = "Gruppennummer editieren"
        '
        'cb_gruppe1
        '
        Me.cb_gruppe1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_gruppe1.FormattingEnabled = True
        Me.cb_gruppe1.Items.AddRange(New Object() {"1"})
        Me.cb_gruppe1.Location = New System.Drawing.Point(115, 26)
        Me.cb_gruppe1.Name = "cb_gruppe1"
        Me.cb_gruppe1.Size = New System.Drawing.Size(121, 21)
        Me.cb_gruppe1.TabIndex = 3
        '
        'cb_gruppe2
        '
        Me.cb_gruppe2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_gruppe2.FormattingEnabled = True
        Me.cb_gruppe2.Items.AddRange(New Object() {"2"})
        Me.cb_gruppe2.Location = New System.Drawing.Point(115, 54)
        Me.cb_gruppe2.Name = "cb_gruppe2"
        Me.cb_gruppe2.Size = New System.Drawing.Size(121, 21)
        Me.cb_gruppe2.TabIndex = 4
        '
        'cb_gruppe3
        '
        Me.cb_gruppe3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_gruppe3.FormattingEnabled = True
        Me.cb_gruppe3.Items.AddRange(New Object() {"3"})
        Me.cb_gruppe3.Location = New System.Drawing.Point(115, 82)
        Me.cb_gruppe3.Name = "cb_gruppe3"
        Me.cb_gruppe3.Size = New System.Drawing.Size(121, 21)
        Me.cb_gruppe3.TabIndex = 5
        '
        'l_gruppe3
        '
        Me.l_gruppe3.AutoSize = True
        Me.l_gruppe3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_gruppe3.Location = New System.Drawing.Point(6, 85)
        Me.l_gruppe3.Name = "l_gruppe3"
        Me.l_gruppe3.Size = New System.Drawing.Size(54, 13)
        Me.l_gruppe3.TabIndex = 2
        Me.l_gruppe3.Text = "Gruppe III"
        '
        'l_gruppe2
        '
        Me.l_gruppe2.AutoSize = True
        Me.l_gruppe2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_gruppe2.Location = New System.Drawing.Point(6, 57)
        Me.l_gruppe2.Name = "l_gruppe2"
        Me.l_gruppe2.Size = New System.Drawing.Size(51, 13)
        Me.l_gruppe2.TabIndex = 1
        Me.l_gruppe2.Text = "Gruppe II"
        '
        'l_gruppe1
        '
        Me.l_gruppe1.AutoSize = True
        Me.l_gruppe1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_gruppe1.Location = New System.Drawing.Point(6, 29)
        Me.l_gruppe1.Name = "l_gruppe1"
        Me.l_gruppe1.Size = New System.Drawing.Size(48, 13)
        Me.l_gruppe1.TabIndex = 0
        Me.l_gruppe1.Text = "Gruppe I"
        '
        'l_mastercode
        '
        Me.l_mastercode.AutoSize = True
        Me.l_mastercode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_mastercode.Location = New System.Drawing.Point(422, 492)
        Me.l_mastercode.Name = "l_mastercode"
        Me.l_mastercode.Size = New System.Drawing.Size(63, 13)
        Me.l_mastercode.TabIndex = 171
        Me.l_mastercode.Text = "Mastercode"
        '
        'l_gespraech
        '
        Me.l_gespraech.AutoSize = True
        Me.l_gespraech.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_gespraech.Location = New System.Drawing.Point(36, 310)
        Me.l_gespraech.Name = "l_gespraech"
        Me.l_gespraech.Size = New System.Drawing.Size(107, 13)
        Me.l_gespraech.TabIndex = 162
        Me.l_gespraech.Text = "Gesprächslautstärke:"
        '
        'l_ruftonlautstaerke
        '
        Me.l_ruftonlautstaerke.AutoSize = True
        Me.l_ruftonlautstaerke.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_ruftonlautstaerke.Location = New System.Drawing.Point(36, 256)
        Me.l_ruftonlautstaerke.Name = "l_ruftonlautstaerke"
        Me.l_ruftonlautstaerke.Size = New System.Drawing.Size(88, 13)
        Me.l_ruftonlautstaerke.TabIndex = 160
        Me.l_ruftonlautstaerke.Text = "Ruftonlautstärke:"
        '
        'l_plus_gespraech
        '
        Me.l_plus_gespraech.AutoSize = True
        Me.l_plus_gespraech.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.l_plus_gespraech.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_plus_gespraech.Location = New System.Drawing.Point(303, 301)
        Me.l_plus_gespraech.Name = "l_plus_gespraech"
        Me.l_plus_gespraech.Size = New System.Drawing.Size(17, 17)
        Me.l_plus_gespraech.TabIndex = 167
        Me.l_plus_gespraech.Text = "+"
        '
        'l_minus_gespraech
        '
        Me.l_minus_gespraech.AutoSize = True
        Me.l_minus_gespraech.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.l_minus_gespraech.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_minus_gespraech.Location = New System.Drawing.Point(152, 302)
        Me.l_minus_gespraech.Name = "l_minus_gespraech"
        Me.l_minus_gespraech.Size = New System.Drawing.Size(14, 17)
        Me.l_minus_gespraech.TabIndex = 166
        Me.l_minus_gespraech.Text = "-"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(152, 246)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(14, 17)
        Me.Label14.TabIndex = 164
        Me.Label14.Text = "-"
        '
        'l_GrenzRuftonAS
        '
        Me.l_GrenzRuftonAS.AutoSize = True
        Me.l_GrenzRuftonAS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_GrenzRuftonAS.Location = New System.Drawing.Point(36, 185)
        Me.l_GrenzRuftonAS.Name = "l_GrenzRuftonAS"
        Me.l_GrenzRuftonAS.Size = New System.Drawing.Size(87, 13)
        Me.l_GrenzRuftonAS.TabIndex = 168
        Me.l_GrenzRuftonAS.Text = "Grenz-Rufton-AS"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(303, 245)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 17)
        Me.Label15.TabIndex = 165
        Me.Label15.Text = "+"
        '
        'L_ParalleleSN2
        '
        Me.L_ParalleleSN2.AutoSize = True
        Me.L_ParalleleSN2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_ParalleleSN2.Location = New System.Drawing.Point(36, 153)
        Me.L_ParalleleSN2.Name = "L_ParalleleSN2"
        Me.L_ParalleleSN2.Size = New System.Drawing.Size(132, 13)
        Me.L_ParalleleSN2.TabIndex = 158
        Me.L_ParalleleSN2.Text = "Parallele Seriennummer 2: "
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(341, 79)
        Me.tb_bemerkung.MaxLength = 1000
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(176, 96)
        Me.tb_bemerkung.TabIndex = 154
        Me.tb_bemerkung.Text = ""
        '
        'l_Bemerkung
        '
        Me.l_Bemerkung.AutoSize = True
        Me.l_Bemerkung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Bemerkung.Location = New System.Drawing.Point(338, 63)
        Me.l_Bemerkung.Name = "l_Bemerkung"
        Me.l_Bemerkung.Size = New System.Drawing.Size(67, 13)
        Me.l_Bemerkung.TabIndex = 157
        Me.l_Bemerkung.Text = "Bemerkung :"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(167, 79)
        Me.tb_bezeichnung.MaxLength = 50
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(121, 20)
        Me.tb_bezeichnung.TabIndex = 151
        '
        'l_Bezeichnung
        '
        Me.l_Bezeichnung.AutoSize = True
        Me.l_Bezeichnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Bezeichnung.Location = New System.Drawing.Point(36, 82)
        Me.l_Bezeichnung.Name = "l_Bezeichnung"
        Me.l_Bezeichnung.Size = New System.Drawing.Size(72, 13)
        Me.l_Bezeichnung.TabIndex = 156
        Me.l_Bezeichnung.Text = "Bezeichnung:"
        '
        'L_ParalleleSN1
        '
        Me.L_ParalleleSN1.AutoSize = True
        Me.L_ParalleleSN1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_ParalleleSN1.Location = New System.Drawing.Point(36, 117)
        Me.L_ParalleleSN1.Name = "L_ParalleleSN1"
        Me.L_ParalleleSN1.Size = New System.Drawing.Size(132, 13)
        Me.L_ParalleleSN1.TabIndex = 155
        Me.L_ParalleleSN1.Text = "Parallele Seriennummer 1: "
        '
        'tp_Ruftoene
        '
        Me.tp_Ruftoene.BackColor = System.Drawing.SystemColors.Control
        Me.tp_Ruftoene.Controls.Add(Me.comb_ringtone_profile)
        Me.tp_Ruftoene.Controls.Add(Me.Ruftonauswahl)
        Me.tp_Ruftoene.Controls.Add(Me.l_Klangprofil)
        Me.tp_Ruftoene.Location = New System.Drawing.Point(4, 22)
        Me.tp_Ruftoene.Name = "tp_Ruftoene"
        Me.tp_Ruftoene.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Ruftoene.Size = New System.Drawing.Size(919, 754)
        Me.tp_Ruftoene.TabIndex = 1
        Me.tp_Ruftoene.Text = "Ruftöne/ Optische Rufanzeige"
        '
        'comb_ringtone_profile
        '
        Me.comb_ringtone_profile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comb_ringtone_profile.FormattingEnabled = True
        Me.comb_ringtone_profile.Location = New System.Drawing.Point(141, 54)
        Me.comb_ringtone_profile.Name = "comb_ringtone_profile"
        Me.comb_ringtone_profile.Size = New System.Drawing.Size(155, 21)
        Me.comb_ringtone_profile.TabIndex = 162
        '
        'Ruftonauswahl
        '
        Me.Ruftonauswahl.Controls.Add(Me.cbox_asruf)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkmode_1)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkdauer_as)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_as2ruf)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkmode_2)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkdauer_as2)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_intruf)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkmode_3)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkdauer_internruf)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_ertruf)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkmode_4)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkdauer_etagenruf)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_subrufton1)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkmode_5)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkdauer_sub1)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_subrufton2)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkmode_6)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkdauer_sub2)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_subrufton3)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkmode_7)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkdauer_sub3)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_subrufton4)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkmode_8)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkdauer_sub4)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkmode_9)
        Me.Ruftonauswahl.Controls.Add(Me.cb_blinkdauer_gfa)
        Me.Ruftonauswahl.Controls.Add(Me.l_GFA)
        Me.Ruftonauswahl.Controls.Add(Me.l_rufton)
        Me.Ruftonauswahl.Controls.Add(Me.l_Dauer)
        Me.Ruftonauswahl.Controls.Add(Me.l_Blinkfrequenz)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr8)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr7)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr5)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr6)
        Me.Ruftonauswahl.Controls.Add(Me.Label_sub1)
        Me.Ruftonauswahl.Controls.Add(Me.Label_sub2)
        Me.Ruftonauswahl.Controls.Add(Me.Label_sub3)
        Me.Ruftonauswahl.Controls.Add(Me.Label_sub4)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr4)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr3)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr1)
        Me.Ruftonauswahl.Controls.Add(Me.lautspr2)
        Me.Ruftonauswahl.Controls.Add(Me.Label_asklein)
        Me.Ruftonauswahl.Controls.Add(Me.Label_asgroß)
        Me.Ruftonauswahl.Controls.Add(Me.Label_internruf)
        Me.Ruftonauswahl.Controls.Add(Me.Label_etagenruf)
        Me.Ruftonauswahl.Location = New System.Drawing.Point(32, 125)
        Me.Ruftonauswahl.Margin = New System.Windows.Forms.Padding(0)
        Me.Ruftonauswahl.Name = "Ruftonauswahl"
        Me.Ruftonauswahl.Padding = New System.Windows.Forms.Padding(0)
        Me.Ruftonauswahl.Size = New System.Drawing.Size(706, 335)
        Me.Ruftonauswahl.TabIndex = 160
        Me.Ruftonauswahl.TabStop = False
        Me.Ruftonauswahl.Text = "Ruftonauswahl"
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
        'cb_blinkmode_1
        '
        Me.cb_blinkmode_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkmode_1.FormattingEnabled = True
        Me.cb_blinkmode_1.Location = New System.Drawing.Point(361, 75)
        Me.cb_blinkmode_1.Name = "cb_blinkmode_1"
        Me.cb_blinkmode_1.Size = New System.Drawing.Size(121, 21)
        Me.cb_blinkmode_1.TabIndex = 69
        '
        'cb_blinkdauer_as
        '
        Me.cb_blinkdauer_as.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkdauer_as.FormattingEnabled = True
        Me.cb_blinkdauer_as.Location = New System.Drawing.Point(517, 75)
        Me.cb_blinkdauer_as.Name = "cb_blinkdauer_as"
        Me.cb_blinkdauer_as.Size = New System.Drawing.Size(162, 21)
        Me.cb_blinkdauer_as.TabIndex = 77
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
        'cb_blinkmode_2
        '
        Me.cb_blinkmode_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkmode_2.FormattingEnabled = True
        Me.cb_blinkmode_2.Location = New System.Drawing.Point(361, 102)
        Me.cb_blinkmode_2.Name = "cb_blinkmode_2"
        Me.cb_blinkmode_2.Size = New System.Drawing.Size(121, 21)
        Me.cb_blinkmode_2.TabIndex = 70
        '
        'cb_blinkdauer_as2
        '
        Me.cb_blinkdauer_as2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkdauer_as2.FormattingEnabled = True
        Me.cb_blinkdauer_as2.Location = New System.Drawing.Point(517, 102)
        Me.cb_blinkdauer_as2.Name = "cb_blinkdauer_as2"
        Me.cb_blinkdauer_as2.Size = New System.Drawing.Size(162, 21)
        Me.cb_blinkdauer_as2.TabIndex = 78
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
        'cb_blinkmode_3
        '
        Me.cb_blinkmode_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkmode_3.FormattingEnabled = True
        Me.cb_blinkmode_3.Location = New System.Drawing.Point(361, 129)
        Me.cb_blinkmode_3.Name = "cb_blinkmode_3"
        Me.cb_blinkmode_3.Size = New System.Drawing.Size(121, 21)
        Me.cb_blinkmode_3.TabIndex = 71
        '
        'cb_blinkdauer_internruf
        '
        Me.cb_blinkdauer_internruf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkdauer_internruf.FormattingEnabled = True
        Me.cb_blinkdauer_internruf.Location = New System.Drawing.Point(517, 129)
        Me.cb_blinkdauer_internruf.Name = "cb_blinkdauer_internruf"
        Me.cb_blinkdauer_internruf.Size = New System.Drawing.Size(162, 21)
        Me.cb_blinkdauer_internruf.TabIndex = 79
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
        'cb_blinkmode_4
        '
        Me.cb_blinkmode_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkmode_4.FormattingEnabled = True
        Me.cb_blinkmode_4.Location = New System.Drawing.Point(361, 157)
        Me.cb_blinkmode_4.Name = "cb_blinkmode_4"
        Me.cb_blinkmode_4.Size = New System.Drawing.Size(121, 21)
        Me.cb_blinkmode_4.TabIndex = 72
        '
        'cb_blinkdauer_etagenruf
        '
        Me.cb_blinkdauer_etagenruf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkdauer_etagenruf.FormattingEnabled = True
        Me.cb_blinkdauer_etagenruf.Location = New System.Drawing.Point(517, 157)
        Me.cb_blinkdauer_etagenruf.Name = "cb_blinkdauer_etagenruf"
        Me.cb_blinkdauer_etagenruf.Size = New System.Drawing.Size(162, 21)
        Me.cb_blinkdauer_etagenruf.TabIndex = 80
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
        'cb_blinkmode_5
        '
        Me.cb_blinkmode_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkmode_5.FormattingEnabled = True
        Me.cb_blinkmode_5.Location = New System.Drawing.Point(361, 184)
        Me.cb_blinkmode_5.Name = "cb_blinkmode_5"
        Me.cb_blinkmode_5.Size = New System.Drawing.Size(121, 21)
        Me.cb_blinkmode_5.TabIndex = 73
        '
        'cb_blinkdauer_sub1
        '
        Me.cb_blinkdauer_sub1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkdauer_sub1.FormattingEnabled = True
        Me.cb_blinkdauer_sub1.Location = New System.Drawing.Point(517, 184)
        Me.cb_blinkdauer_sub1.Name = "cb_blinkdauer_sub1"
        Me.cb_blinkdauer_sub1.Size = New System.Drawing.Size(162, 21)
        Me.cb_blinkdauer_sub1.TabIndex = 81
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
        'cb_blinkmode_6
        '
        Me.cb_blinkmode_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkmode_6.FormattingEnabled = True
        Me.cb_blinkmode_6.Location = New System.Drawing.Point(361, 211)
        Me.cb_blinkmode_6.Name = "cb_blinkmode_6"
        Me.cb_blinkmode_6.Size = New System.Drawing.Size(121, 21)
        Me.cb_blinkmode_6.TabIndex = 74
        '
        'cb_blinkdauer_sub2
        '
        Me.cb_blinkdauer_sub2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkdauer_sub2.FormattingEnabled = True
        Me.cb_blinkdauer_sub2.Location = New System.Drawing.Point(517, 211)
        Me.cb_blinkdauer_sub2.Name = "cb_blinkdauer_sub2"
        Me.cb_blinkdauer_sub2.Size = New System.Drawing.Size(162, 21)
        Me.cb_blinkdauer_sub2.TabIndex = 82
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
        'cb_blinkmode_7
        '
        Me.cb_blinkmode_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkmode_7.FormattingEnabled = True
        Me.cb_blinkmode_7.Location = New System.Drawing.Point(361, 238)
        Me.cb_blinkmode_7.Name = "cb_blinkmode_7"
        Me.cb_blinkmode_7.Size = New System.Drawing.Size(121, 21)
        Me.cb_blinkmode_7.TabIndex = 75
        '
        'cb_blinkdauer_sub3
        '
        Me.cb_blinkdauer_sub3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkdauer_sub3.FormattingEnabled = True
        Me.cb_blinkdauer_sub3.Location = New System.Drawing.Point(517, 238)
        Me.cb_blinkdauer_sub3.Name = "cb_blinkdauer_sub3"
        Me.cb_blinkdauer_sub3.Size = New System.Drawing.Size(162, 21)
        Me.cb_blinkdauer_sub3.TabIndex = 83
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
        'cb_blinkmode_8
        '
        Me.cb_blinkmode_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkmode_8.FormattingEnabled = True
        Me.cb_blinkmode_8.Location = New System.Drawing.Point(361, 265)
        Me.cb_blinkmode_8.Name = "cb_blinkmode_8"
        Me.cb_blinkmode_8.Size = New System.Drawing.Size(121, 21)
        Me.cb_blinkmode_8.TabIndex = 76
        '
        'cb_blinkdauer_sub4
        '
        Me.cb_blinkdauer_sub4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkdauer_sub4.FormattingEnabled = True
        Me.cb_blinkdauer_sub4.Location = New System.Drawing.Point(517, 265)
        Me.cb_blinkdauer_sub4.Name = "cb_blinkdauer_sub4"
        Me.cb_blinkdauer_sub4.Size = New System.Drawing.Size(162, 21)
        Me.cb_blinkdauer_sub4.TabIndex = 84
        '
        'cb_blinkmode_9
        '
        Me.cb_blinkmode_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkmode_9.FormattingEnabled = True
        Me.cb_blinkmode_9.Location = New System.Drawing.Point(361, 292)
        Me.cb_blinkmode_9.Name = "cb_blinkmode_9"
        Me.cb_blinkmode_9.Size = New System.Drawing.Size(121, 21)
        Me.cb_blinkmode_9.TabIndex = 86
        '
        'cb_blinkdauer_gfa
        '
        Me.cb_blinkdauer_gfa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_blinkdauer_gfa.FormattingEnabled = True
        Me.cb_blinkdauer_gfa.Location = New System.Drawing.Point(517, 292)
        Me.cb_blinkdauer_gfa.Name = "cb_blinkdauer_gfa"
        Me.cb_blinkdauer_gfa.Size = New System.Drawing.Size(162, 21)
        Me.cb_blinkdauer_gfa.TabIndex = 87
        '
        'l_GFA
        '
        Me.l_GFA.AutoSize = True
        Me.l_GFA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_GFA.Location = New System.Drawing.Point(15, 295)
        Me.l_GFA.Name = "l_GFA"
        Me.l_GFA.Size = New System.Drawing.Size(28, 13)
        Me.l_GFA.TabIndex = 88
        Me.l_GFA.Text = "GFA"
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
        'l_Dauer
        '
        Me.l_Dauer.AutoSize = True
        Me.l_Dauer.Location = New System.Drawing.Point(514, 45)
        Me.l_Dauer.Name = "l_Dauer"
        Me.l_Dauer.Size = New System.Drawing.Size(36, 13)
        Me.l_Dauer.TabIndex = 68
        Me.l_Dauer.Text = "Dauer"
        '
        'l_Blinkfrequenz
        '
        Me.l_Blinkfrequenz.AutoSize = True
        Me.l_Blinkfrequenz.Location = New System.Drawing.Point(358, 45)
        Me.l_Blinkfrequenz.Name = "l_Blinkfrequenz"
        Me.l_Blinkfrequenz.Size = New System.Drawing.Size(70, 13)
        Me.l_Blinkfrequenz.TabIndex = 67
        Me.l_Blinkfrequenz.Text = "Blinksequenz"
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
        'l_Klangprofil
        '
        Me.l_Klangprofil.AutoSize = True
        Me.l_Klangprofil.Location = New System.Drawing.Point(47, 57)
        Me.l_Klangprofil.Name = "l_Klangprofil"
        Me.l_Klangprofil.Size = New System.Drawing.Size(59, 13)
        Me.l_Klangprofil.TabIndex = 161
        Me.l_Klangprofil.Text = "Klangprofil:"
        '
        'dialog_fil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(927, 780)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_fil"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_fil"
        Me.TabControl1.ResumeLayout(False)
        Me.tp_Allgemein.ResumeLayout(False)
        Me.tp_Allgemein.PerformLayout()
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        CType(Me.TrackBar_rufton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_gespraech, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gruppe_gfa.ResumeLayout(False)
        Me.gruppe_gfa.PerformLayout()
        Me.tp_Ruftoene.ResumeLayout(False)
        Me.tp_Ruftoene.PerformLayout()
        Me.Ruftonauswahl.ResumeLayout(False)
        Me.Ruftonauswahl.PerformLayout()
        Me.lautspr8.ResumeLayout(False)
        Me.lautspr7.ResumeLayout(False)
        Me.lautspr6.ResumeLayout(False)
        Me.lautspr4.ResumeLayout(False)
        Me.lautspr3.ResumeLayout(False)
        Me.lautspr2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tp_Allgemein As System.Windows.Forms.TabPage
    Friend WithEvents tp_Ruftoene As System.Windows.Forms.TabPage
    Friend WithEvents gruppe_gfa As System.Windows.Forms.GroupBox
    Friend WithEvents cb_gruppe3 As CymeLin.as_combobox
    Friend WithEvents cb_gruppe2 As CymeLin.as_combobox
    Friend WithEvents cb_gruppe1 As CymeLin.as_combobox
    Friend WithEvents l_gruppe3 As System.Windows.Forms.Label
    Friend WithEvents l_gruppe2 As System.Windows.Forms.Label
    Friend WithEvents l_gruppe1 As System.Windows.Forms.Label
    Friend WithEvents l_gespraech As System.Windows.Forms.Label
    Friend WithEvents TrackBar_gespraech As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar_rufton As System.Windows.Forms.TrackBar
    Friend WithEvents l_ruftonlautstaerke As System.Windows.Forms.Label
    Friend WithEvents l_plus_gespraech As System.Windows.Forms.Label
    Friend WithEvents l_minus_gespraech As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents l_GrenzRuftonAS As System.Windows.Forms.Label
    Friend WithEvents cbox_grenzas As CymeLin.as_combobox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents sn_parallel_2 As CymeLin.seriennummer
    Friend WithEvents L_ParalleleSN2 As System.Windows.Forms.Label
    Friend WithEvents tb_bemerkung As System.Windows.Forms.RichTextBox
    Friend WithEvents l_Bemerkung As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents l_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents sn_parallel_1 As CymeLin.seriennummer
    Friend WithEvents L_ParalleleSN1 As System.Windows.Forms.Label
    Friend WithEvents Ruftonauswahl As System.Windows.Forms.GroupBox
    Friend WithEvents l_rufton As System.Windows.Forms.Label
    Friend WithEvents cb_blinkdauer_sub4 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkdauer_sub3 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkdauer_sub2 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkdauer_sub1 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkdauer_etagenruf As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkdauer_internruf As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkdauer_as2 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkdauer_as As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkmode_8 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkmode_7 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkmode_6 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkmode_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkmode_4 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkmode_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkmode_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkmode_1 As System.Windows.Forms.ComboBox
    Friend WithEvents l_Dauer As System.Windows.Forms.Label
    Friend WithEvents l_Blinkfrequenz As System.Windows.Forms.Label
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
    Friend WithEvents cb_bedien_ir As System.Windows.Forms.CheckBox
    Friend WithEvents cb_prog_ir As System.Windows.Forms.CheckBox
    Friend WithEvents l_mastercode As System.Windows.Forms.Label
    Friend WithEvents tb_mastercode As CymeLin.seriennummer
    Friend WithEvents comb_ringtone_profile As System.Windows.Forms.ComboBox
    Friend WithEvents l_Klangprofil As System.Windows.Forms.Label
    Friend WithEvents cb_mastercode As System.Windows.Forms.CheckBox
    Friend WithEvents cb_tastensperre As System.Windows.Forms.CheckBox
    Friend WithEvents cb_durchsage_n_ir As System.Windows.Forms.CheckBox
    Friend WithEvents cb_gfa As System.Windows.Forms.CheckBox
    Friend WithEvents cb_leuchtbalken As System.Windows.Forms.CheckBox
    Friend WithEvents l_GFA As System.Windows.Forms.Label
    Friend WithEvents cb_blinkdauer_gfa As System.Windows.Forms.ComboBox
    Friend WithEvents cb_blinkmode_9 As System.Windows.Forms.ComboBox
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents l_software As System.Windows.Forms.Label
End Class
