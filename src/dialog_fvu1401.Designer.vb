Partial Class dialog_fvu1401
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tp_allgemein = New System.Windows.Forms.TabPage()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.l_software = New System.Windows.Forms.Label()
        Me.cbox_anzahlslave = New System.Windows.Forms.ComboBox()
        Me.l_AnzahlSlave = New System.Windows.Forms.Label()
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tp_parameter = New System.Windows.Forms.TabPage()
        Me.l_FallBackChannel = New System.Windows.Forms.Label()
        Me.cb_steppingsprechen = New System.Windows.Forms.CheckBox()
        Me.l_zeitintervall = New System.Windows.Forms.Label()
        Me.l_stepping_reverse = New System.Windows.Forms.Label()
        Me.l_aktuelleAS = New System.Windows.Forms.Label()
        Me.l_stfkt_stepping = New System.Windows.Forms.Label()
        Me.cb_qinfo = New System.Windows.Forms.CheckBox()
        Me.cb_stepping_tuerbereitschaft = New System.Windows.Forms.CheckBox()
        Me.cb_switching = New System.Windows.Forms.CheckBox()
        Me.cb_automaticstepping = New System.Windows.Forms.CheckBox()
        Me.cb_stepping = New System.Windows.Forms.CheckBox()
        Me.cb_steporder = New System.Windows.Forms.CheckBox()
        Me.cbox_zeitintervall = New CymeLin.as_combobox()
        Me.stfkt_stepping_reverse = New CymeLin.steuerfunktion()
        Me.stfkt_akt_AS = New CymeLin.steuerfunktion()
        Me.stfkt_stepping = New CymeLin.steuerfunktion()
        Me.comb_FallBackChannel = New CymeLin.CameraSelector()
        Me.tp_globalstep = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.L_Kname4 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.L_Kname3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.L_Kname2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.L_Kname1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tp_step_1_4 = New System.Windows.Forms.TabPage()
        Me.tp_step_5_8 = New System.Windows.Forms.TabPage()
        Me.tp_step_9_12 = New System.Windows.Forms.TabPage()
        Me.tp_step_13_16 = New System.Windows.Forms.TabPage()
        Me.tp_erweitert = New System.Windows.Forms.TabPage()
        Me.l_xvarable = New System.Windows.Forms.Label()
        Me.l_protokoll = New System.Windows.Forms.Label()
        Me.l_kamera_nr = New System.Windows.Forms.Label()
        Me.As_Kameradirekt3 = New CymeLin.as_combobox()
        Me.As_Kameradirekt2 = New CymeLin.as_combobox()
        Me.As_Kameradirekt1 = New CymeLin.as_combobox()
        Me.As_Kameradirekt4 = New CymeLin.as_combobox()
        Me.tb_direktprotokoll1 = New System.Windows.Forms.TextBox()
        Me.tb_direktprotokoll2 = New System.Windows.Forms.TextBox()
        Me.tb_direktprotokoll3 = New System.Windows.Forms.TextBox()
        Me.tb_direktprotokoll4 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.As_combobox3 = New CymeLin.as_combobox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.As_combobox10 = New CymeLin.as_combobox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.As_combobox11 = New CymeLin.as_combobox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.As_combobox12 = New CymeLin.as_combobox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.As_combobox13 = New CymeLin.as_combobox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.As_combobox14 = New CymeLin.as_combobox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.As_combobox15 = New CymeLin.as_combobox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.As_combobox16 = New CymeLin.as_combobox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.As_combobox17 = New CymeLin.as_combobox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.As_combobox26 = New CymeLin.as_combobox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.As_combobox27 = New CymeLin.as_combobox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.As_combobox28 = New CymeLin.as_combobox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.As_combobox29 = New CymeLin.as_combobox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.As_combobox30 = New CymeLin.as_combobox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.As_combobox31 = New CymeLin.as_combobox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.As_combobox32 = New CymeLin.as_combobox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.As_combobox33 = New CymeLin.as_combobox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.As_combobox34 = New CymeLin.as_combobox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.As_combobox35 = New CymeLin.as_combobox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.As_combobox36 = New CymeLin.as_combobox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.As_combobox37 = New CymeLin.as_combobox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.As_combobox38 = New CymeLin.as_combobox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.As_combobox39 = New CymeLin.as_combobox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.As_combobox40 = New CymeLin.as_combobox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.As_combobox41 = New CymeLin.as_combobox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.As_combobox42 = New CymeLin.as_combobox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.As_combobox43 = New CymeLin.as_combobox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.As_combobox44 = New CymeLin.as_combobox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.As_combobox45 = New CymeLin.as_combobox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.As_combobox46 = New CymeLin.as_combobox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.As_combobox47 = New CymeLin.as_combobox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.As_combobox48 = New CymeLin.as_combobox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.As_combobox49 = New CymeLin.as_combobox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.As_combobox50 = New CymeLin.as_combobox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.As_combobox51 = New CymeLin.as_combobox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.As_combobox52 = New CymeLin.as_combobox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.As_combobox53 = New CymeLin.as_combobox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.As_combobox54 = New CymeLin.as_combobox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.As_combobox55 = New CymeLin.as_combobox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.As_combobox56 = New CymeLin.as_combobox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.As_combobox57 = New CymeLin.as_combobox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.tp_allgemein.SuspendLayout()
        Me.gb_version.SuspendLayout()
        Me.tp_parameter.SuspendLayout()
        Me.tp_globalstep.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tp_erweitert.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tp_allgemein)
        Me.TabControl1.Controls.Add(Me.tp_parameter)
        Me.TabControl1.Controls.Add(Me.tp_globalstep)
        Me.TabControl1.Controls.Add(Me.tp_step_1_4)
        Me.TabControl1.Controls.Add(Me.tp_step_5_8)
        Me.TabControl1.Controls.Add(Me.tp_step_9_12)
        Me.TabControl1.Controls.Add(Me.tp_step_13_16)
        Me.TabControl1.Controls.Add(Me.tp_erweitert)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1384, 602)
        Me.TabControl1.TabIndex = 0
        '
        'tp_allgemein
        '
        Me.tp_allgemein.Controls.Add(Me.gb_version)
        Me.tp_allgemein.Controls.Add(Me.cbox_anzahlslave)
        Me.tp_allgemein.Controls.Add(Me.l_AnzahlSlave)
        Me.tp_allgemein.Controls.Add(Me.tb_bemerkung)
        Me.tp_allgemein.Controls.Add(Me.Label3)
        Me.tp_allgemein.Controls.Add(Me.tb_bezeichnung)
        Me.tp_allgemein.Controls.Add(Me.Label1)
        Me.tp_allgemein.Location = New System.Drawing.Point(4, 22)
        Me.tp_allgemein.Name = "tp_allgemein"
        Me.tp_allgemein.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_allgemein.Size = New System.Drawing.Size(1376, 576)
        Me.tp_allgemein.TabIndex = 1
        Me.tp_allgemein.Text = "Allgemein"
        Me.tp_allgemein.UseVisualStyleBackColor = True
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(438, 26)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(118, 56)
        Me.gb_version.TabIndex = 112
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
        'cbox_anzahlslave
        '
        Me.cbox_anzahlslave.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_anzahlslave.FormattingEnabled = True
        Me.cbox_anzahlslave.Location = New System.Drawing.Point(128, 66)
        Me.cbox_anzahlslave.Name = "cbox_anzahlslave"
        Me.cbox_anzahlslave.Size = New System.Drawing.Size(47, 21)
        Me.cbox_anzahlslave.TabIndex = 114
        '
        'l_AnzahlSlave
        '
        Me.l_AnzahlSlave.AutoSize = True
        Me.l_AnzahlSlave.Location = New System.Drawing.Point(23, 69)
        Me.l_AnzahlSlave.Name = "l_AnzahlSlave"
        Me.l_AnzahlSlave.Size = New System.Drawing.Size(72, 13)
        Me.l_AnzahlSlave.TabIndex = 113
        Me.l_AnzahlSlave.Text = "Anzahl Slave:"
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(216, 37)
        Me.tb_bemerkung.MaxLength = 1000
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(176, 69)
        Me.tb_bemerkung.TabIndex = 111
        Me.tb_bemerkung.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(213, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 110
        Me.Label3.Text = "Bemerkung:"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(26, 37)
        Me.tb_bezeichnung.MaxLength = 50
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(149, 20)
        Me.tb_bezeichnung.TabIndex = 109
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(23, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "Bezeichnung:"
        '
        'tp_parameter
        '
        Me.tp_parameter.Controls.Add(Me.l_FallBackChannel)
        Me.tp_parameter.Controls.Add(Me.cb_steppingsprechen)
        Me.tp_parameter.Controls.Add(Me.l_zeitintervall)
        Me.tp_parameter.Controls.Add(Me.l_stepping_reverse)
        Me.tp_parameter.Controls.Add(Me.l_aktuelleAS)
        Me.tp_parameter.Controls.Add(Me.l_stfkt_stepping)
        Me.tp_parameter.Controls.Add(Me.cb_qinfo)
        Me.tp_parameter.Controls.Add(Me.cb_stepping_tuerbereitschaft)
        Me.tp_parameter.Controls.Add(Me.cb_switching)
        Me.tp_parameter.Controls.Add(Me.cb_automaticstepping)
        Me.tp_parameter.Controls.Add(Me.cb_stepping)
        Me.tp_parameter.Controls.Add(Me.cb_steporder)
        Me.tp_parameter.Controls.Add(Me.cbox_zeitintervall)
        Me.tp_parameter.Controls.Add(Me.stfkt_stepping_reverse)
        Me.tp_parameter.Controls.Add(Me.stfkt_akt_AS)
        Me.tp_parameter.Controls.Add(Me.stfkt_stepping)
        Me.tp_parameter.Controls.Add(Me.comb_FallBackChannel)
        Me.tp_parameter.Location = New System.Drawing.Point(4, 22)
        Me.tp_parameter.Name = "tp_parameter"
        Me.tp_parameter.Size = New System.Drawing.Size(1376, 576)
        Me.tp_parameter.TabIndex = 3
        Me.tp_parameter.Text = "Parameter"
        Me.tp_parameter.UseVisualStyleBackColor = True
        '
        'l_FallBackChannel
        '
        Me.l_FallBackChannel.Location = New System.Drawing.Point(45, 482)
        Me.l_FallBackChannel.Name = "l_FallBackChannel"
        Me.l_FallBackChannel.Size = New System.Drawing.Size(198, 30)
        Me.l_FallBackChannel.TabIndex = 16
        Me.l_FallBackChannel.Text = "Kanal für alle unbekannten AS Adressen"
        '
        'cb_steppingsprechen
        '
        Me.cb_steppingsprechen.AutoSize = True
        Me.cb_steppingsprechen.Location = New System.Drawing.Point(47, 90)
        Me.cb_steppingsprechen.Name = "cb_steppingsprechen"
        Me.cb_steppingsprechen.Size = New System.Drawing.Size(211, 17)
        Me.cb_steppingsprechen.TabIndex = 14
        Me.cb_steppingsprechen.Text = "Stepping  während sprechen aktivieren"
        Me.cb_steppingsprechen.UseVisualStyleBackColor = True
        '
        'l_zeitintervall
        '
        Me.l_zeitintervall.Enabled = False
        Me.l_zeitintervall.Location = New System.Drawing.Point(281, 409)
        Me.l_zeitintervall.Name = "l_zeitintervall"
        Me.l_zeitintervall.Size = New System.Drawing.Size(91, 38)
        Me.l_zeitintervall.TabIndex = 12
        Me.l_zeitintervall.Text = "Zeitintervall:"
        '
        'l_stepping_reverse
        '
        Me.l_stepping_reverse.Location = New System.Drawing.Point(44, 336)
        Me.l_stepping_reverse.Name = "l_stepping_reverse"
        Me.l_stepping_reverse.Size = New System.Drawing.Size(185, 40)
        Me.l_stepping_reverse.TabIndex = 10
        Me.l_stepping_reverse.Text = "Steuerfunktion für Stepping rückwärts"
        '
        'l_aktuelleAS
        '
        Me.l_aktuelleAS.Location = New System.Drawing.Point(44, 279)
        Me.l_aktuelleAS.Name = "l_aktuelleAS"
        Me.l_aktuelleAS.Size = New System.Drawing.Size(188, 40)
        Me.l_aktuelleAS.TabIndex = 8
        Me.l_aktuelleAS.Text = "Steuerfunktion für aktuelle AS Abfrage"
        '
        'l_stfkt_stepping
        '
        Me.l_stfkt_stepping.Location = New System.Drawing.Point(44, 222)
        Me.l_stfkt_stepping.Name = "l_stfkt_stepping"
        Me.l_stfkt_stepping.Size = New System.Drawing.Size(136, 40)
        Me.l_stfkt_stepping.TabIndex = 7
        Me.l_stfkt_stepping.Text = "Steuerfunktion für Stepping"
        '
        'cb_qinfo
        '
        Me.cb_qinfo.AutoSize = True
        Me.cb_qinfo.Location = New System.Drawing.Point(47, 173)
        Me.cb_qinfo.Name = "cb_qinfo"
        Me.cb_qinfo.Size = New System.Drawing.Size(107, 17)
        Me.cb_qinfo.TabIndex = 5
        Me.cb_qinfo.Text = "Q-Info nach Step"
        Me.cb_qinfo.UseVisualStyleBackColor = True
        '
        'cb_stepping_tuerbereitschaft
        '
        Me.cb_stepping_tuerbereitschaft.AutoSize = True
        Me.cb_stepping_tuerbereitschaft.Location = New System.Drawing.Point(47, 146)
        Me.cb_stepping_tuerbereitschaft.Name = "cb_stepping_tuerbereitschaft"
        Me.cb_stepping_tuerbereitschaft.Size = New System.Drawing.Size(272, 17)
        Me.cb_stepping_tuerbereitschaft.TabIndex = 4
        Me.cb_stepping_tuerbereitschaft.Text = "Stepping/ Schalten nur während der Türbereitschaft"
        Me.cb_stepping_tuerbereitschaft.UseVisualStyleBackColor = True
        '
        'cb_switching
        '
        Me.cb_switching.AutoSize = True
        Me.cb_switching.Location = New System.Drawing.Point(47, 120)
        Me.cb_switching.Name = "cb_switching"
        Me.cb_switching.Size = New System.Drawing.Size(159, 17)
        Me.cb_switching.TabIndex = 3
        Me.cb_switching.Text = "Direktes Schalten aktivieren"
        Me.cb_switching.UseVisualStyleBackColor = True
        '
        'cb_automaticstepping
        '
        Me.cb_automaticstepping.Location = New System.Drawing.Point(40, 402)
        Me.cb_automaticstepping.Name = "cb_automaticstepping"
        Me.cb_automaticstepping.Size = New System.Drawing.Size(189, 30)
        Me.cb_automaticstepping.TabIndex = 2
        Me.cb_automaticstepping.Text = "Automatisches Stepping aktivieren"
        Me.cb_automaticstepping.UseVisualStyleBackColor = True
        '
        'cb_stepping
        '
        Me.cb_stepping.AutoSize = True
        Me.cb_stepping.Location = New System.Drawing.Point(47, 62)
        Me.cb_stepping.Name = "cb_stepping"
        Me.cb_stepping.Size = New System.Drawing.Size(117, 17)
        Me.cb_stepping.TabIndex = 1
        Me.cb_stepping.Text = "Stepping aktivieren"
        Me.cb_stepping.UseVisualStyleBackColor = True
        '
        'cb_steporder
        '
        Me.cb_steporder.AutoSize = True
        Me.cb_steporder.Location = New System.Drawing.Point(47, 33)
        Me.cb_steporder.Name = "cb_steporder"
        Me.cb_steporder.Size = New System.Drawing.Size(231, 17)
        Me.cb_steporder.TabIndex = 0
        Me.cb_steporder.Text = "Programmierte Step Reihenfolge anwenden"
        Me.cb_steporder.UseVisualStyleBackColor = True
        '
        'cbox_zeitintervall
        '
        Me.cbox_zeitintervall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_zeitintervall.Enabled = False
        Me.cbox_zeitintervall.FormattingEnabled = True
        Me.cbox_zeitintervall.Location = New System.Drawing.Point(378, 406)
        Me.cbox_zeitintervall.Name = "cbox_zeitintervall"
        Me.cbox_zeitintervall.Size = New System.Drawing.Size(85, 21)
        Me.cbox_zeitintervall.TabIndex = 13
        '
        'stfkt_stepping_reverse
        '
        Me.stfkt_stepping_reverse.Location = New System.Drawing.Point(260, 333)
        Me.stfkt_stepping_reverse.MaxLength = 3
        Me.stfkt_stepping_reverse.Name = "stfkt_stepping_reverse"
        Me.stfkt_stepping_reverse.Size = New System.Drawing.Size(59, 20)
        Me.stfkt_stepping_reverse.TabIndex = 11
        Me.stfkt_stepping_reverse.Text = "0"
        '
        'stfkt_akt_AS
        '
        Me.stfkt_akt_AS.Location = New System.Drawing.Point(260, 276)
        Me.stfkt_akt_AS.MaxLength = 3
        Me.stfkt_akt_AS.Name = "stfkt_akt_AS"
        Me.stfkt_akt_AS.Size = New System.Drawing.Size(59, 20)
        Me.stfkt_akt_AS.TabIndex = 9
        Me.stfkt_akt_AS.Text = "0"
        '
        'stfkt_stepping
        '
        Me.stfkt_stepping.Location = New System.Drawing.Point(260, 219)
        Me.stfkt_stepping.MaxLength = 3
        Me.stfkt_stepping.Name = "stfkt_stepping"
        Me.stfkt_stepping.Size = New System.Drawing.Size(59, 20)
        Me.stfkt_stepping.TabIndex = 6
        Me.stfkt_stepping.Text = "0"
        '
        'comb_FallBackChannel
        '
        Me.comb_FallBackChannel.Location = New System.Drawing.Point(271, 470)
        Me.comb_FallBackChannel.Margin = New System.Windows.Forms.Padding(0)
        Me.comb_FallBackChannel.Name = "comb_FallBackChannel"
        Me.comb_FallBackChannel.Size = New System.Drawing.Size(320, 40)
        Me.comb_FallBackChannel.TabIndex = 17
        '
        'tp_globalstep
        '
        Me.tp_globalstep.BackColor = System.Drawing.Color.Transparent
        Me.tp_globalstep.Controls.Add(Me.TableLayoutPanel7)
        Me.tp_globalstep.Controls.Add(Me.TableLayoutPanel6)
        Me.tp_globalstep.Controls.Add(Me.TableLayoutPanel3)
        Me.tp_globalstep.Controls.Add(Me.TableLayoutPanel1)
        Me.tp_globalstep.Location = New System.Drawing.Point(4, 22)
        Me.tp_globalstep.Name = "tp_globalstep"
        Me.tp_globalstep.Size = New System.Drawing.Size(1376, 576)
        Me.tp_globalstep.TabIndex = 2
        Me.tp_globalstep.Text = "Globale Step Reihenfolge"
        Me.tp_globalstep.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.BackColor = System.Drawing.Color.DimGray
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.L_Kname4, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label25, 0, 0)
        Me.TableLayoutPanel7.ForeColor = System.Drawing.Color.White
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(1040, 20)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(320, 50)
        Me.TableLayoutPanel7.TabIndex = 3
        '
        'L_Kname4
        '
        Me.L_Kname4.AutoSize = True
        Me.L_Kname4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_Kname4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Kname4.Location = New System.Drawing.Point(73, 0)
        Me.L_Kname4.Name = "L_Kname4"
        Me.L_Kname4.Size = New System.Drawing.Size(244, 50)
        Me.L_Kname4.TabIndex = 1
        Me.L_Kname4.Text = "Kamera" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 50)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "STEP"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.BackColor = System.Drawing.Color.DimGray
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.L_Kname3, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel6.ForeColor = System.Drawing.Color.White
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(700, 20)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(320, 50)
        Me.TableLayoutPanel6.TabIndex = 2
        '
        'L_Kname3
        '
        Me.L_Kname3.AutoSize = True
        Me.L_Kname3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_Kname3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Kname3.Location = New System.Drawing.Point(73, 0)
        Me.L_Kname3.Name = "L_Kname3"
        Me.L_Kname3.Size = New System.Drawing.Size(244, 50)
        Me.L_Kname3.TabIndex = 1
        Me.L_Kname3.Text = "Kamera" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 50)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "STEP"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.DimGray
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.L_Kname2, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel3.ForeColor = System.Drawing.Color.White
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(360, 20)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(320, 50)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'L_Kname2
        '
        Me.L_Kname2.AutoSize = True
        Me.L_Kname2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_Kname2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Kname2.Location = New System.Drawing.Point(73, 0)
        Me.L_Kname2.Name = "L_Kname2"
        Me.L_Kname2.Size = New System.Drawing.Size(244, 50)
        Me.L_Kname2.TabIndex = 1
        Me.L_Kname2.Text = "Kamera" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 50)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "STEP"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.DimGray
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.L_Kname1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(20, 20)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(320, 50)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'L_Kname1
        '
        Me.L_Kname1.AutoSize = True
        Me.L_Kname1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_Kname1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Kname1.Location = New System.Drawing.Point(73, 0)
        Me.L_Kname1.Name = "L_Kname1"
        Me.L_Kname1.Size = New System.Drawing.Size(244, 50)
        Me.L_Kname1.TabIndex = 1
        Me.L_Kname1.Text = "Kamera" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 50)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "STEP"
        '
        'tp_step_1_4
        '
        Me.tp_step_1_4.Location = New System.Drawing.Point(4, 22)
        Me.tp_step_1_4.Name = "tp_step_1_4"
        Me.tp_step_1_4.Size = New System.Drawing.Size(1376, 576)
        Me.tp_step_1_4.TabIndex = 4
        Me.tp_step_1_4.Text = "Individuelle Step Reihenfolge 1 - 4"
        Me.tp_step_1_4.UseVisualStyleBackColor = True
        '
        'tp_step_5_8
        '
        Me.tp_step_5_8.Location = New System.Drawing.Point(4, 22)
        Me.tp_step_5_8.Name = "tp_step_5_8"
        Me.tp_step_5_8.Size = New System.Drawing.Size(1376, 576)
        Me.tp_step_5_8.TabIndex = 5
        Me.tp_step_5_8.Text = "Individuelle Step Reihenfolge 5 - 8"
        Me.tp_step_5_8.UseVisualStyleBackColor = True
        '
        'tp_step_9_12
        '
        Me.tp_step_9_12.Location = New System.Drawing.Point(4, 22)
        Me.tp_step_9_12.Name = "tp_step_9_12"
        Me.tp_step_9_12.Size = New System.Drawing.Size(1376, 576)
        Me.tp_step_9_12.TabIndex = 6
        Me.tp_step_9_12.Text = "Individuelle Step Reihenfolge 9 - 12"
        Me.tp_step_9_12.UseVisualStyleBackColor = True
        '
        'tp_step_13_16
        '
        Me.tp_step_13_16.Location = New System.Drawing.Point(4, 22)
        Me.tp_step_13_16.Name = "tp_step_13_16"
        Me.tp_step_13_16.Size = New System.Drawing.Size(1376, 576)
        Me.tp_step_13_16.TabIndex = 7
        Me.tp_step_13_16.Text = "Individuelle Step Reihenfolge 13 - 16"
        Me.tp_step_13_16.UseVisualStyleBackColor = True
        '
        'tp_erweitert
        '
        Me.tp_erweitert.Controls.Add(Me.l_xvarable)
        Me.tp_erweitert.Controls.Add(Me.l_protokoll)
        Me.tp_erweitert.Controls.Add(Me.l_kamera_nr)
        Me.tp_erweitert.Controls.Add(Me.As_Kameradirekt3)
        Me.tp_erweitert.Controls.Add(Me.As_Kameradirekt2)
        Me.tp_erweitert.Controls.Add(Me.As_Kameradirekt1)
        Me.tp_erweitert.Controls.Add(Me.As_Kameradirekt4)
        Me.tp_erweitert.Controls.Add(Me.tb_direktprotokoll1)
        Me.tp_erweitert.Controls.Add(Me.tb_direktprotokoll2)
        Me.tp_erweitert.Controls.Add(Me.tb_direktprotokoll3)
        Me.tp_erweitert.Controls.Add(Me.tb_direktprotokoll4)
        Me.tp_erweitert.Location = New System.Drawing.Point(4, 22)
        Me.tp_erweitert.Name = "tp_erweitert"
        Me.tp_erweitert.Size = New System.Drawing.Size(1376, 576)
        Me.tp_erweitert.TabIndex = 8
        Me.tp_erweitert.Text = "Direktes Schalten"
        Me.tp_erweitert.UseVisualStyleBackColor = True
        '
        'l_xvarable
        '
        Me.l_xvarable.AutoSize = True
        Me.l_xvarable.Location = New System.Drawing.Point(37, 179)
        Me.l_xvarable.Name = "l_xvarable"
        Me.l_xvarable.Size = New System.Drawing.Size(185, 13)
        Me.l_xvarable.TabIndex = 10
        Me.l_xvarable.Text = "Eingabe von X Stellt eine Variable dar"
        '
        'l_protokoll
        '
        Me.l_protokoll.AutoSize = True
        Me.l_protokoll.Location = New System.Drawing.Point(136, 36)
        Me.l_protokoll.Name = "l_protokoll"
        Me.l_protokoll.Size = New System.Drawing.Size(48, 13)
        Me.l_protokoll.TabIndex = 1
        Me.l_protokoll.Text = "Protokoll"
        '
        'l_kamera_nr
        '
        Me.l_kamera_nr.AutoSize = True
        Me.l_kamera_nr.Location = New System.Drawing.Point(27, 36)
        Me.l_kamera_nr.Name = "l_kamera_nr"
        Me.l_kamera_nr.Size = New System.Drawing.Size(60, 13)
        Me.l_kamera_nr.TabIndex = 0
        Me.l_kamera_nr.Text = "Kamera Nr."
        '
        'As_Kameradirekt3
        '
        Me.As_Kameradirekt3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_Kameradirekt3.FormattingEnabled = True
        Me.As_Kameradirekt3.Location = New System.Drawing.Point(29, 110)
        Me.As_Kameradirekt3.Name = "As_Kameradirekt3"
        Me.As_Kameradirekt3.Size = New System.Drawing.Size(83, 21)
        Me.As_Kameradirekt3.TabIndex = 4
        '
        'As_Kameradirekt2
        '
        Me.As_Kameradirekt2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_Kameradirekt2.FormattingEnabled = True
        Me.As_Kameradirekt2.Location = New System.Drawing.Point(29, 84)
        Me.As_Kameradirekt2.Name = "As_Kameradirekt2"
        Me.As_Kameradirekt2.Size = New System.Drawing.Size(83, 21)
        Me.As_Kameradirekt2.TabIndex = 3
        '
        'As_Kameradirekt1
        '
        Me.As_Kameradirekt1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_Kameradirekt1.FormattingEnabled = True
        Me.As_Kameradirekt1.Location = New System.Drawing.Point(29, 57)
        Me.As_Kameradirekt1.Name = "As_Kameradirekt1"
        Me.As_Kameradirekt1.Size = New System.Drawing.Size(83, 21)
        Me.As_Kameradirekt1.TabIndex = 2
        '
        'As_Kameradirekt4
        '
        Me.As_Kameradirekt4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_Kameradirekt4.FormattingEnabled = True
        Me.As_Kameradirekt4.Location = New System.Drawing.Point(29, 137)
        Me.As_Kameradirekt4.Name = "As_Kameradirekt4"
        Me.As_Kameradirekt4.Size = New System.Drawing.Size(83, 21)
        Me.As_Kameradirekt4.TabIndex = 5
        '
        'tb_direktprotokoll1
        '
        Me.tb_direktprotokoll1.Location = New System.Drawing.Point(136, 57)
        Me.tb_direktprotokoll1.MaxLength = 8
        Me.tb_direktprotokoll1.Name = "tb_direktprotokoll1"
        Me.tb_direktprotokoll1.Size = New System.Drawing.Size(100, 20)
        Me.tb_direktprotokoll1.TabIndex = 6
        Me.tb_direktprotokoll1.Tag = "0"
        '
        'tb_direktprotokoll2
        '
        Me.tb_direktprotokoll2.Location = New System.Drawing.Point(136, 84)
        Me.tb_direktprotokoll2.MaxLength = 8
        Me.tb_direktprotokoll2.Name = "tb_direktprotokoll2"
        Me.tb_direktprotokoll2.Size = New System.Drawing.Size(100, 20)
        Me.tb_direktprotokoll2.TabIndex = 7
        Me.tb_direktprotokoll2.Tag = "1"
        '
        'tb_direktprotokoll3
        '
        Me.tb_direktprotokoll3.Location = New System.Drawing.Point(136, 110)
        Me.tb_direktprotokoll3.MaxLength = 8
        Me.tb_direktprotokoll3.Name = "tb_direktprotokoll3"
        Me.tb_direktprotokoll3.Size = New System.Drawing.Size(100, 20)
        Me.tb_direktprotokoll3.TabIndex = 8
        Me.tb_direktprotokoll3.Tag = "2"
        '
        'tb_direktprotokoll4
        '
        Me.tb_direktprotokoll4.Location = New System.Drawing.Point(136, 137)
        Me.tb_direktprotokoll4.MaxLength = 8
        Me.tb_direktprotokoll4.Name = "tb_direktprotokoll4"
        Me.tb_direktprotokoll4.Size = New System.Drawing.Size(100, 20)
        Me.tb_direktprotokoll4.TabIndex = 9
        Me.tb_direktprotokoll4.Tag = "3"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.As_combobox3, 1, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label5.Location = New System.Drawing.Point(3, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label5.Size = New System.Drawing.Size(94, 17)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Master, Kamera 1"
        '
        'As_combobox3
        '
        Me.As_combobox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox3.FormattingEnabled = True
        Me.As_combobox3.Location = New System.Drawing.Point(103, 23)
        Me.As_combobox3.Name = "As_combobox3"
        Me.As_combobox3.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox3.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label6.Location = New System.Drawing.Point(3, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label6.Size = New System.Drawing.Size(41, 5)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Master, Kamera 1"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.As_combobox10, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label12, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.As_combobox11, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label13, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.As_combobox12, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label14, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.As_combobox13, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label15, 0, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(16, 234)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 4
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(200, 110)
        Me.TableLayoutPanel4.TabIndex = 110
        '
        'As_combobox10
        '
        Me.As_combobox10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox10.FormattingEnabled = True
        Me.As_combobox10.Location = New System.Drawing.Point(103, 86)
        Me.As_combobox10.Name = "As_combobox10"
        Me.As_combobox10.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox10.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label12.Location = New System.Drawing.Point(3, 93)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label12.Size = New System.Drawing.Size(94, 17)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Slave 1, Kamera 4"
        '
        'As_combobox11
        '
        Me.As_combobox11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox11.FormattingEnabled = True
        Me.As_combobox11.Location = New System.Drawing.Point(103, 57)
        Me.As_combobox11.Name = "As_combobox11"
        Me.As_combobox11.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox11.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label13.Location = New System.Drawing.Point(3, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label13.Size = New System.Drawing.Size(94, 17)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Slave 1, Kamera 3"
        '
        'As_combobox12
        '
        Me.As_combobox12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox12.FormattingEnabled = True
        Me.As_combobox12.Location = New System.Drawing.Point(103, 30)
        Me.As_combobox12.Name = "As_combobox12"
        Me.As_combobox12.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox12.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label14.Location = New System.Drawing.Point(3, 37)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label14.Size = New System.Drawing.Size(94, 17)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Slave 1, Kamera 2"
        '
        'As_combobox13
        '
        Me.As_combobox13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox13.FormattingEnabled = True
        Me.As_combobox13.Location = New System.Drawing.Point(103, 3)
        Me.As_combobox13.Name = "As_combobox13"
        Me.As_combobox13.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox13.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label15.Location = New System.Drawing.Point(3, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label15.Size = New System.Drawing.Size(94, 17)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Slave 1, Kamera 1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label16.Location = New System.Drawing.Point(3, 442)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label16.Size = New System.Drawing.Size(90, 17)
        Me.Label16.TabIndex = 109
        Me.Label16.Text = "Master, Kamera 1"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.As_combobox14, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Label17, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.As_combobox15, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label18, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.As_combobox16, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label19, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.As_combobox17, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label20, 0, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(16, 125)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 4
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(200, 110)
        Me.TableLayoutPanel5.TabIndex = 108
        '
        'As_combobox14
        '
        Me.As_combobox14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox14.FormattingEnabled = True
        Me.As_combobox14.Location = New System.Drawing.Point(103, 86)
        Me.As_combobox14.Name = "As_combobox14"
        Me.As_combobox14.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox14.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label17.Location = New System.Drawing.Point(3, 93)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label17.Size = New System.Drawing.Size(94, 17)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Master, Kamera 4"
        '
        'As_combobox15
        '
        Me.As_combobox15.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox15.FormattingEnabled = True
        Me.As_combobox15.Location = New System.Drawing.Point(103, 57)
        Me.As_combobox15.Name = "As_combobox15"
        Me.As_combobox15.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox15.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label18.Location = New System.Drawing.Point(3, 64)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label18.Size = New System.Drawing.Size(94, 17)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Master, Kamera 3"
        '
        'As_combobox16
        '
        Me.As_combobox16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox16.FormattingEnabled = True
        Me.As_combobox16.Location = New System.Drawing.Point(103, 30)
        Me.As_combobox16.Name = "As_combobox16"
        Me.As_combobox16.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox16.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label19.Location = New System.Drawing.Point(3, 37)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label19.Size = New System.Drawing.Size(94, 17)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Master, Kamera 2"
        '
        'As_combobox17
        '
        Me.As_combobox17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox17.FormattingEnabled = True
        Me.As_combobox17.Location = New System.Drawing.Point(103, 3)
        Me.As_combobox17.Name = "As_combobox17"
        Me.As_combobox17.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox17.TabIndex = 0
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label20.Location = New System.Drawing.Point(3, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label20.Size = New System.Drawing.Size(94, 17)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Master, Kamera 1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Location = New System.Drawing.Point(513, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(118, 56)
        Me.GroupBox1.TabIndex = 107
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Version"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Harware: "
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Software: "
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(297, 26)
        Me.RichTextBox1.MaxLength = 1000
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox1.Size = New System.Drawing.Size(176, 69)
        Me.RichTextBox1.TabIndex = 106
        Me.RichTextBox1.Text = ""
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(294, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 13)
        Me.Label23.TabIndex = 105
        Me.Label23.Text = "Bemerkung:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(117, 26)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(149, 20)
        Me.TextBox1.TabIndex = 104
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(13, 29)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(72, 13)
        Me.Label24.TabIndex = 103
        Me.Label24.Text = "Bezeichnung:"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.As_combobox26, 1, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.Label32, 0, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.As_combobox27, 1, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.Label33, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.As_combobox28, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.Label34, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.As_combobox29, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label35, 0, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(16, 452)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 4
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(200, 110)
        Me.TableLayoutPanel8.TabIndex = 112
        '
        'As_combobox26
        '
        Me.As_combobox26.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox26.FormattingEnabled = True
        Me.As_combobox26.Location = New System.Drawing.Point(103, 86)
        Me.As_combobox26.Name = "As_combobox26"
        Me.As_combobox26.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox26.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label32.Location = New System.Drawing.Point(3, 93)
        Me.Label32.Name = "Label32"
        Me.Label32.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label32.Size = New System.Drawing.Size(94, 17)
        Me.Label32.TabIndex = 6
        Me.Label32.Text = "Slave 3, Kamera 4"
        '
        'As_combobox27
        '
        Me.As_combobox27.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox27.FormattingEnabled = True
        Me.As_combobox27.Location = New System.Drawing.Point(103, 57)
        Me.As_combobox27.Name = "As_combobox27"
        Me.As_combobox27.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox27.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label33.Location = New System.Drawing.Point(3, 64)
        Me.Label33.Name = "Label33"
        Me.Label33.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label33.Size = New System.Drawing.Size(94, 17)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Slave 3, Kamera 3"
        '
        'As_combobox28
        '
        Me.As_combobox28.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox28.FormattingEnabled = True
        Me.As_combobox28.Location = New System.Drawing.Point(103, 30)
        Me.As_combobox28.Name = "As_combobox28"
        Me.As_combobox28.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox28.TabIndex = 3
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label34.Location = New System.Drawing.Point(3, 37)
        Me.Label34.Name = "Label34"
        Me.Label34.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label34.Size = New System.Drawing.Size(94, 17)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Slave 3, Kamera 2"
        '
        'As_combobox29
        '
        Me.As_combobox29.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox29.FormattingEnabled = True
        Me.As_combobox29.Location = New System.Drawing.Point(103, 3)
        Me.As_combobox29.Name = "As_combobox29"
        Me.As_combobox29.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox29.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label35.Location = New System.Drawing.Point(3, 10)
        Me.Label35.Name = "Label35"
        Me.Label35.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label35.Size = New System.Drawing.Size(94, 17)
        Me.Label35.TabIndex = 1
        Me.Label35.Text = "Slave 3, Kamera 1"
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.As_combobox30, 1, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.Label36, 0, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.As_combobox31, 1, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.Label37, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.As_combobox32, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label40, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.As_combobox33, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label41, 0, 0)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(16, 343)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 4
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(200, 110)
        Me.TableLayoutPanel9.TabIndex = 111
        '
        'As_combobox30
        '
        Me.As_combobox30.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox30.FormattingEnabled = True
        Me.As_combobox30.Location = New System.Drawing.Point(103, 86)
        Me.As_combobox30.Name = "As_combobox30"
        Me.As_combobox30.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox30.TabIndex = 7
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label36.Location = New System.Drawing.Point(3, 93)
        Me.Label36.Name = "Label36"
        Me.Label36.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label36.Size = New System.Drawing.Size(94, 17)
        Me.Label36.TabIndex = 6
        Me.Label36.Text = "Slave 2, Kamera 4"
        '
        'As_combobox31
        '
        Me.As_combobox31.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox31.FormattingEnabled = True
        Me.As_combobox31.Location = New System.Drawing.Point(103, 57)
        Me.As_combobox31.Name = "As_combobox31"
        Me.As_combobox31.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox31.TabIndex = 5
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label37.Location = New System.Drawing.Point(3, 64)
        Me.Label37.Name = "Label37"
        Me.Label37.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label37.Size = New System.Drawing.Size(94, 17)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "Slave 2, Kamera 3"
        '
        'As_combobox32
        '
        Me.As_combobox32.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox32.FormattingEnabled = True
        Me.As_combobox32.Location = New System.Drawing.Point(103, 30)
        Me.As_combobox32.Name = "As_combobox32"
        Me.As_combobox32.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox32.TabIndex = 3
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label40.Location = New System.Drawing.Point(3, 37)
        Me.Label40.Name = "Label40"
        Me.Label40.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label40.Size = New System.Drawing.Size(94, 17)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "Slave 2, Kamera 2"
        '
        'As_combobox33
        '
        Me.As_combobox33.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox33.FormattingEnabled = True
        Me.As_combobox33.Location = New System.Drawing.Point(103, 3)
        Me.As_combobox33.Name = "As_combobox33"
        Me.As_combobox33.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox33.TabIndex = 0
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label41.Location = New System.Drawing.Point(3, 10)
        Me.Label41.Name = "Label41"
        Me.Label41.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label41.Size = New System.Drawing.Size(94, 17)
        Me.Label41.TabIndex = 1
        Me.Label41.Text = "Slave 2, Kamera 1"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.As_combobox34, 1, 3)
        Me.TableLayoutPanel10.Controls.Add(Me.Label42, 0, 3)
        Me.TableLayoutPanel10.Controls.Add(Me.As_combobox35, 1, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.Label43, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.As_combobox36, 1, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.Label44, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.As_combobox37, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label45, 0, 0)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(16, 234)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 4
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(200, 110)
        Me.TableLayoutPanel10.TabIndex = 110
        '
        'As_combobox34
        '
        Me.As_combobox34.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox34.FormattingEnabled = True
        Me.As_combobox34.Location = New System.Drawing.Point(103, 86)
        Me.As_combobox34.Name = "As_combobox34"
        Me.As_combobox34.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox34.TabIndex = 7
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label42.Location = New System.Drawing.Point(3, 93)
        Me.Label42.Name = "Label42"
        Me.Label42.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label42.Size = New System.Drawing.Size(94, 17)
        Me.Label42.TabIndex = 6
        Me.Label42.Text = "Slave 1, Kamera 4"
        '
        'As_combobox35
        '
        Me.As_combobox35.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox35.FormattingEnabled = True
        Me.As_combobox35.Location = New System.Drawing.Point(103, 57)
        Me.As_combobox35.Name = "As_combobox35"
        Me.As_combobox35.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox35.TabIndex = 5
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label43.Location = New System.Drawing.Point(3, 64)
        Me.Label43.Name = "Label43"
        Me.Label43.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label43.Size = New System.Drawing.Size(94, 17)
        Me.Label43.TabIndex = 4
        Me.Label43.Text = "Slave 1, Kamera 3"
        '
        'As_combobox36
        '
        Me.As_combobox36.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox36.FormattingEnabled = True
        Me.As_combobox36.Location = New System.Drawing.Point(103, 30)
        Me.As_combobox36.Name = "As_combobox36"
        Me.As_combobox36.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox36.TabIndex = 3
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label44.Location = New System.Drawing.Point(3, 37)
        Me.Label44.Name = "Label44"
        Me.Label44.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label44.Size = New System.Drawing.Size(94, 17)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "Slave 1, Kamera 2"
        '
        'As_combobox37
        '
        Me.As_combobox37.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox37.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox37.FormattingEnabled = True
        Me.As_combobox37.Location = New System.Drawing.Point(103, 3)
        Me.As_combobox37.Name = "As_combobox37"
        Me.As_combobox37.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox37.TabIndex = 0
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label45.Location = New System.Drawing.Point(3, 10)
        Me.Label45.Name = "Label45"
        Me.Label45.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label45.Size = New System.Drawing.Size(94, 17)
        Me.Label45.TabIndex = 1
        Me.Label45.Text = "Slave 1, Kamera 1"
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.As_combobox38, 1, 3)
        Me.TableLayoutPanel11.Controls.Add(Me.Label46, 0, 3)
        Me.TableLayoutPanel11.Controls.Add(Me.As_combobox39, 1, 2)
        Me.TableLayoutPanel11.Controls.Add(Me.Label47, 0, 2)
        Me.TableLayoutPanel11.Controls.Add(Me.As_combobox40, 1, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.Label48, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.As_combobox41, 1, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label49, 0, 0)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(16, 125)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 4
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(200, 110)
        Me.TableLayoutPanel11.TabIndex = 108
        '
        'As_combobox38
        '
        Me.As_combobox38.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox38.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox38.FormattingEnabled = True
        Me.As_combobox38.Location = New System.Drawing.Point(103, 86)
        Me.As_combobox38.Name = "As_combobox38"
        Me.As_combobox38.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox38.TabIndex = 7
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label46.Location = New System.Drawing.Point(3, 93)
        Me.Label46.Name = "Label46"
        Me.Label46.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label46.Size = New System.Drawing.Size(94, 17)
        Me.Label46.TabIndex = 6
        Me.Label46.Text = "Master, Kamera 4"
        '
        'As_combobox39
        '
        Me.As_combobox39.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox39.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox39.FormattingEnabled = True
        Me.As_combobox39.Location = New System.Drawing.Point(103, 57)
        Me.As_combobox39.Name = "As_combobox39"
        Me.As_combobox39.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox39.TabIndex = 5
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label47.Location = New System.Drawing.Point(3, 64)
        Me.Label47.Name = "Label47"
        Me.Label47.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label47.Size = New System.Drawing.Size(94, 17)
        Me.Label47.TabIndex = 4
        Me.Label47.Text = "Master, Kamera 3"
        '
        'As_combobox40
        '
        Me.As_combobox40.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox40.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox40.FormattingEnabled = True
        Me.As_combobox40.Location = New System.Drawing.Point(103, 30)
        Me.As_combobox40.Name = "As_combobox40"
        Me.As_combobox40.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox40.TabIndex = 3
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label48.Location = New System.Drawing.Point(3, 37)
        Me.Label48.Name = "Label48"
        Me.Label48.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label48.Size = New System.Drawing.Size(94, 17)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Master, Kamera 2"
        '
        'As_combobox41
        '
        Me.As_combobox41.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox41.FormattingEnabled = True
        Me.As_combobox41.Location = New System.Drawing.Point(103, 3)
        Me.As_combobox41.Name = "As_combobox41"
        Me.As_combobox41.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox41.TabIndex = 0
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label49.Location = New System.Drawing.Point(3, 10)
        Me.Label49.Name = "Label49"
        Me.Label49.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label49.Size = New System.Drawing.Size(94, 17)
        Me.Label49.TabIndex = 1
        Me.Label49.Text = "Master, Kamera 1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label50)
        Me.GroupBox2.Controls.Add(Me.Label51)
        Me.GroupBox2.Location = New System.Drawing.Point(513, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(118, 56)
        Me.GroupBox2.TabIndex = 107
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Version"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(6, 34)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(53, 13)
        Me.Label50.TabIndex = 1
        Me.Label50.Text = "Harware: "
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(6, 16)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(55, 13)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Software: "
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(297, 26)
        Me.RichTextBox2.MaxLength = 1000
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox2.Size = New System.Drawing.Size(176, 69)
        Me.RichTextBox2.TabIndex = 106
        Me.RichTextBox2.Text = ""
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(294, 10)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(64, 13)
        Me.Label52.TabIndex = 105
        Me.Label52.Text = "Bemerkung:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(117, 26)
        Me.TextBox2.MaxLength = 50
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(149, 20)
        Me.TextBox2.TabIndex = 104
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(13, 29)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(72, 13)
        Me.Label53.TabIndex = 103
        Me.Label53.Text = "Bezeichnung:"
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 2
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.As_combobox42, 1, 3)
        Me.TableLayoutPanel12.Controls.Add(Me.Label54, 0, 3)
        Me.TableLayoutPanel12.Controls.Add(Me.As_combobox43, 1, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.Label55, 0, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.As_combobox44, 1, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.Label56, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.As_combobox45, 1, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.Label57, 0, 0)
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(16, 452)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 4
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(200, 110)
        Me.TableLayoutPanel12.TabIndex = 112
        '
        'As_combobox42
        '
        Me.As_combobox42.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox42.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox42.FormattingEnabled = True
        Me.As_combobox42.Location = New System.Drawing.Point(103, 86)
        Me.As_combobox42.Name = "As_combobox42"
        Me.As_combobox42.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox42.TabIndex = 7
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label54.Location = New System.Drawing.Point(3, 93)
        Me.Label54.Name = "Label54"
        Me.Label54.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label54.Size = New System.Drawing.Size(94, 17)
        Me.Label54.TabIndex = 6
        Me.Label54.Text = "Slave 3, Kamera 4"
        '
        'As_combobox43
        '
        Me.As_combobox43.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox43.FormattingEnabled = True
        Me.As_combobox43.Location = New System.Drawing.Point(103, 57)
        Me.As_combobox43.Name = "As_combobox43"
        Me.As_combobox43.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox43.TabIndex = 5
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label55.Location = New System.Drawing.Point(3, 64)
        Me.Label55.Name = "Label55"
        Me.Label55.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label55.Size = New System.Drawing.Size(94, 17)
        Me.Label55.TabIndex = 4
        Me.Label55.Text = "Slave 3, Kamera 3"
        '
        'As_combobox44
        '
        Me.As_combobox44.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox44.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox44.FormattingEnabled = True
        Me.As_combobox44.Location = New System.Drawing.Point(103, 30)
        Me.As_combobox44.Name = "As_combobox44"
        Me.As_combobox44.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox44.TabIndex = 3
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label56.Location = New System.Drawing.Point(3, 37)
        Me.Label56.Name = "Label56"
        Me.Label56.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label56.Size = New System.Drawing.Size(94, 17)
        Me.Label56.TabIndex = 2
        Me.Label56.Text = "Slave 3, Kamera 2"
        '
        'As_combobox45
        '
        Me.As_combobox45.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox45.FormattingEnabled = True
        Me.As_combobox45.Location = New System.Drawing.Point(103, 3)
        Me.As_combobox45.Name = "As_combobox45"
        Me.As_combobox45.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox45.TabIndex = 0
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label57.Location = New System.Drawing.Point(3, 10)
        Me.Label57.Name = "Label57"
        Me.Label57.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label57.Size = New System.Drawing.Size(94, 17)
        Me.Label57.TabIndex = 1
        Me.Label57.Text = "Slave 3, Kamera 1"
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 2
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.As_combobox46, 1, 3)
        Me.TableLayoutPanel13.Controls.Add(Me.Label58, 0, 3)
        Me.TableLayoutPanel13.Controls.Add(Me.As_combobox47, 1, 2)
        Me.TableLayoutPanel13.Controls.Add(Me.Label59, 0, 2)
        Me.TableLayoutPanel13.Controls.Add(Me.As_combobox48, 1, 1)
        Me.TableLayoutPanel13.Controls.Add(Me.Label60, 0, 1)
        Me.TableLayoutPanel13.Controls.Add(Me.As_combobox49, 1, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Label61, 0, 0)
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(16, 343)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 4
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(200, 110)
        Me.TableLayoutPanel13.TabIndex = 111
        '
        'As_combobox46
        '
        Me.As_combobox46.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox46.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox46.FormattingEnabled = True
        Me.As_combobox46.Location = New System.Drawing.Point(103, 86)
        Me.As_combobox46.Name = "As_combobox46"
        Me.As_combobox46.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox46.TabIndex = 7
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label58.Location = New System.Drawing.Point(3, 93)
        Me.Label58.Name = "Label58"
        Me.Label58.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label58.Size = New System.Drawing.Size(94, 17)
        Me.Label58.TabIndex = 6
        Me.Label58.Text = "Slave 2, Kamera 4"
        '
        'As_combobox47
        '
        Me.As_combobox47.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox47.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox47.FormattingEnabled = True
        Me.As_combobox47.Location = New System.Drawing.Point(103, 57)
        Me.As_combobox47.Name = "As_combobox47"
        Me.As_combobox47.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox47.TabIndex = 5
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label59.Location = New System.Drawing.Point(3, 64)
        Me.Label59.Name = "Label59"
        Me.Label59.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label59.Size = New System.Drawing.Size(94, 17)
        Me.Label59.TabIndex = 4
        Me.Label59.Text = "Slave 2, Kamera 3"
        '
        'As_combobox48
        '
        Me.As_combobox48.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox48.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox48.FormattingEnabled = True
        Me.As_combobox48.Location = New System.Drawing.Point(103, 30)
        Me.As_combobox48.Name = "As_combobox48"
        Me.As_combobox48.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox48.TabIndex = 3
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label60.Location = New System.Drawing.Point(3, 37)
        Me.Label60.Name = "Label60"
        Me.Label60.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label60.Size = New System.Drawing.Size(94, 17)
        Me.Label60.TabIndex = 2
        Me.Label60.Text = "Slave 2, Kamera 2"
        '
        'As_combobox49
        '
        Me.As_combobox49.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox49.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox49.FormattingEnabled = True
        Me.As_combobox49.Location = New System.Drawing.Point(103, 3)
        Me.As_combobox49.Name = "As_combobox49"
        Me.As_combobox49.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox49.TabIndex = 0
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label61.Location = New System.Drawing.Point(3, 10)
        Me.Label61.Name = "Label61"
        Me.Label61.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label61.Size = New System.Drawing.Size(94, 17)
        Me.Label61.TabIndex = 1
        Me.Label61.Text = "Slave 2, Kamera 1"
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.ColumnCount = 2
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.As_combobox50, 1, 3)
        Me.TableLayoutPanel14.Controls.Add(Me.Label62, 0, 3)
        Me.TableLayoutPanel14.Controls.Add(Me.As_combobox51, 1, 2)
        Me.TableLayoutPanel14.Controls.Add(Me.Label63, 0, 2)
        Me.TableLayoutPanel14.Controls.Add(Me.As_combobox52, 1, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.Label64, 0, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.As_combobox53, 1, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Label65, 0, 0)
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(16, 234)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 4
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(200, 110)
        Me.TableLayoutPanel14.TabIndex = 110
        '
        'As_combobox50
        '
        Me.As_combobox50.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox50.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox50.FormattingEnabled = True
        Me.As_combobox50.Location = New System.Drawing.Point(103, 86)
        Me.As_combobox50.Name = "As_combobox50"
        Me.As_combobox50.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox50.TabIndex = 7
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label62.Location = New System.Drawing.Point(3, 93)
        Me.Label62.Name = "Label62"
        Me.Label62.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label62.Size = New System.Drawing.Size(94, 17)
        Me.Label62.TabIndex = 6
        Me.Label62.Text = "Slave 1, Kamera 4"
        '
        'As_combobox51
        '
        Me.As_combobox51.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox51.FormattingEnabled = True
        Me.As_combobox51.Location = New System.Drawing.Point(103, 57)
        Me.As_combobox51.Name = "As_combobox51"
        Me.As_combobox51.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox51.TabIndex = 5
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label63.Location = New System.Drawing.Point(3, 64)
        Me.Label63.Name = "Label63"
        Me.Label63.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label63.Size = New System.Drawing.Size(94, 17)
        Me.Label63.TabIndex = 4
        Me.Label63.Text = "Slave 1, Kamera 3"
        '
        'As_combobox52
        '
        Me.As_combobox52.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox52.FormattingEnabled = True
        Me.As_combobox52.Location = New System.Drawing.Point(103, 30)
        Me.As_combobox52.Name = "As_combobox52"
        Me.As_combobox52.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox52.TabIndex = 3
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label64.Location = New System.Drawing.Point(3, 37)
        Me.Label64.Name = "Label64"
        Me.Label64.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label64.Size = New System.Drawing.Size(94, 17)
        Me.Label64.TabIndex = 2
        Me.Label64.Text = "Slave 1, Kamera 2"
        '
        'As_combobox53
        '
        Me.As_combobox53.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox53.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox53.FormattingEnabled = True
        Me.As_combobox53.Location = New System.Drawing.Point(103, 3)
        Me.As_combobox53.Name = "As_combobox53"
        Me.As_combobox53.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox53.TabIndex = 0
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label65.Location = New System.Drawing.Point(3, 10)
        Me.Label65.Name = "Label65"
        Me.Label65.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label65.Size = New System.Drawing.Size(94, 17)
        Me.Label65.TabIndex = 1
        Me.Label65.Text = "Slave 1, Kamera 1"
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.ColumnCount = 2
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.As_combobox54, 1, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.Label66, 0, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.As_combobox55, 1, 2)
        Me.TableLayoutPanel15.Controls.Add(Me.Label67, 0, 2)
        Me.TableLayoutPanel15.Controls.Add(Me.As_combobox56, 1, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Label68, 0, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.As_combobox57, 1, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Label69, 0, 0)
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(16, 125)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 4
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(200, 110)
        Me.TableLayoutPanel15.TabIndex = 108
        '
        'As_combobox54
        '
        Me.As_combobox54.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox54.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox54.FormattingEnabled = True
        Me.As_combobox54.Location = New System.Drawing.Point(103, 86)
        Me.As_combobox54.Name = "As_combobox54"
        Me.As_combobox54.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox54.TabIndex = 7
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label66.Location = New System.Drawing.Point(3, 93)
        Me.Label66.Name = "Label66"
        Me.Label66.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label66.Size = New System.Drawing.Size(94, 17)
        Me.Label66.TabIndex = 6
        Me.Label66.Text = "Master, Kamera 4"
        '
        'As_combobox55
        '
        Me.As_combobox55.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox55.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox55.FormattingEnabled = True
        Me.As_combobox55.Location = New System.Drawing.Point(103, 57)
        Me.As_combobox55.Name = "As_combobox55"
        Me.As_combobox55.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox55.TabIndex = 5
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label67.Location = New System.Drawing.Point(3, 64)
        Me.Label67.Name = "Label67"
        Me.Label67.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label67.Size = New System.Drawing.Size(94, 17)
        Me.Label67.TabIndex = 4
        Me.Label67.Text = "Master, Kamera 3"
        '
        'As_combobox56
        '
        Me.As_combobox56.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox56.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox56.FormattingEnabled = True
        Me.As_combobox56.Location = New System.Drawing.Point(103, 30)
        Me.As_combobox56.Name = "As_combobox56"
        Me.As_combobox56.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox56.TabIndex = 3
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label68.Location = New System.Drawing.Point(3, 37)
        Me.Label68.Name = "Label68"
        Me.Label68.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label68.Size = New System.Drawing.Size(94, 17)
        Me.Label68.TabIndex = 2
        Me.Label68.Text = "Master, Kamera 2"
        '
        'As_combobox57
        '
        Me.As_combobox57.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.As_combobox57.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox57.FormattingEnabled = True
        Me.As_combobox57.Location = New System.Drawing.Point(103, 3)
        Me.As_combobox57.Name = "As_combobox57"
        Me.As_combobox57.Size = New System.Drawing.Size(94, 21)
        Me.As_combobox57.TabIndex = 0
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label69.Location = New System.Drawing.Point(3, 10)
        Me.Label69.Name = "Label69"
        Me.Label69.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Label69.Size = New System.Drawing.Size(94, 17)
        Me.Label69.TabIndex = 1
        Me.Label69.Text = "Master, Kamera 1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label70)
        Me.GroupBox3.Controls.Add(Me.Label71)
        Me.GroupBox3.Location = New System.Drawing.Point(513, 10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(118, 56)
        Me.GroupBox3.TabIndex = 107
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Version"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(6, 34)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(53, 13)
        Me.Label70.TabIndex = 1
        Me.Label70.Text = "Harware: "
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(6, 16)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(55, 13)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Software: "
        '
        'RichTextBox3
        '
        Me.RichTextBox3.Location = New System.Drawing.Point(297, 26)
        Me.RichTextBox3.MaxLength = 1000
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox3.Size = New System.Drawing.Size(176, 69)
        Me.RichTextBox3.TabIndex = 106
        Me.RichTextBox3.Text = ""
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(294, 10)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(64, 13)
        Me.Label72.TabIndex = 105
        Me.Label72.Text = "Bemerkung:"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(117, 26)
        Me.TextBox3.MaxLength = 50
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(149, 20)
        Me.TextBox3.TabIndex = 104
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label73.Location = New System.Drawing.Point(13, 29)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(72, 13)
        Me.Label73.TabIndex = 103
        Me.Label73.Text = "Bezeichnung:"
        '
        'dialog_fvu1401
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1384, 602)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_fvu1401"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_fvu1401"
        Me.TabControl1.ResumeLayout(False)
        Me.tp_allgemein.ResumeLayout(False)
        Me.tp_allgemein.PerformLayout()
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        Me.tp_parameter.ResumeLayout(False)
        Me.tp_parameter.PerformLayout()
        Me.tp_globalstep.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.tp_erweitert.ResumeLayout(False)
        Me.tp_erweitert.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
