Partial Class dialog_fbo1100
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabParameter = New System.Windows.Forms.TabPage()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.l_software = New System.Windows.Forms.Label()
        Me.cbox_typ = New System.Windows.Forms.ComboBox()
        Me.cb_StatusFehlerton = New System.Windows.Forms.CheckBox()
        Me.cb_StatusAufschaltton = New System.Windows.Forms.CheckBox()
        Me.cbox_APort_Schaltzeit = New System.Windows.Forms.ComboBox()
        Me.gb_Verbindungsaufbau = New System.Windows.Forms.GroupBox()
        Me.rb_verbindungsAufbau1 = New System.Windows.Forms.RadioButton()
        Me.rb_verbindungsAufbau2 = New System.Windows.Forms.RadioButton()
        Me.rb_verbindungsAufbau3 = New System.Windows.Forms.RadioButton()
        Me.gb_FormatTueroeffner = New System.Windows.Forms.GroupBox()
        Me.rb_StatusTOE_Laenge1 = New System.Windows.Forms.RadioButton()
        Me.rb_StatusTOE_Laenge2 = New System.Windows.Forms.RadioButton()
        Me.gb_Busschleife = New System.Windows.Forms.GroupBox()
        Me.rb_20ohm = New System.Windows.Forms.RadioButton()
        Me.rb_60ohm = New System.Windows.Forms.RadioButton()
        Me.gb_SprechzeitSteuern = New System.Windows.Forms.GroupBox()
        Me.rb_Sprechzeit1 = New System.Windows.Forms.RadioButton()
        Me.rb_Sprechzeit2 = New System.Windows.Forms.RadioButton()
        Me.cbox_Sprechzeit = New System.Windows.Forms.ComboBox()
        Me.l_sprechzeit = New System.Windows.Forms.Label()
        Me.l_typ = New System.Windows.Forms.Label()
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.l_AktorSchlatzeittaste = New System.Windows.Forms.Label()
        Me.TabTelefonSchnittstelle = New System.Windows.Forms.TabPage()
        Me.gb_AnrufBeimTKI = New System.Windows.Forms.GroupBox()
        Me.cbox_RufeUndZeit = New System.Windows.Forms.ComboBox()
        Me.gb_ReaktionNachBelegen = New System.Windows.Forms.GroupBox()
        Me.rb_RufannahmeFunktion1 = New System.Windows.Forms.RadioButton()
        Me.rb_RufannahmeFunktion2 = New System.Windows.Forms.RadioButton()
        Me.gb_PINCode = New System.Windows.Forms.GroupBox()
        Me.gb_EingangsPIN = New System.Windows.Forms.GroupBox()
        Me.rb_StatusEingangsPIN1 = New System.Windows.Forms.RadioButton()
        Me.rb_StatusEingangsPIN2 = New System.Windows.Forms.RadioButton()
        Me.tb_TKI_PinCode = New CymeLin.seriennummer()
        Me.l_PINCode = New System.Windows.Forms.Label()
        Me.l_AnzahlRufsignale = New System.Windows.Forms.Label()
        Me.gb_TastenfunktionenSprechen = New System.Windows.Forms.GroupBox()
        Me.comb_tueroeffnenMit = New System.Windows.Forms.ComboBox()
        Me.comb_LichtSchaltenMit = New System.Windows.Forms.ComboBox()
        Me.comb_BeendenMit = New System.Windows.Forms.ComboBox()
        Me.l_BeendenMit = New System.Windows.Forms.Label()
        Me.l_lichtSchaltenMit = New System.Windows.Forms.Label()
        Me.l_tueroeffnenMit = New System.Windows.Forms.Label()
        Me.gb_AnrufVomTKI = New System.Windows.Forms.GroupBox()
        Me.gb_Wahlarten = New System.Windows.Forms.GroupBox()
        Me.rb_ModeCTRL1b = New System.Windows.Forms.RadioButton()
        Me.rb_ModeCTRL0 = New System.Windows.Forms.RadioButton()
        Me.rb_ModeCTRL1a = New System.Windows.Forms.RadioButton()
        Me.tb_SN20bit_Parallel = New CymeLin.seriennummer()
        Me.b_ASIProgrammieren = New System.Windows.Forms.Button()
        Me.l_GeraeteSNZiffernmodus = New System.Windows.Forms.Label()
        Me.gb_Verbindungsstart = New System.Windows.Forms.GroupBox()
        Me.rb_ModeCTRL4 = New System.Windows.Forms.RadioButton()
        Me.rb_ModeCTRL3 = New System.Windows.Forms.RadioButton()
        Me.gb_tastenfunktionenAnruf = New System.Windows.Forms.GroupBox()
        Me.comb_anrufAnnehmenMit = New System.Windows.Forms.ComboBox()
        Me.l_anrufAnnehmenMit = New System.Windows.Forms.Label()
        Me.cbox_RufeUndZeit2 = New System.Windows.Forms.ComboBox()
        Me.gb_Amtstyp = New System.Windows.Forms.GroupBox()
        Me.rb_ModeCTRL6 = New System.Windows.Forms.RadioButton()
        Me.rb_ModeCTRL5 = New System.Windows.Forms.RadioButton()
        Me.rb_ModeCTRL2 = New System.Windows.Forms.RadioButton()
        Me.cbox_BelegenVerzoegerung = New System.Windows.Forms.ComboBox()
        Me.gb_ATInRuftonTimeout = New System.Windows.Forms.GroupBox()
        Me.rb_ATIn_RuftonTOut3 = New System.Windows.Forms.RadioButton()
        Me.rb_ATIn_RuftonTOut2 = New System.Windows.Forms.RadioButton()
        Me.rb_ATIn_RuftonTOut1 = New System.Windows.Forms.RadioButton()
        Me.gb_RuftonAustastung = New System.Windows.Forms.GroupBox()
        Me.rb_StatusRuftonaustastung2 = New System.Windows.Forms.RadioButton()
        Me.rb_StatusRuftonaustastung1 = New System.Windows.Forms.RadioButton()
        Me.gb_TKIKennton = New System.Windows.Forms.GroupBox()
        Me.rb_StatusTKI_KenntonSenden2 = New System.Windows.Forms.RadioButton()
        Me.rb_StatusTKI_KenntonSenden1 = New System.Windows.Forms.RadioButton()
        Me.l_VerzoegerungNachTuerruf = New System.Windows.Forms.Label()
        Me.l_WartenBisWahlart = New System.Windows.Forms.Label()
        Me.gb_BesetzttonErkennung = New System.Windows.Forms.GroupBox()
        Me.cb_AnzElemente = New System.Windows.Forms.ComboBox()
        Me.cb_Bewertung = New System.Windows.Forms.ComboBox()
        Me.l_Bewertung = New System.Windows.Forms.Label()
        Me.l_AnzElemente = New System.Windows.Forms.Label()
        Me.TabWahlspeicher = New System.Windows.Forms.TabPage()
        Me.gb_Amtskennziffer = New System.Windows.Forms.GroupBox()
        Me.gb_AmtskennzifferVorDerWahlziffer = New System.Windows.Forms.GroupBox()
        Me.rb_WahlspeicherAKZ1 = New System.Windows.Forms.RadioButton()
        Me.rb_WahlspeicherAKZ2 = New System.Windows.Forms.RadioButton()
        Me.rb_WahlspeicherAKZ3 = New System.Windows.Forms.RadioButton()
        Me.rb_WahlspeicherAKZ4 = New System.Windows.Forms.RadioButton()
        Me.rb_WahlspeicherAKZ5 = New System.Windows.Forms.RadioButton()
        Me.rb_WahlspeicherAKZ6 = New System.Windows.Forms.RadioButton()
        Me.rb_WahlspeicherAKZ7 = New System.Windows.Forms.RadioButton()
        Me.cbox_WahlspeicherAKZ = New System.Windows.Forms.ComboBox()
        Me.l_WahlspeicherAKZ = New System.Windows.Forms.Label()
        Me.comb_BlkNummer = New System.Windows.Forms.ComboBox()
        Me.l_Blocknummer = New System.Windows.Forms.Label()
        Me.l_AktorSchaltzeit = New System.Windows.Forms.Label()
        Me.l_TOEAutomatik = New System.Windows.Forms.Label()
        Me.l_Rufzeit = New System.Windows.Forms.Label()
        Me.l_WahlspeicherNachtbetrieb = New System.Windows.Forms.Label()
        Me.l_NachfolgenderWahlspeicher = New System.Windows.Forms.Label()
        Me.l_Telefonnummer = New System.Windows.Forms.Label()
        Me.l_SNzumWahlspeicher = New System.Windows.Forms.Label()
        Me.l_Wahlspeichernummer = New System.Windows.Forms.Label()
        Me.l_Bezeichnung = New System.Windows.Forms.Label()
        Me.TabSensor = New System.Windows.Forms.TabPage()
        Me.gb_Sensorfunktion = New System.Windows.Forms.GroupBox()
        Me.rb_SensorModeCTRL1 = New System.Windows.Forms.RadioButton()
        Me.rb_SensorModeCTRL2 = New System.Windows.Forms.RadioButton()
        Me.cbox_EPort_AS_Adresse = New CymeLin.as_combobox()
        Me.rb_SensorModeCTRL3 = New System.Windows.Forms.RadioButton()
        Me.rb_SensorModeCTRL4 = New System.Windows.Forms.RadioButton()
        Me.l_EPort_AS_Adresse = New System.Windows.Forms.Label()
        Me.cbox_EPort_WMEM_Nummer = New System.Windows.Forms.ComboBox()
        Me.gb_WahlspeicherSensor = New System.Windows.Forms.GroupBox()
        Me.l_AktorSchaltzeit_Sensor = New System.Windows.Forms.Label()
        Me.l_TOEAutomatik_Sensor = New System.Windows.Forms.Label()
        Me.l_Rufzeit_Sensor = New System.Windows.Forms.Label()
        Me.l_WahlspeicherNachtbetrieb_Sensor = New System.Windows.Forms.Label()
        Me.l_NachfolgenderWahlspeicher_Sensor = New System.Windows.Forms.Label()
        Me.l_Telefonnummer_Sensor = New System.Windows.Forms.Label()
        Me.l_bezeichnung_Sensor = New System.Windows.Forms.Label()
        Me.l_EPort_WMEM_Nummer = New System.Windows.Forms.Label()
        Me.TabInternrufe = New System.Windows.Forms.TabPage()
        Me.gb_InternrufeZumTKI = New System.Windows.Forms.GroupBox()
        Me.rb_StatusInternrufe1 = New System.Windows.Forms.RadioButton()
        Me.rb_StatusInternrufe2 = New System.Windows.Forms.RadioButton()
        Me.rb_StatusInternrufe3 = New System.Windows.Forms.RadioButton()
        Me.gb_InternrufeVomTKI = New System.Windows.Forms.GroupBox()
        Me.cb_InternSN1 = New System.Windows.Forms.CheckBox()
        Me.tb_BezeichnungInternSN1 = New System.Windows.Forms.TextBox()
        Me.tb_InternSN1 = New CymeLin.seriennummer()
        Me.cb_InternSN2 = New System.Windows.Forms.CheckBox()
        Me.tb_BezeichnungInternSN2 = New System.Windows.Forms.TextBox()
        Me.tb_InternSN2 = New CymeLin.seriennummer()
        Me.cb_InternSN3 = New System.Windows.Forms.CheckBox()
        Me.tb_BezeichnungInternSN3 = New System.Windows.Forms.TextBox()
        Me.tb_InternSN3 = New CymeLin.seriennummer()
        Me.l_aktiv = New System.Windows.Forms.Label()
        Me.l_Taste6 = New System.Windows.Forms.Label()
        Me.l_SN = New System.Windows.Forms.Label()
        Me.l_Taste5 = New System.Windows.Forms.Label()
        Me.l_Taste4 = New System.Windows.Forms.Label()
        Me.l_Bezeichnung_Internrufe = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.TabControl1.SuspendLayout()
        Me.TabParameter.SuspendLayout()
        Me.gb_version.SuspendLayout()
        Me.gb_Verbindungsaufbau.SuspendLayout()
        Me.gb_FormatTueroeffner.SuspendLayout()
        Me.gb_Busschleife.SuspendLayout()
        Me.gb_SprechzeitSteuern.SuspendLayout()
        Me.TabTelefonSchnittstelle.SuspendLayout()
        Me.gb_AnrufBeimTKI.SuspendLayout()
        Me.gb_ReaktionNachBelegen.SuspendLayout()
        Me.gb_PINCode.SuspendLayout()
        Me.gb_EingangsPIN.SuspendLayout()
        Me.gb_TastenfunktionenSprechen.SuspendLayout()
        Me.gb_AnrufVomTKI.SuspendLayout()
        Me.gb_Wahlarten.SuspendLayout()
        Me.gb_Verbindungsstart.SuspendLayout()
        Me.gb_tastenfunktionenAnruf.SuspendLayout()
        Me.gb_Amtstyp.SuspendLayout()
        Me.gb_ATInRuftonTimeout.SuspendLayout()
        Me.gb_RuftonAustastung.SuspendLayout()
        Me.gb_TKIKennton.SuspendLayout()
        Me.gb_BesetzttonErkennung.SuspendLayout()
        Me.TabWahlspeicher.SuspendLayout()
        Me.gb_Amtskennziffer.SuspendLayout()
        Me.gb_AmtskennzifferVorDerWahlziffer.SuspendLayout()
        Me.TabSensor.SuspendLayout()
        Me.gb_Sensorfunktion.SuspendLayout()
        Me.gb_WahlspeicherSensor.SuspendLayout()
        Me.TabInternrufe.SuspendLayout()
        Me.gb_InternrufeZumTKI.SuspendLayout()
        Me.gb_InternrufeVomTKI.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabParameter)
        Me.TabControl1.Controls.Add(Me.TabTelefonSchnittstelle)
        Me.TabControl1.Controls.Add(Me.TabWahlspeicher)
        Me.TabControl1.Controls.Add(Me.TabSensor)
        Me.TabControl1.Controls.Add(Me.TabInternrufe)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1595, 794)
        Me.TabControl1.TabIndex = 0
        '
        'TabParameter
        '
        Me.TabParameter.AutoScroll = True
        Me.TabParameter.BackColor = System.Drawing.SystemColors.Control
        Me.TabParameter.Controls.Add(Me.gb_version)
        Me.TabParameter.Controls.Add(Me.cbox_typ)
        Me.TabParameter.Controls.Add(Me.cb_StatusFehlerton)
        Me.TabParameter.Controls.Add(Me.cb_StatusAufschaltton)
        Me.TabParameter.Controls.Add(Me.cbox_APort_Schaltzeit)
        Me.TabParameter.Controls.Add(Me.gb_Verbindungsaufbau)
        Me.TabParameter.Controls.Add(Me.gb_FormatTueroeffner)
        Me.TabParameter.Controls.Add(Me.gb_Busschleife)
        Me.TabParameter.Controls.Add(Me.gb_SprechzeitSteuern)
        Me.TabParameter.Controls.Add(Me.l_typ)
        Me.TabParameter.Controls.Add(Me.tb_bemerkung)
        Me.TabParameter.Controls.Add(Me.Label6)
        Me.TabParameter.Controls.Add(Me.tb_bezeichnung)
        Me.TabParameter.Controls.Add(Me.Label5)
        Me.TabParameter.Controls.Add(Me.l_AktorSchlatzeittaste)
        Me.TabParameter.Location = New System.Drawing.Point(4, 25)
        Me.TabParameter.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabParameter.Name = "TabParameter"
        Me.TabParameter.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabParameter.Size = New System.Drawing.Size(1587, 765)
        Me.TabParameter.TabIndex = 0
        Me.TabParameter.Text = "Parameter"
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(449, 16)
        Me.gb_version.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_version.Size = New System.Drawing.Size(157, 69)
        Me.gb_version.TabIndex = 168
        Me.gb_version.TabStop = False
        Me.gb_version.Text = "Version"
        '
        'l_hardware
        '
        Me.l_hardware.AutoSize = True
        Me.l_hardware.Location = New System.Drawing.Point(8, 42)
        Me.l_hardware.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_hardware.Name = "l_hardware"
        Me.l_hardware.Size = New System.Drawing.Size(69, 17)
        Me.l_hardware.TabIndex = 1
        Me.l_hardware.Text = "Harware: "
        '
        'l_software
        '
        Me.l_software.AutoSize = True
        Me.l_software.Location = New System.Drawing.Point(8, 20)
        Me.l_software.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_software.Name = "l_software"
        Me.l_software.Size = New System.Drawing.Size(71, 17)
        Me.l_software.TabIndex = 0
        Me.l_software.Text = "Software: "
        '
        'cbox_typ
        '
        Me.cbox_typ.FormattingEnabled = True
        Me.cbox_typ.Items.AddRange(New Object() {"4", "16", "32", "64"})
        Me.cbox_typ.Location = New System.Drawing.Point(528, 92)
        Me.cbox_typ.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbox_typ.Name = "cbox_typ"
        Me.cbox_typ.Size = New System.Drawing.Size(73, 24)
        Me.cbox_typ.TabIndex = 167
        '
        'cb_StatusFehlerton
        '
        Me.cb_StatusFehlerton.AutoSize = True
        Me.cb_StatusFehlerton.Location = New System.Drawing.Point(43, 113)
        Me.cb_StatusFehlerton.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cb_StatusFehlerton.Name = "cb_StatusFehlerton"
        Me.cb_StatusFehlerton.Size = New System.Drawing.Size(145, 21)
        Me.cb_StatusFehlerton.TabIndex = 3
        Me.cb_StatusFehlerton.Text = "Fehlertonausgabe"
        Me.cb_StatusFehlerton.UseVisualStyleBackColor = True
        '
        'cb_StatusAufschaltton
        '
        Me.cb_StatusAufschaltton.AutoSize = True
        Me.cb_StatusAufschaltton.Location = New System.Drawing.Point(43, 154)
        Me.cb_StatusAufschaltton.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cb_StatusAufschaltton.Name = "cb_StatusAufschaltton"
        Me.cb_StatusAufschaltton.Size = New System.Drawing.Size(150, 21)
        Me.cb_StatusAufschaltton.TabIndex = 4
        Me.cb_StatusAufschaltton.Text = "Aufschaltton an AS"
        Me.cb_StatusAufschaltton.UseVisualStyleBackColor = True
        '
        'cbox_APort_Schaltzeit
        '
        Me.cbox_APort_Schaltzeit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_APort_Schaltzeit.FormattingEnabled = True
        Me.cbox_APort_Schaltzeit.Location = New System.Drawing.Point(307, 631)
        Me.cbox_APort_Schaltzeit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbox_APort_Schaltzeit.Name = "cbox_APort_Schaltzeit"
        Me.cbox_APort_Schaltzeit.Size = New System.Drawing.Size(107, 24)
        Me.cbox_APort_Schaltzeit.TabIndex = 8
        '
        'gb_Verbindungsaufbau
        '
        Me.gb_Verbindungsaufbau.Controls.Add(Me.rb_verbindungsAufbau1)
        Me.gb_Verbindungsaufbau.Controls.Add(Me.rb_verbindungsAufbau2)
        Me.gb_Verbindungsaufbau.Controls.Add(Me.rb_verbindungsAufbau3)
        Me.gb_Verbindungsaufbau.Location = New System.Drawing.Point(37, 214)
        Me.gb_Verbindungsaufbau.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Verbindungsaufbau.Name = "gb_Verbindungsaufbau"
        Me.gb_Verbindungsaufbau.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Verbindungsaufbau.Size = New System.Drawing.Size(353, 143)
        Me.gb_Verbindungsaufbau.TabIndex = 5
        Me.gb_Verbindungsaufbau.TabStop = False
        Me.gb_Verbindungsaufbau.Text = "Priorität"
        '
        'rb_verbindungsAufbau1
        '
        Me.rb_verbindungsAufbau1.AutoSize = True
        Me.rb_verbindungsAufbau1.Location = New System.Drawing.Point(28, 34)
        Me.rb_verbindungsAufbau1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_verbindungsAufbau1.Name = "rb_verbindungsAufbau1"
        Me.rb_verbindungsAufbau1.Size = New System.Drawing.Size(133, 21)
        Me.rb_verbindungsAufbau1.TabIndex = 0
        Me.rb_verbindungsAufbau1.Text = "niedrige Priorität"
        Me.rb_verbindungsAufbau1.UseVisualStyleBackColor = True
        '
        'rb_verbindungsAufbau2
        '
        Me.rb_verbindungsAufbau2.AutoSize = True
        Me.rb_verbindungsAufbau2.Location = New System.Drawing.Point(28, 63)
        Me.rb_verbindungsAufbau2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_verbindungsAufbau2.Name = "rb_verbindungsAufbau2"
        Me.rb_verbindungsAufbau2.Size = New System.Drawing.Size(128, 21)
        Me.rb_verbindungsAufbau2.TabIndex = 1
        Me.rb_verbindungsAufbau2.Text = "mittlere Priorität"
        Me.rb_verbindungsAufbau2.UseVisualStyleBackColor = True
        '
        'rb_verbindungsAufbau3
        '
        Me.rb_verbindungsAufbau3.AutoSize = True
        Me.rb_verbindungsAufbau3.Location = New System.Drawing.Point(28, 91)
        Me.rb_verbindungsAufbau3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_verbindungsAufbau3.Name = "rb_verbindungsAufbau3"
        Me.rb_verbindungsAufbau3.Size = New System.Drawing.Size(114, 21)
        Me.rb_verbindungsAufbau3.TabIndex = 2
        Me.rb_verbindungsAufbau3.Text = "hohe Priorität"
        Me.rb_verbindungsAufbau3.UseVisualStyleBackColor = True
        '
        'gb_FormatTueroeffner
        '
        Me.gb_FormatTueroeffner.Controls.Add(Me.rb_StatusTOE_Laenge1)
        Me.gb_FormatTueroeffner.Controls.Add(Me.rb_StatusTOE_Laenge2)
        Me.gb_FormatTueroeffner.Location = New System.Drawing.Point(37, 380)
        Me.gb_FormatTueroeffner.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_FormatTueroeffner.Name = "gb_FormatTueroeffner"
        Me.gb_FormatTueroeffner.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_FormatTueroeffner.Size = New System.Drawing.Size(243, 101)
        Me.gb_FormatTueroeffner.TabIndex = 6
        Me.gb_FormatTueroeffner.TabStop = False
        Me.gb_FormatTueroeffner.Text = "Format Türöffner Kommando"
        '
        'rb_StatusTOE_Laenge1
        '
        Me.rb_StatusTOE_Laenge1.AutoSize = True
        Me.rb_StatusTOE_Laenge1.Location = New System.Drawing.Point(28, 37)
        Me.rb_StatusTOE_Laenge1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_StatusTOE_Laenge1.Name = "rb_StatusTOE_Laenge1"
        Me.rb_StatusTOE_Laenge1.Size = New System.Drawing.Size(99, 21)
        Me.rb_StatusTOE_Laenge1.TabIndex = 0
        Me.rb_StatusTOE_Laenge1.Text = "16 bit, kurz"
        Me.rb_StatusTOE_Laenge1.UseVisualStyleBackColor = True
        '
        'rb_StatusTOE_Laenge2
        '
        Me.rb_StatusTOE_Laenge2.AutoSize = True
        Me.rb_StatusTOE_Laenge2.Location = New System.Drawing.Point(28, 65)
        Me.rb_StatusTOE_Laenge2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_StatusTOE_Laenge2.Name = "rb_StatusTOE_Laenge2"
        Me.rb_StatusTOE_Laenge2.Size = New System.Drawing.Size(99, 21)
        Me.rb_StatusTOE_Laenge2.TabIndex = 1
        Me.rb_StatusTOE_Laenge2.Text = "32 bit, lang"
        Me.rb_StatusTOE_Laenge2.UseVisualStyleBackColor = True
        '
        'gb_Busschleife
        '
        Me.gb_Busschleife.Controls.Add(Me.rb_20ohm)
        Me.gb_Busschleife.Controls.Add(Me.rb_60ohm)
        Me.gb_Busschleife.Location = New System.Drawing.Point(37, 502)
        Me.gb_Busschleife.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Busschleife.Name = "gb_Busschleife"
        Me.gb_Busschleife.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Busschleife.Size = New System.Drawing.Size(243, 101)
        Me.gb_Busschleife.TabIndex = 169
        Me.gb_Busschleife.TabStop = False
        Me.gb_Busschleife.Text = "Bus Schleife"
        '
        'rb_20ohm
        '
        Me.rb_20ohm.AutoSize = True
        Me.rb_20ohm.Location = New System.Drawing.Point(28, 37)
        Me.rb_20ohm.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_20ohm.Name = "rb_20ohm"
        Me.rb_20ohm.Size = New System.Drawing.Size(130, 21)
        Me.rb_20ohm.TabIndex = 0
        Me.rb_20ohm.Text = "20 Ohm, normal"
        Me.rb_20ohm.UseVisualStyleBackColor = True
        '
        'rb_60ohm
        '
        Me.rb_60ohm.AutoSize = True
        Me.rb_60ohm.Location = New System.Drawing.Point(28, 65)
        Me.rb_60ohm.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_60ohm.Name = "rb_60ohm"
        Me.rb_60ohm.Size = New System.Drawing.Size(114, 21)
        Me.rb_60ohm.TabIndex = 1
        Me.rb_60ohm.Text = "60 Ohm, lang"
        Me.rb_60ohm.UseVisualStyleBackColor = True
        '
        'gb_SprechzeitSteuern
        '
        Me.gb_SprechzeitSteuern.Controls.Add(Me.rb_Sprechzeit1)
        Me.gb_SprechzeitSteuern.Controls.Add(Me.rb_Sprechzeit2)
        Me.gb_SprechzeitSteuern.Controls.Add(Me.cbox_Sprechzeit)
        Me.gb_SprechzeitSteuern.Controls.Add(Me.l_sprechzeit)
        Me.gb_SprechzeitSteuern.Location = New System.Drawing.Point(435, 217)
        Me.gb_SprechzeitSteuern.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_SprechzeitSteuern.Name = "gb_SprechzeitSteuern"
        Me.gb_SprechzeitSteuern.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_SprechzeitSteuern.Size = New System.Drawing.Size(299, 165)
        Me.gb_SprechzeitSteuern.TabIndex = 9
        Me.gb_SprechzeitSteuern.TabStop = False
        Me.gb_SprechzeitSteuern.Text = "Sprechzeit steuern"
        '
        'rb_Sprechzeit1
        '
        Me.rb_Sprechzeit1.AutoSize = True
        Me.rb_Sprechzeit1.Location = New System.Drawing.Point(31, 34)
        Me.rb_Sprechzeit1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_Sprechzeit1.Name = "rb_Sprechzeit1"
        Me.rb_Sprechzeit1.Size = New System.Drawing.Size(101, 21)
        Me.rb_Sprechzeit1.TabIndex = 10
        Me.rb_Sprechzeit1.Text = "unbegrenzt"
        Me.rb_Sprechzeit1.UseVisualStyleBackColor = True
        '
        'rb_Sprechzeit2
        '
        Me.rb_Sprechzeit2.AutoSize = True
        Me.rb_Sprechzeit2.Location = New System.Drawing.Point(31, 63)
        Me.rb_Sprechzeit2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_Sprechzeit2.Name = "rb_Sprechzeit2"
        Me.rb_Sprechzeit2.Size = New System.Drawing.Size(136, 21)
        Me.rb_Sprechzeit2.TabIndex = 11
        Me.rb_Sprechzeit2.Text = "benutzerdefiniert"
        Me.rb_Sprechzeit2.UseVisualStyleBackColor = True
        '
        'cbox_Sprechzeit
        '
        Me.cbox_Sprechzeit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_Sprechzeit.FormattingEnabled = True
        Me.cbox_Sprechzeit.Items.AddRange(New Object() {"10 sec.", "20 sec.", "30 sec.", "40 sec.", "50 sec.", "60 sec.", "70 sec.", "80 sec.", "90 sec.", "120 sec.", "180 sec.", "240 sec.", "300 sec.", "360 sec.", "420 sec.", "480 sec.", "540  sec."})
        Me.cbox_Sprechzeit.Location = New System.Drawing.Point(156, 103)
        Me.cbox_Sprechzeit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbox_Sprechzeit.Name = "cbox_Sprechzeit"
        Me.cbox_Sprechzeit.Size = New System.Drawing.Size(87, 24)
        Me.cbox_Sprechzeit.TabIndex = 9
        '
        'l_sprechzeit
        '
        Me.l_sprechzeit.Location = New System.Drawing.Point(27, 107)
        Me.l_sprechzeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_sprechzeit.Name = "l_sprechzeit"
        Me.l_sprechzeit.Size = New System.Drawing.Size(121, 54)
        Me.l_sprechzeit.TabIndex = 8
        Me.l_sprechzeit.Text = "Sprechzeit"
        '
        'l_typ
        '
        Me.l_typ.AutoSize = True
        Me.l_typ.Location = New System.Drawing.Point(445, 96)
        Me.l_typ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_typ.Name = "l_typ"
        Me.l_typ.Size = New System.Drawing.Size(36, 17)
        Me.l_typ.TabIndex = 166
        Me.l_typ.Text = "Typ:"
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(449, 441)
        Me.tb_bemerkung.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tb_bemerkung.MaxLength = 1000
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(233, 117)
        Me.tb_bemerkung.TabIndex = 163
        Me.tb_bemerkung.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(445, 421)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 17)
        Me.Label6.TabIndex = 165
        Me.Label6.Text = "Bemerkung :"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(165, 21)
        Me.tb_bezeichnung.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tb_bezeichnung.MaxLength = 50
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(160, 22)
        Me.tb_bezeichnung.TabIndex = 162
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(39, 25)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 17)
        Me.Label5.TabIndex = 164
        Me.Label5.Text = "Bezeichnung:"
        '
        'l_AktorSchlatzeittaste
        '
        Me.l_AktorSchlatzeittaste.Location = New System.Drawing.Point(39, 635)
        Me.l_AktorSchlatzeittaste.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_AktorSchlatzeittaste.Name = "l_AktorSchlatzeittaste"
        Me.l_AktorSchlatzeittaste.Size = New System.Drawing.Size(241, 49)
        Me.l_AktorSchlatzeittaste.TabIndex = 7
        Me.l_AktorSchlatzeittaste.Text = "Aktor Schaltzeit **-Taste"
        '
        'TabTelefonSchnittstelle
        '
        Me.TabTelefonSchnittstelle.AutoScroll = True
        Me.TabTelefonSchnittstelle.BackColor = System.Drawing.SystemColors.Control
        Me.TabTelefonSchnittstelle.Controls.Add(Me.gb_AnrufBeimTKI)
        Me.TabTelefonSchnittstelle.Controls.Add(Me.gb_TastenfunktionenSprechen)
        Me.TabTelefonSchnittstelle.Controls.Add(Me.gb_AnrufVomTKI)
        Me.TabTelefonSchnittstelle.Location = New System.Drawing.Point(4, 25)
        Me.TabTelefonSchnittstelle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabTelefonSchnittstelle.Name = "TabTelefonSchnittstelle"
        Me.TabTelefonSchnittstelle.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabTelefonSchnittstelle.Size = New System.Drawing.Size(1587, 765)
        Me.TabTelefonSchnittstelle.TabIndex = 1
        Me.TabTelefonSchnittstelle.Text = "Telefon Schnittstelle"
        '
        'gb_AnrufBeimTKI
        '
        Me.gb_AnrufBeimTKI.Controls.Add(Me.cbox_RufeUndZeit)
        Me.gb_AnrufBeimTKI.Controls.Add(Me.gb_ReaktionNachBelegen)
        Me.gb_AnrufBeimTKI.Controls.Add(Me.gb_PINCode)
        Me.gb_AnrufBeimTKI.Controls.Add(Me.l_AnzahlRufsignale)
        Me.gb_AnrufBeimTKI.Location = New System.Drawing.Point(27, 41)
        Me.gb_AnrufBeimTKI.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_AnrufBeimTKI.Name = "gb_AnrufBeimTKI"
        Me.gb_AnrufBeimTKI.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_AnrufBeimTKI.Size = New System.Drawing.Size(439, 415)
        Me.gb_AnrufBeimTKI.TabIndex = 0
        Me.gb_AnrufBeimTKI.TabStop = False
        Me.gb_AnrufBeimTKI.Text = "Anruf beim TKI"
        '
        'cbox_RufeUndZeit
        '
        Me.cbox_RufeUndZeit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_RufeUndZeit.FormattingEnabled = True
        Me.cbox_RufeUndZeit.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cbox_RufeUndZeit.Location = New System.Drawing.Point(291, 31)
        Me.cbox_RufeUndZeit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbox_RufeUndZeit.Name = "cbox_RufeUndZeit"
        Me.cbox_RufeUndZeit.Size = New System.Drawing.Size(75, 24)
        Me.cbox_RufeUndZeit.TabIndex = 1
        '
        'gb_ReaktionNachBelegen
        '
        Me.gb_ReaktionNachBelegen.Controls.Add(Me.rb_RufannahmeFunktion1)
        Me.gb_ReaktionNachBelegen.Controls.Add(Me.rb_RufannahmeFunktion2)
        Me.gb_ReaktionNachBelegen.Location = New System.Drawing.Point(27, 91)
        Me.gb_ReaktionNachBelegen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_ReaktionNachBelegen.Name = "gb_ReaktionNachBelegen"
        Me.gb_ReaktionNachBelegen.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_ReaktionNachBelegen.Size = New System.Drawing.Size(249, 90)
        Me.gb_ReaktionNachBelegen.TabIndex = 2
        Me.gb_ReaktionNachBelegen.TabStop = False
        Me.gb_ReaktionNachBelegen.Text = "Reaktion nach Belegen"
        '
        'rb_RufannahmeFunktion1
        '
        Me.rb_RufannahmeFunktion1.AutoSize = True
        Me.rb_RufannahmeFunktion1.Location = New System.Drawing.Point(23, 23)
        Me.rb_RufannahmeFunktion1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_RufannahmeFunktion1.Name = "rb_RufannahmeFunktion1"
        Me.rb_RufannahmeFunktion1.Size = New System.Drawing.Size(134, 21)
        Me.rb_RufannahmeFunktion1.TabIndex = 0
        Me.rb_RufannahmeFunktion1.Text = "wate auf Befehle"
        Me.rb_RufannahmeFunktion1.UseVisualStyleBackColor = True
        '
        'rb_RufannahmeFunktion2
        '
        Me.rb_RufannahmeFunktion2.AutoSize = True
        Me.rb_RufannahmeFunktion2.Location = New System.Drawing.Point(23, 52)
        Me.rb_RufannahmeFunktion2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_RufannahmeFunktion2.Name = "rb_RufannahmeFunktion2"
        Me.rb_RufannahmeFunktion2.Size = New System.Drawing.Size(176, 21)
        Me.rb_RufannahmeFunktion2.TabIndex = 1
        Me.rb_RufannahmeFunktion2.Text = "sofort mit AS verbinden"
        Me.rb_RufannahmeFunktion2.UseVisualStyleBackColor = True
        '
        'gb_PINCode
        '
        Me.gb_PINCode.Controls.Add(Me.gb_EingangsPIN)
        Me.gb_PINCode.Controls.Add(Me.tb_TKI_PinCode)
        Me.gb_PINCode.Controls.Add(Me.l_PINCode)
        Me.gb_PINCode.Location = New System.Drawing.Point(27, 204)
        Me.gb_PINCode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_PINCode.Name = "gb_PINCode"
        Me.gb_PINCode.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_PINCode.Size = New System.Drawing.Size(341, 171)
        Me.gb_PINCode.TabIndex = 3
        Me.gb_PINCode.TabStop = False
        Me.gb_PINCode.Text = "PIN Code"
        '
        'gb_EingangsPIN
        '
        Me.gb_EingangsPIN.Controls.Add(Me.rb_StatusEingangsPIN1)
        Me.gb_EingangsPIN.Controls.Add(Me.rb_StatusEingangsPIN2)
        Me.gb_EingangsPIN.Location = New System.Drawing.Point(24, 23)
        Me.gb_EingangsPIN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_EingangsPIN.Name = "gb_EingangsPIN"
        Me.gb_EingangsPIN.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_EingangsPIN.Size = New System.Drawing.Size(257, 81)
        Me.gb_EingangsPIN.TabIndex = 0
        Me.gb_EingangsPIN.TabStop = False
        Me.gb_EingangsPIN.Text = "Eingangs PIN"
        '
        'rb_StatusEingangsPIN1
        '
        Me.rb_StatusEingangsPIN1.AutoSize = True
        Me.rb_StatusEingangsPIN1.Location = New System.Drawing.Point(24, 23)
        Me.rb_StatusEingangsPIN1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_StatusEingangsPIN1.Name = "rb_StatusEingangsPIN1"
        Me.rb_StatusEingangsPIN1.Size = New System.Drawing.Size(175, 21)
        Me.rb_StatusEingangsPIN1.TabIndex = 0
        Me.rb_StatusEingangsPIN1.Text = "Eingangs PIN abfragen"
        Me.rb_StatusEingangsPIN1.UseVisualStyleBackColor = True
        '
        'rb_StatusEingangsPIN2
        '
        Me.rb_StatusEingangsPIN2.AutoSize = True
        Me.rb_StatusEingangsPIN2.Location = New System.Drawing.Point(24, 53)
        Me.rb_StatusEingangsPIN2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_StatusEingangsPIN2.Name = "rb_StatusEingangsPIN2"
        Me.rb_StatusEingangsPIN2.Size = New System.Drawing.Size(209, 21)
        Me.rb_StatusEingangsPIN2.TabIndex = 1
        Me.rb_StatusEingangsPIN2.Text = "Eingangs PIN nicht abfragen"
        Me.rb_StatusEingangsPIN2.UseVisualStyleBackColor = True
        '
        'tb_TKI_PinCode
        '
        Me.tb_TKI_PinCode.AllowDrop = True
        Me.tb_TKI_PinCode.Location = New System.Drawing.Point(129, 122)
        Me.tb_TKI_PinCode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tb_TKI_PinCode.MaxLength = 4
        Me.tb_TKI_PinCode.Name = "tb_TKI_PinCode"
        Me.tb_TKI_PinCode.Size = New System.Drawing.Size(97, 22)
        Me.tb_TKI_PinCode.TabIndex = 2
        Me.tb_TKI_PinCode.Text = "0"
        '
        'l_PINCode
        '
        Me.l_PINCode.AutoSize = True
        Me.l_PINCode.Location = New System.Drawing.Point(21, 126)
        Me.l_PINCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_PINCode.Name = "l_PINCode"
        Me.l_PINCode.Size = New System.Drawing.Size(71, 17)
        Me.l_PINCode.TabIndex = 1
        Me.l_PINCode.Text = "PIN Code:"
        '
        'l_AnzahlRufsignale
        '
        Me.l_AnzahlRufsignale.Location = New System.Drawing.Point(23, 34)
        Me.l_AnzahlRufsignale.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_AnzahlRufsignale.Name = "l_AnzahlRufsignale"
        Me.l_AnzahlRufsignale.Size = New System.Drawing.Size(235, 52)
        Me.l_AnzahlRufsignale.TabIndex = 0
        Me.l_AnzahlRufsignale.Text = "Anzahl Rufsignale zum Annehmen:"
        '
        'gb_TastenfunktionenSprechen
        '
        Me.gb_TastenfunktionenSprechen.Controls.Add(Me.comb_tueroeffnenMit)
        Me.gb_TastenfunktionenSprechen.Controls.Add(Me.comb_LichtSchaltenMit)
        Me.gb_TastenfunktionenSprechen.Controls.Add(Me.comb_BeendenMit)
        Me.gb_TastenfunktionenSprechen.Controls.Add(Me.l_BeendenMit)
        Me.gb_TastenfunktionenSprechen.Controls.Add(Me.l_lichtSchaltenMit)
        Me.gb_TastenfunktionenSprechen.Controls.Add(Me.l_tueroeffnenMit)
        Me.gb_TastenfunktionenSprechen.Location = New System.Drawing.Point(27, 481)
        Me.gb_TastenfunktionenSprechen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_TastenfunktionenSprechen.Name = "gb_TastenfunktionenSprechen"
        Me.gb_TastenfunktionenSprechen.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_TastenfunktionenSprechen.Size = New System.Drawing.Size(439, 170)
        Me.gb_TastenfunktionenSprechen.TabIndex = 2
        Me.gb_TastenfunktionenSprechen.TabStop = False
        Me.gb_TastenfunktionenSprechen.Text = "Tastenfunktionen beim Sprechen"
        '
        'comb_tueroeffnenMit
        '
        Me.comb_tueroeffnenMit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comb_tueroeffnenMit.FormattingEnabled = True
        Me.comb_tueroeffnenMit.Location = New System.Drawing.Point(247, 27)
        Me.comb_tueroeffnenMit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.comb_tueroeffnenMit.Name = "comb_tueroeffnenMit"
        Me.comb_tueroeffnenMit.Size = New System.Drawing.Size(160, 24)
        Me.comb_tueroeffnenMit.Sorted = True
        Me.comb_tueroeffnenMit.TabIndex = 1
        '
        'comb_LichtSchaltenMit
        '
        Me.comb_LichtSchaltenMit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comb_LichtSchaltenMit.FormattingEnabled = True
        Me.comb_LichtSchaltenMit.Location = New System.Drawing.Point(247, 68)
        Me.comb_LichtSchaltenMit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.comb_LichtSchaltenMit.Name = "comb_LichtSchaltenMit"
        Me.comb_LichtSchaltenMit.Size = New System.Drawing.Size(160, 24)
        Me.comb_LichtSchaltenMit.Sorted = True
        Me.comb_LichtSchaltenMit.TabIndex = 3
        '
        'comb_BeendenMit
        '
        Me.comb_BeendenMit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comb_BeendenMit.FormattingEnabled = True
        Me.comb_BeendenMit.Location = New System.Drawing.Point(247, 108)
        Me.comb_BeendenMit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.comb_BeendenMit.Name = "comb_BeendenMit"
        Me.comb_BeendenMit.Size = New System.Drawing.Size(160, 24)
        Me.comb_BeendenMit.Sorted = True
        Me.comb_BeendenMit.TabIndex = 5
        '
        'l_BeendenMit
        '
        Me.l_BeendenMit.AutoSize = True
        Me.l_BeendenMit.Location = New System.Drawing.Point(13, 112)
        Me.l_BeendenMit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_BeendenMit.Name = "l_BeendenMit"
        Me.l_BeendenMit.Size = New System.Drawing.Size(91, 17)
        Me.l_BeendenMit.TabIndex = 4
        Me.l_BeendenMit.Text = "Beenden mit:"
        '
        'l_lichtSchaltenMit
        '
        Me.l_lichtSchaltenMit.AutoSize = True
        Me.l_lichtSchaltenMit.Location = New System.Drawing.Point(13, 71)
        Me.l_lichtSchaltenMit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_lichtSchaltenMit.Name = "l_lichtSchaltenMit"
        Me.l_lichtSchaltenMit.Size = New System.Drawing.Size(121, 17)
        Me.l_lichtSchaltenMit.TabIndex = 2
        Me.l_lichtSchaltenMit.Text = "Licht schalten mit:"
        '
        'l_tueroeffnenMit
        '
        Me.l_tueroeffnenMit.AutoSize = True
        Me.l_tueroeffnenMit.Location = New System.Drawing.Point(13, 31)
        Me.l_tueroeffnenMit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_tueroeffnenMit.Name = "l_tueroeffnenMit"
        Me.l_tueroeffnenMit.Size = New System.Drawing.Size(96, 17)
        Me.l_tueroeffnenMit.TabIndex = 0
        Me.l_tueroeffnenMit.Text = "Türöffnen mit:"
        '
        'gb_AnrufVomTKI
        '
        Me.gb_AnrufVomTKI.Controls.Add(Me.gb_Wahlarten)
        Me.gb_AnrufVomTKI.Controls.Add(Me.gb_Verbindungsstart)
        Me.gb_AnrufVomTKI.Controls.Add(Me.gb_tastenfunktionenAnruf)
        Me.gb_AnrufVomTKI.Controls.Add(Me.cbox_RufeUndZeit2)
        Me.gb_AnrufVomTKI.Controls.Add(Me.gb_Amtstyp)
        Me.gb_AnrufVomTKI.Controls.Add(Me.cbox_BelegenVerzoegerung)
        Me.gb_AnrufVomTKI.Controls.Add(Me.gb_ATInRuftonTimeout)
        Me.gb_AnrufVomTKI.Controls.Add(Me.gb_RuftonAustastung)
        Me.gb_AnrufVomTKI.Controls.Add(Me.gb_TKIKennton)
        Me.gb_AnrufVomTKI.Controls.Add(Me.l_VerzoegerungNachTuerruf)
        Me.gb_AnrufVomTKI.Controls.Add(Me.l_WartenBisWahlart)
        Me.gb_AnrufVomTKI.Controls.Add(Me.gb_BesetzttonErkennung)
        Me.gb_AnrufVomTKI.Location = New System.Drawing.Point(489, 41)
        Me.gb_AnrufVomTKI.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_AnrufVomTKI.Name = "gb_AnrufVomTKI"
        Me.gb_AnrufVomTKI.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_AnrufVomTKI.Size = New System.Drawing.Size(889, 636)
        Me.gb_AnrufVomTKI.TabIndex = 1
        Me.gb_AnrufVomTKI.TabStop = False
        Me.gb_AnrufVomTKI.Text = "Anruf vom TKI "
        '
        'gb_Wahlarten
        '
        Me.gb_Wahlarten.Controls.Add(Me.rb_ModeCTRL1b)
        Me.gb_Wahlarten.Controls.Add(Me.rb_ModeCTRL0)
        Me.gb_Wahlarten.Controls.Add(Me.rb_ModeCTRL1a)
        Me.gb_Wahlarten.Controls.Add(Me.tb_SN20bit_Parallel)
        Me.gb_Wahlarten.Controls.Add(Me.b_ASIProgrammieren)
        Me.gb_Wahlarten.Controls.Add(Me.l_GeraeteSNZiffernmodus)
        Me.gb_Wahlarten.Location = New System.Drawing.Point(29, 42)
        Me.gb_Wahlarten.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Wahlarten.Name = "gb_Wahlarten"
        Me.gb_Wahlarten.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Wahlarten.Size = New System.Drawing.Size(336, 175)
        Me.gb_Wahlarten.TabIndex = 0
        Me.gb_Wahlarten.TabStop = False
        Me.gb_Wahlarten.Text = "Wahlarten"
        '
        'rb_ModeCTRL1b
        '
        Me.rb_ModeCTRL1b.AutoSize = True
        Me.rb_ModeCTRL1b.Location = New System.Drawing.Point(29, 68)
        Me.rb_ModeCTRL1b.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_ModeCTRL1b.Name = "rb_ModeCTRL1b"
        Me.rb_ModeCTRL1b.Size = New System.Drawing.Size(147, 21)
        Me.rb_ModeCTRL1b.TabIndex = 6
        Me.rb_ModeCTRL1b.Text = "Tastatur, Kurzwahl"
        Me.rb_ModeCTRL1b.UseVisualStyleBackColor = True
        '
        'rb_ModeCTRL0
        '
        Me.rb_ModeCTRL0.AutoSize = True
        Me.rb_ModeCTRL0.Location = New System.Drawing.Point(29, 23)
        Me.rb_ModeCTRL0.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_ModeCTRL0.Name = "rb_ModeCTRL0"
        Me.rb_ModeCTRL0.Size = New System.Drawing.Size(115, 21)
        Me.rb_ModeCTRL0.TabIndex = 0
        Me.rb_ModeCTRL0.Text = "Wahlspeicher"
        Me.rb_ModeCTRL0.UseVisualStyleBackColor = True
        '
        'rb_ModeCTRL1a
        '
        Me.rb_ModeCTRL1a.AutoSize = True
        Me.rb_ModeCTRL1a.Location = New System.Drawing.Point(29, 46)
        Me.rb_ModeCTRL1a.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_ModeCTRL1a.Name = "rb_ModeCTRL1a"
        Me.rb_ModeCTRL1a.Size = New System.Drawing.Size(163, 21)
        Me.rb_ModeCTRL1a.TabIndex = 1
        Me.rb_ModeCTRL1a.Text = "Tastatur, Rufnummer"
        Me.rb_ModeCTRL1a.UseVisualStyleBackColor = True
        '
        'tb_SN20bit_Parallel
        '
        Me.tb_SN20bit_Parallel.AllowDrop = True
        Me.tb_SN20bit_Parallel.Location = New System.Drawing.Point(195, 102)
        Me.tb_SN20bit_Parallel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tb_SN20bit_Parallel.MaxLength = 7
        Me.tb_SN20bit_Parallel.Name = "tb_SN20bit_Parallel"
        Me.tb_SN20bit_Parallel.Size = New System.Drawing.Size(121, 22)
        Me.tb_SN20bit_Parallel.TabIndex = 4
        Me.tb_SN20bit_Parallel.Text = "0"
        '
        'b_ASIProgrammieren
        '
        Me.b_ASIProgrammieren.Location = New System.Drawing.Point(31, 138)
        Me.b_ASIProgrammieren.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.b_ASIProgrammieren.Name = "b_ASIProgrammieren"
        Me.b_ASIProgrammieren.Size = New System.Drawing.Size(248, 28)
        Me.b_ASIProgrammieren.TabIndex = 5
        Me.b_ASIProgrammieren.Text = "ASI Programmieren"
        Me.b_ASIProgrammieren.UseVisualStyleBackColor = True
        '
        'l_GeraeteSNZiffernmodus
        '
        Me.l_GeraeteSNZiffernmodus.AutoSize = True
        Me.l_GeraeteSNZiffernmodus.Location = New System.Drawing.Point(25, 106)
        Me.l_GeraeteSNZiffernmodus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_GeraeteSNZiffernmodus.Name = "l_GeraeteSNZiffernmodus"
        Me.l_GeraeteSNZiffernmodus.Size = New System.Drawing.Size(162, 17)
        Me.l_GeraeteSNZiffernmodus.TabIndex = 3
        Me.l_GeraeteSNZiffernmodus.Text = "Geräte SN Ziffernmodus"
        '
        'gb_Verbindungsstart
        '
        Me.gb_Verbindungsstart.Controls.Add(Me.rb_ModeCTRL4)
        Me.gb_Verbindungsstart.Controls.Add(Me.rb_ModeCTRL3)
        Me.gb_Verbindungsstart.Location = New System.Drawing.Point(467, 42)
        Me.gb_Verbindungsstart.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Verbindungsstart.Name = "gb_Verbindungsstart"
        Me.gb_Verbindungsstart.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Verbindungsstart.Size = New System.Drawing.Size(267, 94)
        Me.gb_Verbindungsstart.TabIndex = 3
        Me.gb_Verbindungsstart.TabStop = False
        Me.gb_Verbindungsstart.Text = "Verbindungsstart"
        '
        'rb_ModeCTRL4
        '
        Me.rb_ModeCTRL4.AutoSize = True
        Me.rb_ModeCTRL4.Location = New System.Drawing.Point(20, 52)
        Me.rb_ModeCTRL4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_ModeCTRL4.Name = "rb_ModeCTRL4"
        Me.rb_ModeCTRL4.Size = New System.Drawing.Size(100, 21)
        Me.rb_ModeCTRL4.TabIndex = 1
        Me.rb_ModeCTRL4.Text = "mit Taste-7"
        Me.rb_ModeCTRL4.UseVisualStyleBackColor = True
        '
        'rb_ModeCTRL3
        '
        Me.rb_ModeCTRL3.AutoSize = True
        Me.rb_ModeCTRL3.Location = New System.Drawing.Point(20, 23)
        Me.rb_ModeCTRL3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_ModeCTRL3.Name = "rb_ModeCTRL3"
        Me.rb_ModeCTRL3.Size = New System.Drawing.Size(114, 21)
        Me.rb_ModeCTRL3.TabIndex = 0
        Me.rb_ModeCTRL3.Text = "ohne Taste-7"
        Me.rb_ModeCTRL3.UseVisualStyleBackColor = True
        '
        'gb_tastenfunktionenAnruf
        '
        Me.gb_tastenfunktionenAnruf.Controls.Add(Me.comb_anrufAnnehmenMit)
        Me.gb_tastenfunktionenAnruf.Controls.Add(Me.l_anrufAnnehmenMit)
        Me.gb_tastenfunktionenAnruf.Location = New System.Drawing.Point(467, 155)
        Me.gb_tastenfunktionenAnruf.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_tastenfunktionenAnruf.Name = "gb_tastenfunktionenAnruf"
        Me.gb_tastenfunktionenAnruf.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_tastenfunktionenAnruf.Size = New System.Drawing.Size(379, 75)
        Me.gb_tastenfunktionenAnruf.TabIndex = 10
        Me.gb_tastenfunktionenAnruf.TabStop = False
        Me.gb_tastenfunktionenAnruf.Text = "Tastenfunktionen bei Anruf"
        '
        'comb_anrufAnnehmenMit
        '
        Me.comb_anrufAnnehmenMit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comb_anrufAnnehmenMit.FormattingEnabled = True
        Me.comb_anrufAnnehmenMit.Location = New System.Drawing.Point(197, 27)
        Me.comb_anrufAnnehmenMit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.comb_anrufAnnehmenMit.Name = "comb_anrufAnnehmenMit"
        Me.comb_anrufAnnehmenMit.Size = New System.Drawing.Size(160, 24)
        Me.comb_anrufAnnehmenMit.TabIndex = 1
        '
        'l_anrufAnnehmenMit
        '
        Me.l_anrufAnnehmenMit.AutoSize = True
        Me.l_anrufAnnehmenMit.Location = New System.Drawing.Point(13, 31)
        Me.l_anrufAnnehmenMit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_anrufAnnehmenMit.Name = "l_anrufAnnehmenMit"
        Me.l_anrufAnnehmenMit.Size = New System.Drawing.Size(139, 17)
        Me.l_anrufAnnehmenMit.TabIndex = 0
        Me.l_anrufAnnehmenMit.Text = "Anruf annehmen mit:"
        '
        'cbox_RufeUndZeit2
        '
        Me.cbox_RufeUndZeit2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_RufeUndZeit2.FormattingEnabled = True
        Me.cbox_RufeUndZeit2.Location = New System.Drawing.Point(315, 238)
        Me.cbox_RufeUndZeit2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbox_RufeUndZeit2.Name = "cbox_RufeUndZeit2"
        Me.cbox_RufeUndZeit2.Size = New System.Drawing.Size(168, 24)
        Me.cbox_RufeUndZeit2.TabIndex = 2
        '
        'gb_Amtstyp
        '
        Me.gb_Amtstyp.Controls.Add(Me.rb_ModeCTRL6)
        Me.gb_Amtstyp.Controls.Add(Me.rb_ModeCTRL5)
        Me.gb_Amtstyp.Controls.Add(Me.rb_ModeCTRL2)
        Me.gb_Amtstyp.Location = New System.Drawing.Point(41, 281)
        Me.gb_Amtstyp.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Amtstyp.Name = "gb_Amtstyp"
        Me.gb_Amtstyp.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Amtstyp.Size = New System.Drawing.Size(267, 118)
        Me.gb_Amtstyp.TabIndex = 9
        Me.gb_Amtstyp.TabStop = False
        Me.gb_Amtstyp.Text = "Amtstyp"
        '
        'rb_ModeCTRL6
        '
        Me.rb_ModeCTRL6.AutoSize = True
        Me.rb_ModeCTRL6.Location = New System.Drawing.Point(20, 52)
        Me.rb_ModeCTRL6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_ModeCTRL6.Name = "rb_ModeCTRL6"
        Me.rb_ModeCTRL6.Size = New System.Drawing.Size(153, 21)
        Me.rb_ModeCTRL6.TabIndex = 1
        Me.rb_ModeCTRL6.Text = "an öffentlichem Amt"
        Me.rb_ModeCTRL6.UseVisualStyleBackColor = True
        '
        'rb_ModeCTRL5
        '
        Me.rb_ModeCTRL5.AutoSize = True
        Me.rb_ModeCTRL5.Location = New System.Drawing.Point(20, 23)
        Me.rb_ModeCTRL5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_ModeCTRL5.Name = "rb_ModeCTRL5"
        Me.rb_ModeCTRL5.Size = New System.Drawing.Size(124, 21)
        Me.rb_ModeCTRL5.TabIndex = 0
        Me.rb_ModeCTRL5.Text = "an Nebenstelle"
        Me.rb_ModeCTRL5.UseVisualStyleBackColor = True
        '
        'rb_ModeCTRL2
        '
        Me.rb_ModeCTRL2.AutoSize = True
        Me.rb_ModeCTRL2.Location = New System.Drawing.Point(20, 80)
        Me.rb_ModeCTRL2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_ModeCTRL2.Name = "rb_ModeCTRL2"
        Me.rb_ModeCTRL2.Size = New System.Drawing.Size(73, 21)
        Me.rb_ModeCTRL2.TabIndex = 2
        Me.rb_ModeCTRL2.Text = "Hotline"
        Me.rb_ModeCTRL2.UseVisualStyleBackColor = True
        '
        'cbox_BelegenVerzoegerung
        '
        Me.cbox_BelegenVerzoegerung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_BelegenVerzoegerung.FormattingEnabled = True
        Me.cbox_BelegenVerzoegerung.Location = New System.Drawing.Point(299, 426)
        Me.cbox_BelegenVerzoegerung.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbox_BelegenVerzoegerung.Name = "cbox_BelegenVerzoegerung"
        Me.cbox_BelegenVerzoegerung.Size = New System.Drawing.Size(124, 24)
        Me.cbox_BelegenVerzoegerung.TabIndex = 5
        '
        'gb_ATInRuftonTimeout
        '
        Me.gb_ATInRuftonTimeout.Controls.Add(Me.rb_ATIn_RuftonTOut3)
        Me.gb_ATInRuftonTimeout.Controls.Add(Me.rb_ATIn_RuftonTOut2)
        Me.gb_ATInRuftonTimeout.Controls.Add(Me.rb_ATIn_RuftonTOut1)
        Me.gb_ATInRuftonTimeout.Location = New System.Drawing.Point(41, 471)
        Me.gb_ATInRuftonTimeout.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_ATInRuftonTimeout.Name = "gb_ATInRuftonTimeout"
        Me.gb_ATInRuftonTimeout.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_ATInRuftonTimeout.Size = New System.Drawing.Size(219, 122)
        Me.gb_ATInRuftonTimeout.TabIndex = 6
        Me.gb_ATInRuftonTimeout.TabStop = False
        Me.gb_ATInRuftonTimeout.Text = "ATIn Rufton-Timeout"
        '
        'rb_ATIn_RuftonTOut3
        '
        Me.rb_ATIn_RuftonTOut3.AutoSize = True
        Me.rb_ATIn_RuftonTOut3.Location = New System.Drawing.Point(21, 23)
        Me.rb_ATIn_RuftonTOut3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_ATIn_RuftonTOut3.Name = "rb_ATIn_RuftonTOut3"
        Me.rb_ATIn_RuftonTOut3.Size = New System.Drawing.Size(168, 21)
        Me.rb_ATIn_RuftonTOut3.TabIndex = 2
        Me.rb_ATIn_RuftonTOut3.Text = "AUS, sofort verbinden"
        Me.rb_ATIn_RuftonTOut3.UseVisualStyleBackColor = True
        '
        'rb_ATIn_RuftonTOut2
        '
        Me.rb_ATIn_RuftonTOut2.AutoSize = True
        Me.rb_ATIn_RuftonTOut2.Location = New System.Drawing.Point(21, 80)
        Me.rb_ATIn_RuftonTOut2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_ATIn_RuftonTOut2.Name = "rb_ATIn_RuftonTOut2"
        Me.rb_ATIn_RuftonTOut2.Size = New System.Drawing.Size(87, 21)
        Me.rb_ATIn_RuftonTOut2.TabIndex = 1
        Me.rb_ATIn_RuftonTOut2.Text = "lang, 45s"
        Me.rb_ATIn_RuftonTOut2.UseVisualStyleBackColor = True
        '
        'rb_ATIn_RuftonTOut1
        '
        Me.rb_ATIn_RuftonTOut1.AutoSize = True
        Me.rb_ATIn_RuftonTOut1.Location = New System.Drawing.Point(21, 52)
        Me.rb_ATIn_RuftonTOut1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_ATIn_RuftonTOut1.Name = "rb_ATIn_RuftonTOut1"
        Me.rb_ATIn_RuftonTOut1.Size = New System.Drawing.Size(87, 21)
        Me.rb_ATIn_RuftonTOut1.TabIndex = 0
        Me.rb_ATIn_RuftonTOut1.Text = "kurz, 10s"
        Me.rb_ATIn_RuftonTOut1.UseVisualStyleBackColor = True
        '
        'gb_RuftonAustastung
        '
        Me.gb_RuftonAustastung.Controls.Add(Me.rb_StatusRuftonaustastung2)
        Me.gb_RuftonAustastung.Controls.Add(Me.rb_StatusRuftonaustastung1)
        Me.gb_RuftonAustastung.Location = New System.Drawing.Point(271, 471)
        Me.gb_RuftonAustastung.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_RuftonAustastung.Name = "gb_RuftonAustastung"
        Me.gb_RuftonAustastung.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_RuftonAustastung.Size = New System.Drawing.Size(244, 122)
        Me.gb_RuftonAustastung.TabIndex = 7
        Me.gb_RuftonAustastung.TabStop = False
        Me.gb_RuftonAustastung.Text = "Hörton-Austastung"
        '
        'rb_StatusRuftonaustastung2
        '
        Me.rb_StatusRuftonaustastung2.AutoSize = True
        Me.rb_StatusRuftonaustastung2.Location = New System.Drawing.Point(20, 80)
        Me.rb_StatusRuftonaustastung2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_StatusRuftonaustastung2.Name = "rb_StatusRuftonaustastung2"
        Me.rb_StatusRuftonaustastung2.Size = New System.Drawing.Size(167, 21)
        Me.rb_StatusRuftonaustastung2.TabIndex = 3
        Me.rb_StatusRuftonaustastung2.Text = "Ruftöne unterdrücken"
        Me.rb_StatusRuftonaustastung2.UseVisualStyleBackColor = True
        '
        'rb_StatusRuftonaustastung1
        '
        Me.rb_StatusRuftonaustastung1.AutoSize = True
        Me.rb_StatusRuftonaustastung1.Location = New System.Drawing.Point(20, 52)
        Me.rb_StatusRuftonaustastung1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_StatusRuftonaustastung1.Name = "rb_StatusRuftonaustastung1"
        Me.rb_StatusRuftonaustastung1.Size = New System.Drawing.Size(201, 21)
        Me.rb_StatusRuftonaustastung1.TabIndex = 2
        Me.rb_StatusRuftonaustastung1.Text = "Ruftöne nicht unterdrücken"
        Me.rb_StatusRuftonaustastung1.UseVisualStyleBackColor = True
        '
        'gb_TKIKennton
        '
        Me.gb_TKIKennton.Controls.Add(Me.rb_StatusTKI_KenntonSenden2)
        Me.gb_TKIKennton.Controls.Add(Me.rb_StatusTKI_KenntonSenden1)
        Me.gb_TKIKennton.Location = New System.Drawing.Point(523, 471)
        Me.gb_TKIKennton.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_TKIKennton.Name = "gb_TKIKennton"
        Me.gb_TKIKennton.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_TKIKennton.Size = New System.Drawing.Size(211, 122)
        Me.gb_TKIKennton.TabIndex = 8
        Me.gb_TKIKennton.TabStop = False
        Me.gb_TKIKennton.Text = "TKI Kennton"
        '
        'rb_StatusTKI_KenntonSenden2
        '
        Me.rb_StatusTKI_KenntonSenden2.AutoSize = True
        Me.rb_StatusTKI_KenntonSenden2.Location = New System.Drawing.Point(20, 80)
        Me.rb_StatusTKI_KenntonSenden2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_StatusTKI_KenntonSenden2.Name = "rb_StatusTKI_KenntonSenden2"
        Me.rb_StatusTKI_KenntonSenden2.Size = New System.Drawing.Size(133, 21)
        Me.rb_StatusTKI_KenntonSenden2.TabIndex = 3
        Me.rb_StatusTKI_KenntonSenden2.Text = "Kennton senden"
        Me.rb_StatusTKI_KenntonSenden2.UseVisualStyleBackColor = True
        '
        'rb_StatusTKI_KenntonSenden1
        '
        Me.rb_StatusTKI_KenntonSenden1.AutoSize = True
        Me.rb_StatusTKI_KenntonSenden1.Location = New System.Drawing.Point(20, 52)
        Me.rb_StatusTKI_KenntonSenden1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_StatusTKI_KenntonSenden1.Name = "rb_StatusTKI_KenntonSenden1"
        Me.rb_StatusTKI_KenntonSenden1.Size = New System.Drawing.Size(167, 21)
        Me.rb_StatusTKI_KenntonSenden1.TabIndex = 2
        Me.rb_StatusTKI_KenntonSenden1.Text = "Kennton nicht senden"
        Me.rb_StatusTKI_KenntonSenden1.UseVisualStyleBackColor = True
        '
        'l_VerzoegerungNachTuerruf
        '
        Me.l_VerzoegerungNachTuerruf.AutoSize = True
        Me.l_VerzoegerungNachTuerruf.Location = New System.Drawing.Point(37, 430)
        Me.l_VerzoegerungNachTuerruf.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_VerzoegerungNachTuerruf.Name = "l_VerzoegerungNachTuerruf"
        Me.l_VerzoegerungNachTuerruf.Size = New System.Drawing.Size(168, 17)
        Me.l_VerzoegerungNachTuerruf.TabIndex = 4
        Me.l_VerzoegerungNachTuerruf.Text = "Verzögerung nach Türruf"
        '
        'l_WartenBisWahlart
        '
        Me.l_WartenBisWahlart.AutoSize = True
        Me.l_WartenBisWahlart.Location = New System.Drawing.Point(37, 241)
        Me.l_WartenBisWahlart.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_WartenBisWahlart.Name = "l_WartenBisWahlart"
        Me.l_WartenBisWahlart.Size = New System.Drawing.Size(180, 17)
        Me.l_WartenBisWahlart.TabIndex = 1
        Me.l_WartenBisWahlart.Text = "Verzögerung bis Wahlstart:"
        '
        'gb_BesetzttonErkennung
        '
        Me.gb_BesetzttonErkennung.Controls.Add(Me.cb_AnzElemente)
        Me.gb_BesetzttonErkennung.Controls.Add(Me.cb_Bewertung)
        Me.gb_BesetzttonErkennung.Controls.Add(Me.l_Bewertung)
        Me.gb_BesetzttonErkennung.Controls.Add(Me.l_AnzElemente)
        Me.gb_BesetzttonErkennung.Location = New System.Drawing.Point(523, 241)
        Me.gb_BesetzttonErkennung.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_BesetzttonErkennung.Name = "gb_BesetzttonErkennung"
        Me.gb_BesetzttonErkennung.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_BesetzttonErkennung.Size = New System.Drawing.Size(347, 112)
        Me.gb_BesetzttonErkennung.TabIndex = 11
        Me.gb_BesetzttonErkennung.TabStop = False
        Me.gb_BesetzttonErkennung.Text = "Besetzton Erkennung"
        '
        'cb_AnzElemente
        '
        Me.cb_AnzElemente.Cursor = System.Windows.Forms.Cursors.Default
        Me.cb_AnzElemente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_AnzElemente.FormattingEnabled = True
        Me.cb_AnzElemente.Location = New System.Drawing.Point(161, 30)
        Me.cb_AnzElemente.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cb_AnzElemente.Name = "cb_AnzElemente"
        Me.cb_AnzElemente.Size = New System.Drawing.Size(160, 24)
        Me.cb_AnzElemente.TabIndex = 3
        '
        'cb_Bewertung
        '
        Me.cb_Bewertung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Bewertung.FormattingEnabled = True
        Me.cb_Bewertung.Location = New System.Drawing.Point(161, 68)
        Me.cb_Bewertung.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cb_Bewertung.Name = "cb_Bewertung"
        Me.cb_Bewertung.Size = New System.Drawing.Size(160, 24)
        Me.cb_Bewertung.TabIndex = 2
        '
        'l_Bewertung
        '
        Me.l_Bewertung.AutoSize = True
        Me.l_Bewertung.Location = New System.Drawing.Point(8, 71)
        Me.l_Bewertung.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_Bewertung.Name = "l_Bewertung"
        Me.l_Bewertung.Size = New System.Drawing.Size(75, 17)
        Me.l_Bewertung.TabIndex = 1
        Me.l_Bewertung.Text = "Bewertung"
        '
        'l_AnzElemente
        '
        Me.l_AnzElemente.AutoSize = True
        Me.l_AnzElemente.Location = New System.Drawing.Point(9, 33)
        Me.l_AnzElemente.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_AnzElemente.Name = "l_AnzElemente"
        Me.l_AnzElemente.Size = New System.Drawing.Size(114, 17)
        Me.l_AnzElemente.TabIndex = 0
        Me.l_AnzElemente.Text = "Anzahl Elemente"
        '
        'TabWahlspeicher
        '
        Me.TabWahlspeicher.AutoScroll = True
        Me.TabWahlspeicher.BackColor = System.Drawing.SystemColors.Control
        Me.TabWahlspeicher.Controls.Add(Me.gb_Amtskennziffer)
        Me.TabWahlspeicher.Controls.Add(Me.comb_BlkNummer)
        Me.TabWahlspeicher.Controls.Add(Me.l_Blocknummer)
        Me.TabWahlspeicher.Controls.Add(Me.l_AktorSchaltzeit)
        Me.TabWahlspeicher.Controls.Add(Me.l_TOEAutomatik)
        Me.TabWahlspeicher.Controls.Add(Me.l_Rufzeit)
        Me.TabWahlspeicher.Controls.Add(Me.l_WahlspeicherNachtbetrieb)
        Me.TabWahlspeicher.Controls.Add(Me.l_NachfolgenderWahlspeicher)
        Me.TabWahlspeicher.Controls.Add(Me.l_Telefonnummer)
        Me.TabWahlspeicher.Controls.Add(Me.l_SNzumWahlspeicher)
        Me.TabWahlspeicher.Controls.Add(Me.l_Wahlspeichernummer)
        Me.TabWahlspeicher.Controls.Add(Me.l_Bezeichnung)
        Me.TabWahlspeicher.Location = New System.Drawing.Point(4, 25)
        Me.TabWahlspeicher.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabWahlspeicher.Name = "TabWahlspeicher"
        Me.TabWahlspeicher.Size = New System.Drawing.Size(1587, 765)
        Me.TabWahlspeicher.TabIndex = 2
        Me.TabWahlspeicher.Text = "Wahlspeicher"
        '
        'gb_Amtskennziffer
        '
        Me.gb_Amtskennziffer.Controls.Add(Me.gb_AmtskennzifferVorDerWahlziffer)
        Me.gb_Amtskennziffer.Controls.Add(Me.cbox_WahlspeicherAKZ)
        Me.gb_Amtskennziffer.Controls.Add(Me.l_WahlspeicherAKZ)
        Me.gb_Amtskennziffer.Location = New System.Drawing.Point(37, 30)
        Me.gb_Amtskennziffer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Amtskennziffer.Name = "gb_Amtskennziffer"
        Me.gb_Amtskennziffer.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Amtskennziffer.Size = New System.Drawing.Size(359, 345)
        Me.gb_Amtskennziffer.TabIndex = 0
        Me.gb_Amtskennziffer.TabStop = False
        Me.gb_Amtskennziffer.Text = "Amtskennziffer"
        '
        'gb_AmtskennzifferVorDerWahlziffer
        '
        Me.gb_AmtskennzifferVorDerWahlziffer.Controls.Add(Me.rb_WahlspeicherAKZ1)
        Me.gb_AmtskennzifferVorDerWahlziffer.Controls.Add(Me.rb_WahlspeicherAKZ2)
        Me.gb_AmtskennzifferVorDerWahlziffer.Controls.Add(Me.rb_WahlspeicherAKZ3)
        Me.gb_AmtskennzifferVorDerWahlziffer.Controls.Add(Me.rb_WahlspeicherAKZ4)
        Me.gb_AmtskennzifferVorDerWahlziffer.Controls.Add(Me.rb_WahlspeicherAKZ5)
        Me.gb_AmtskennzifferVorDerWahlziffer.Controls.Add(Me.rb_WahlspeicherAKZ6)
        Me.gb_AmtskennzifferVorDerWahlziffer.Controls.Add(Me.rb_WahlspeicherAKZ7)
        Me.gb_AmtskennzifferVorDerWahlziffer.Location = New System.Drawing.Point(24, 23)
        Me.gb_AmtskennzifferVorDerWahlziffer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_AmtskennzifferVorDerWahlziffer.Name = "gb_AmtskennzifferVorDerWahlziffer"
        Me.gb_AmtskennzifferVorDerWahlziffer.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_AmtskennzifferVorDerWahlziffer.Size = New System.Drawing.Size(289, 258)
        Me.gb_AmtskennzifferVorDerWahlziffer.TabIndex = 0
        Me.gb_AmtskennzifferVorDerWahlziffer.TabStop = False
        Me.gb_AmtskennzifferVorDerWahlziffer.Text = "Amtskennziffer vor der Wahlziffer"
        '
        'rb_WahlspeicherAKZ1
        '
        Me.rb_WahlspeicherAKZ1.AutoSize = True
        Me.rb_WahlspeicherAKZ1.Location = New System.Drawing.Point(21, 48)
        Me.rb_WahlspeicherAKZ1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_WahlspeicherAKZ1.Name = "rb_WahlspeicherAKZ1"
        Me.rb_WahlspeicherAKZ1.Size = New System.Drawing.Size(193, 21)
        Me.rb_WahlspeicherAKZ1.TabIndex = 0
        Me.rb_WahlspeicherAKZ1.Text = "2-stellig, benutzerdefiniert"
        Me.rb_WahlspeicherAKZ1.UseVisualStyleBackColor = True
        '
        'rb_WahlspeicherAKZ2
        '
        Me.rb_WahlspeicherAKZ2.AutoSize = True
        Me.rb_WahlspeicherAKZ2.Location = New System.Drawing.Point(21, 76)
        Me.rb_WahlspeicherAKZ2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_WahlspeicherAKZ2.Name = "rb_WahlspeicherAKZ2"
        Me.rb_WahlspeicherAKZ2.Size = New System.Drawing.Size(217, 21)
        Me.rb_WahlspeicherAKZ2.TabIndex = 1
        Me.rb_WahlspeicherAKZ2.Text = "100ms Flash Impuls erzeugen"
        Me.rb_WahlspeicherAKZ2.UseVisualStyleBackColor = True
        '
        'rb_WahlspeicherAKZ3
        '
        Me.rb_WahlspeicherAKZ3.AutoSize = True
        Me.rb_WahlspeicherAKZ3.Location = New System.Drawing.Point(21, 105)
        Me.rb_WahlspeicherAKZ3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_WahlspeicherAKZ3.Name = "rb_WahlspeicherAKZ3"
        Me.rb_WahlspeicherAKZ3.Size = New System.Drawing.Size(91, 21)
        Me.rb_WahlspeicherAKZ3.TabIndex = 2
        Me.rb_WahlspeicherAKZ3.Text = "* - wählen"
        Me.rb_WahlspeicherAKZ3.UseVisualStyleBackColor = True
        '
        'rb_WahlspeicherAKZ4
        '
        Me.rb_WahlspeicherAKZ4.AutoSize = True
        Me.rb_WahlspeicherAKZ4.Location = New System.Drawing.Point(21, 133)
        Me.rb_WahlspeicherAKZ4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_WahlspeicherAKZ4.Name = "rb_WahlspeicherAKZ4"
        Me.rb_WahlspeicherAKZ4.Size = New System.Drawing.Size(94, 21)
        Me.rb_WahlspeicherAKZ4.TabIndex = 3
        Me.rb_WahlspeicherAKZ4.Text = "# - wählen"
        Me.rb_WahlspeicherAKZ4.UseVisualStyleBackColor = True
        '
        'rb_WahlspeicherAKZ5
        '
        Me.rb_WahlspeicherAKZ5.AutoSize = True
        Me.rb_WahlspeicherAKZ5.Location = New System.Drawing.Point(21, 161)
        Me.rb_WahlspeicherAKZ5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_WahlspeicherAKZ5.Name = "rb_WahlspeicherAKZ5"
        Me.rb_WahlspeicherAKZ5.Size = New System.Drawing.Size(141, 21)
        Me.rb_WahlspeicherAKZ5.TabIndex = 4
        Me.rb_WahlspeicherAKZ5.Text = "Flash + * - wählen"
        Me.rb_WahlspeicherAKZ5.UseVisualStyleBackColor = True
        '
        'rb_WahlspeicherAKZ6
        '
        Me.rb_WahlspeicherAKZ6.AutoSize = True
        Me.rb_WahlspeicherAKZ6.Location = New System.Drawing.Point(21, 190)
        Me.rb_WahlspeicherAKZ6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_WahlspeicherAKZ6.Name = "rb_WahlspeicherAKZ6"
        Me.rb_WahlspeicherAKZ6.Size = New System.Drawing.Size(146, 21)
        Me.rb_WahlspeicherAKZ6.TabIndex = 5
        Me.rb_WahlspeicherAKZ6.Text = "Flash + ** - wählen"
        Me.rb_WahlspeicherAKZ6.UseVisualStyleBackColor = True
        '
        'rb_WahlspeicherAKZ7
        '
        Me.rb_WahlspeicherAKZ7.AutoSize = True
        Me.rb_WahlspeicherAKZ7.Location = New System.Drawing.Point(21, 218)
        Me.rb_WahlspeicherAKZ7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_WahlspeicherAKZ7.Name = "rb_WahlspeicherAKZ7"
        Me.rb_WahlspeicherAKZ7.Size = New System.Drawing.Size(96, 21)
        Me.rb_WahlspeicherAKZ7.TabIndex = 7
        Me.rb_WahlspeicherAKZ7.Text = "** - wählen"
        Me.rb_WahlspeicherAKZ7.UseVisualStyleBackColor = True
        '
        'cbox_WahlspeicherAKZ
        '
        Me.cbox_WahlspeicherAKZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_WahlspeicherAKZ.FormattingEnabled = True
        Me.cbox_WahlspeicherAKZ.Location = New System.Drawing.Point(179, 298)
        Me.cbox_WahlspeicherAKZ.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbox_WahlspeicherAKZ.Name = "cbox_WahlspeicherAKZ"
        Me.cbox_WahlspeicherAKZ.Size = New System.Drawing.Size(60, 24)
        Me.cbox_WahlspeicherAKZ.TabIndex = 10
        '
        'l_WahlspeicherAKZ
        '
        Me.l_WahlspeicherAKZ.AutoSize = True
        Me.l_WahlspeicherAKZ.Location = New System.Drawing.Point(20, 302)
        Me.l_WahlspeicherAKZ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_WahlspeicherAKZ.Name = "l_WahlspeicherAKZ"
        Me.l_WahlspeicherAKZ.Size = New System.Drawing.Size(101, 17)
        Me.l_WahlspeicherAKZ.TabIndex = 9
        Me.l_WahlspeicherAKZ.Text = "Amtskennziffer"
        '
        'comb_BlkNummer
        '
        Me.comb_BlkNummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comb_BlkNummer.FormattingEnabled = True
        Me.comb_BlkNummer.Location = New System.Drawing.Point(605, 327)
        Me.comb_BlkNummer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.comb_BlkNummer.Name = "comb_BlkNummer"
        Me.comb_BlkNummer.Size = New System.Drawing.Size(75, 24)
        Me.comb_BlkNummer.TabIndex = 16
        '
        'l_Blocknummer
        '
        Me.l_Blocknummer.AutoSize = True
        Me.l_Blocknummer.Location = New System.Drawing.Point(455, 331)
        Me.l_Blocknummer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_Blocknummer.Name = "l_Blocknummer"
        Me.l_Blocknummer.Size = New System.Drawing.Size(93, 17)
        Me.l_Blocknummer.TabIndex = 15
        Me.l_Blocknummer.Text = "Blocknummer"
        '
        'l_AktorSchaltzeit
        '
        Me.l_AktorSchaltzeit.Location = New System.Drawing.Point(1217, 393)
        Me.l_AktorSchaltzeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_AktorSchaltzeit.Name = "l_AktorSchaltzeit"
        Me.l_AktorSchaltzeit.Size = New System.Drawing.Size(97, 62)
        Me.l_AktorSchaltzeit.TabIndex = 10
        Me.l_AktorSchaltzeit.Text = "Aktor Schaltzeit"
        Me.l_AktorSchaltzeit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_TOEAutomatik
        '
        Me.l_TOEAutomatik.Location = New System.Drawing.Point(1067, 393)
        Me.l_TOEAutomatik.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_TOEAutomatik.Name = "l_TOEAutomatik"
        Me.l_TOEAutomatik.Size = New System.Drawing.Size(125, 62)
        Me.l_TOEAutomatik.TabIndex = 9
        Me.l_TOEAutomatik.Text = "TÖ Automatik aktivieren"
        Me.l_TOEAutomatik.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_Rufzeit
        '
        Me.l_Rufzeit.Location = New System.Drawing.Point(991, 393)
        Me.l_Rufzeit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_Rufzeit.Name = "l_Rufzeit"
        Me.l_Rufzeit.Size = New System.Drawing.Size(77, 62)
        Me.l_Rufzeit.TabIndex = 8
        Me.l_Rufzeit.Text = "Rufzeit"
        Me.l_Rufzeit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_WahlspeicherNachtbetrieb
        '
        Me.l_WahlspeicherNachtbetrieb.Location = New System.Drawing.Point(857, 393)
        Me.l_WahlspeicherNachtbetrieb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_WahlspeicherNachtbetrieb.Name = "l_WahlspeicherNachtbetrieb"
        Me.l_WahlspeicherNachtbetrieb.Size = New System.Drawing.Size(125, 62)
        Me.l_WahlspeicherNachtbetrieb.TabIndex = 7
        Me.l_WahlspeicherNachtbetrieb.Text = "Wahlspeicher Nachtbetrieb"
        Me.l_WahlspeicherNachtbetrieb.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_NachfolgenderWahlspeicher
        '
        Me.l_NachfolgenderWahlspeicher.Location = New System.Drawing.Point(736, 393)
        Me.l_NachfolgenderWahlspeicher.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_NachfolgenderWahlspeicher.Name = "l_NachfolgenderWahlspeicher"
        Me.l_NachfolgenderWahlspeicher.Size = New System.Drawing.Size(113, 62)
        Me.l_NachfolgenderWahlspeicher.TabIndex = 6
        Me.l_NachfolgenderWahlspeicher.Text = "Nachfolgender Wahlspeicher"
        Me.l_NachfolgenderWahlspeicher.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_Telefonnummer
        '
        Me.l_Telefonnummer.AutoSize = True
        Me.l_Telefonnummer.Location = New System.Drawing.Point(575, 393)
        Me.l_Telefonnummer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_Telefonnummer.Name = "l_Telefonnummer"
        Me.l_Telefonnummer.Size = New System.Drawing.Size(107, 17)
        Me.l_Telefonnummer.TabIndex = 5
        Me.l_Telefonnummer.Text = "Telefonnummer"
        Me.l_Telefonnummer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_SNzumWahlspeicher
        '
        Me.l_SNzumWahlspeicher.Location = New System.Drawing.Point(392, 393)
        Me.l_SNzumWahlspeicher.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_SNzumWahlspeicher.Name = "l_SNzumWahlspeicher"
        Me.l_SNzumWahlspeicher.Size = New System.Drawing.Size(121, 62)
        Me.l_SNzumWahlspeicher.TabIndex = 4
        Me.l_SNzumWahlspeicher.Text = "SN zum " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wahlspeicher"
        Me.l_SNzumWahlspeicher.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_Wahlspeichernummer
        '
        Me.l_Wahlspeichernummer.Location = New System.Drawing.Point(269, 393)
        Me.l_Wahlspeichernummer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_Wahlspeichernummer.Name = "l_Wahlspeichernummer"
        Me.l_Wahlspeichernummer.Size = New System.Drawing.Size(115, 62)
        Me.l_Wahlspeichernummer.TabIndex = 3
        Me.l_Wahlspeichernummer.Text = "Wahlspeicher-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nummer"
        Me.l_Wahlspeichernummer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_Bezeichnung
        '
        Me.l_Bezeichnung.AutoSize = True
        Me.l_Bezeichnung.Location = New System.Drawing.Point(57, 393)
        Me.l_Bezeichnung.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_Bezeichnung.Name = "l_Bezeichnung"
        Me.l_Bezeichnung.Size = New System.Drawing.Size(90, 17)
        Me.l_Bezeichnung.TabIndex = 2
        Me.l_Bezeichnung.Text = "Bezeichnung"
        Me.l_Bezeichnung.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabSensor
        '
        Me.TabSensor.BackColor = System.Drawing.SystemColors.Control
        Me.TabSensor.Controls.Add(Me.gb_Sensorfunktion)
        Me.TabSensor.Controls.Add(Me.cbox_EPort_WMEM_Nummer)
        Me.TabSensor.Controls.Add(Me.gb_WahlspeicherSensor)
        Me.TabSensor.Controls.Add(Me.l_EPort_WMEM_Nummer)
        Me.TabSensor.Location = New System.Drawing.Point(4, 25)
        Me.TabSensor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabSensor.Name = "TabSensor"
        Me.TabSensor.Size = New System.Drawing.Size(1587, 765)
        Me.TabSensor.TabIndex = 3
        Me.TabSensor.Text = "Sensor"
        '
        'gb_Sensorfunktion
        '
        Me.gb_Sensorfunktion.Controls.Add(Me.rb_SensorModeCTRL1)
        Me.gb_Sensorfunktion.Controls.Add(Me.rb_SensorModeCTRL2)
        Me.gb_Sensorfunktion.Controls.Add(Me.cbox_EPort_AS_Adresse)
        Me.gb_Sensorfunktion.Controls.Add(Me.rb_SensorModeCTRL3)
        Me.gb_Sensorfunktion.Controls.Add(Me.rb_SensorModeCTRL4)
        Me.gb_Sensorfunktion.Controls.Add(Me.l_EPort_AS_Adresse)
        Me.gb_Sensorfunktion.Location = New System.Drawing.Point(76, 58)
        Me.gb_Sensorfunktion.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Sensorfunktion.Name = "gb_Sensorfunktion"
        Me.gb_Sensorfunktion.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_Sensorfunktion.Size = New System.Drawing.Size(483, 199)
        Me.gb_Sensorfunktion.TabIndex = 0
        Me.gb_Sensorfunktion.TabStop = False
        Me.gb_Sensorfunktion.Text = "Sensorfunktion"
        '
        'rb_SensorModeCTRL1
        '
        Me.rb_SensorModeCTRL1.AutoSize = True
        Me.rb_SensorModeCTRL1.Location = New System.Drawing.Point(21, 23)
        Me.rb_SensorModeCTRL1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_SensorModeCTRL1.Name = "rb_SensorModeCTRL1"
        Me.rb_SensorModeCTRL1.Size = New System.Drawing.Size(213, 21)
        Me.rb_SensorModeCTRL1.TabIndex = 0
        Me.rb_SensorModeCTRL1.TabStop = True
        Me.rb_SensorModeCTRL1.Text = "Anruf auslösen, nur Alarmton"
        Me.rb_SensorModeCTRL1.UseVisualStyleBackColor = True
        '
        'rb_SensorModeCTRL2
        '
        Me.rb_SensorModeCTRL2.AutoSize = True
        Me.rb_SensorModeCTRL2.Location = New System.Drawing.Point(21, 52)
        Me.rb_SensorModeCTRL2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_SensorModeCTRL2.Name = "rb_SensorModeCTRL2"
        Me.rb_SensorModeCTRL2.Size = New System.Drawing.Size(239, 21)
        Me.rb_SensorModeCTRL2.TabIndex = 1
        Me.rb_SensorModeCTRL2.TabStop = True
        Me.rb_SensorModeCTRL2.Text = "Anruf auslösen, Sprechen zur AS"
        Me.rb_SensorModeCTRL2.UseVisualStyleBackColor = True
        '
        'cbox_EPort_AS_Adresse
        '
        Me.cbox_EPort_AS_Adresse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_EPort_AS_Adresse.FormattingEnabled = True
        Me.cbox_EPort_AS_Adresse.Location = New System.Drawing.Point(220, 79)
        Me.cbox_EPort_AS_Adresse.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbox_EPort_AS_Adresse.Name = "cbox_EPort_AS_Adresse"
        Me.cbox_EPort_AS_Adresse.Size = New System.Drawing.Size(139, 24)
        Me.cbox_EPort_AS_Adresse.TabIndex = 2
        '
        'rb_SensorModeCTRL3
        '
        Me.rb_SensorModeCTRL3.AutoSize = True
        Me.rb_SensorModeCTRL3.Location = New System.Drawing.Point(21, 116)
        Me.rb_SensorModeCTRL3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_SensorModeCTRL3.Name = "rb_SensorModeCTRL3"
        Me.rb_SensorModeCTRL3.Size = New System.Drawing.Size(219, 21)
        Me.rb_SensorModeCTRL3.TabIndex = 2
        Me.rb_SensorModeCTRL3.TabStop = True
        Me.rb_SensorModeCTRL3.Text = "Türöffnerkommmando senden"
        Me.rb_SensorModeCTRL3.UseVisualStyleBackColor = True
        '
        'rb_SensorModeCTRL4
        '
        Me.rb_SensorModeCTRL4.AutoSize = True
        Me.rb_SensorModeCTRL4.Location = New System.Drawing.Point(21, 149)
        Me.rb_SensorModeCTRL4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_SensorModeCTRL4.Name = "rb_SensorModeCTRL4"
        Me.rb_SensorModeCTRL4.Size = New System.Drawing.Size(185, 21)
        Me.rb_SensorModeCTRL4.TabIndex = 3
        Me.rb_SensorModeCTRL4.TabStop = True
        Me.rb_SensorModeCTRL4.Text = "Tag/ Nacht Umschaltung"
        Me.rb_SensorModeCTRL4.UseVisualStyleBackColor = True
        '
        'l_EPort_AS_Adresse
        '
        Me.l_EPort_AS_Adresse.AutoSize = True
        Me.l_EPort_AS_Adresse.Location = New System.Drawing.Point(47, 82)
        Me.l_EPort_AS_Adresse.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_EPort_AS_Adresse.Name = "l_EPort_AS_Adresse"
        Me.l_EPort_AS_Adresse.Size = New System.Drawing.Size(148, 17)
        Me.l_EPort_AS_Adresse.TabIndex = 1
        Me.l_EPort_AS_Adresse.Text = "AS-Adresse bei Anruf:"
        '
        'cbox_EPort_WMEM_Nummer
        '
        Me.cbox_EPort_WMEM_Nummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_EPort_WMEM_Nummer.FormattingEnabled = True
        Me.cbox_EPort_WMEM_Nummer.Location = New System.Drawing.Point(357, 284)
        Me.cbox_EPort_WMEM_Nummer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbox_EPort_WMEM_Nummer.Name = "cbox_EPort_WMEM_Nummer"
        Me.cbox_EPort_WMEM_Nummer.Size = New System.Drawing.Size(165, 24)
        Me.cbox_EPort_WMEM_Nummer.TabIndex = 4
        '
        'gb_WahlspeicherSensor
        '
        Me.gb_WahlspeicherSensor.Controls.Add(Me.l_AktorSchaltzeit_Sensor)
        Me.gb_WahlspeicherSensor.Controls.Add(Me.l_TOEAutomatik_Sensor)
        Me.gb_WahlspeicherSensor.Controls.Add(Me.l_Rufzeit_Sensor)
        Me.gb_WahlspeicherSensor.Controls.Add(Me.l_WahlspeicherNachtbetrieb_Sensor)
        Me.gb_WahlspeicherSensor.Controls.Add(Me.l_NachfolgenderWahlspeicher_Sensor)
        Me.gb_WahlspeicherSensor.Controls.Add(Me.l_Telefonnummer_Sensor)
        Me.gb_WahlspeicherSensor.Controls.Add(Me.l_bezeichnung_Sensor)
        Me.gb_WahlspeicherSensor.Location = New System.Drawing.Point(76, 366)
        Me.gb_WahlspeicherSensor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_WahlspeicherSensor.Name = "gb_WahlspeicherSensor"
        Me.gb_WahlspeicherSensor.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_WahlspeicherSensor.Size = New System.Drawing.Size(1109, 164)
        Me.gb_WahlspeicherSensor.TabIndex = 5
        Me.gb_WahlspeicherSensor.TabStop = False
        Me.gb_WahlspeicherSensor.Text = "Wahlspeicher zum Sensor"
        '
        'l_AktorSchaltzeit_Sensor
        '
        Me.l_AktorSchaltzeit_Sensor.Location = New System.Drawing.Point(948, 33)
        Me.l_AktorSchaltzeit_Sensor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_AktorSchaltzeit_Sensor.Name = "l_AktorSchaltzeit_Sensor"
        Me.l_AktorSchaltzeit_Sensor.Size = New System.Drawing.Size(97, 62)
        Me.l_AktorSchaltzeit_Sensor.TabIndex = 17
        Me.l_AktorSchaltzeit_Sensor.Text = "Aktor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Schaltzeit"
        Me.l_AktorSchaltzeit_Sensor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_TOEAutomatik_Sensor
        '
        Me.l_TOEAutomatik_Sensor.Location = New System.Drawing.Point(824, 33)
        Me.l_TOEAutomatik_Sensor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_TOEAutomatik_Sensor.Name = "l_TOEAutomatik_Sensor"
        Me.l_TOEAutomatik_Sensor.Size = New System.Drawing.Size(128, 62)
        Me.l_TOEAutomatik_Sensor.TabIndex = 16
        Me.l_TOEAutomatik_Sensor.Text = "TÖ Automatik" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aktivieren"
        Me.l_TOEAutomatik_Sensor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_Rufzeit_Sensor
        '
        Me.l_Rufzeit_Sensor.Location = New System.Drawing.Point(728, 33)
        Me.l_Rufzeit_Sensor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_Rufzeit_Sensor.Name = "l_Rufzeit_Sensor"
        Me.l_Rufzeit_Sensor.Size = New System.Drawing.Size(88, 62)
        Me.l_Rufzeit_Sensor.TabIndex = 15
        Me.l_Rufzeit_Sensor.Text = "Rufzeit"
        Me.l_Rufzeit_Sensor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_WahlspeicherNachtbetrieb_Sensor
        '
        Me.l_WahlspeicherNachtbetrieb_Sensor.Location = New System.Drawing.Point(600, 33)
        Me.l_WahlspeicherNachtbetrieb_Sensor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_WahlspeicherNachtbetrieb_Sensor.Name = "l_WahlspeicherNachtbetrieb_Sensor"
        Me.l_WahlspeicherNachtbetrieb_Sensor.Size = New System.Drawing.Size(120, 62)
        Me.l_WahlspeicherNachtbetrieb_Sensor.TabIndex = 14
        Me.l_WahlspeicherNachtbetrieb_Sensor.Text = "Wahlspeicher" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nachtbetrieb"
        Me.l_WahlspeicherNachtbetrieb_Sensor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_NachfolgenderWahlspeicher_Sensor
        '
        Me.l_NachfolgenderWahlspeicher_Sensor.Location = New System.Drawing.Point(472, 33)
        Me.l_NachfolgenderWahlspeicher_Sensor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_NachfolgenderWahlspeicher_Sensor.Name = "l_NachfolgenderWahlspeicher_Sensor"
        Me.l_NachfolgenderWahlspeicher_Sensor.Size = New System.Drawing.Size(132, 62)
        Me.l_NachfolgenderWahlspeicher_Sensor.TabIndex = 13
        Me.l_NachfolgenderWahlspeicher_Sensor.Text = "Nachfolgender" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wahlspeicher"
        Me.l_NachfolgenderWahlspeicher_Sensor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_Telefonnummer_Sensor
        '
        Me.l_Telefonnummer_Sensor.AutoSize = True
        Me.l_Telefonnummer_Sensor.Location = New System.Drawing.Point(317, 33)
        Me.l_Telefonnummer_Sensor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_Telefonnummer_Sensor.Name = "l_Telefonnummer_Sensor"
        Me.l_Telefonnummer_Sensor.Size = New System.Drawing.Size(107, 17)
        Me.l_Telefonnummer_Sensor.TabIndex = 12
        Me.l_Telefonnummer_Sensor.Text = "Telefonnummer"
        Me.l_Telefonnummer_Sensor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_bezeichnung_Sensor
        '
        Me.l_bezeichnung_Sensor.AutoSize = True
        Me.l_bezeichnung_Sensor.Location = New System.Drawing.Point(47, 33)
        Me.l_bezeichnung_Sensor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_bezeichnung_Sensor.Name = "l_bezeichnung_Sensor"
        Me.l_bezeichnung_Sensor.Size = New System.Drawing.Size(90, 17)
        Me.l_bezeichnung_Sensor.TabIndex = 11
        Me.l_bezeichnung_Sensor.Text = "Bezeichnung"
        Me.l_bezeichnung_Sensor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_EPort_WMEM_Nummer
        '
        Me.l_EPort_WMEM_Nummer.Location = New System.Drawing.Point(83, 288)
        Me.l_EPort_WMEM_Nummer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_EPort_WMEM_Nummer.Name = "l_EPort_WMEM_Nummer"
        Me.l_EPort_WMEM_Nummer.Size = New System.Drawing.Size(236, 58)
        Me.l_EPort_WMEM_Nummer.TabIndex = 3
        Me.l_EPort_WMEM_Nummer.Text = "Wahlspeicher Nummer:"
        '
        'TabInternrufe
        '
        Me.TabInternrufe.BackColor = System.Drawing.SystemColors.Control
        Me.TabInternrufe.Controls.Add(Me.gb_InternrufeZumTKI)
        Me.TabInternrufe.Controls.Add(Me.gb_InternrufeVomTKI)
        Me.TabInternrufe.Location = New System.Drawing.Point(4, 25)
        Me.TabInternrufe.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabInternrufe.Name = "TabInternrufe"
        Me.TabInternrufe.Size = New System.Drawing.Size(1587, 765)
        Me.TabInternrufe.TabIndex = 4
        Me.TabInternrufe.Text = "Internrufe"
        '
        'gb_InternrufeZumTKI
        '
        Me.gb_InternrufeZumTKI.Controls.Add(Me.rb_StatusInternrufe1)
        Me.gb_InternrufeZumTKI.Controls.Add(Me.rb_StatusInternrufe2)
        Me.gb_InternrufeZumTKI.Controls.Add(Me.rb_StatusInternrufe3)
        Me.gb_InternrufeZumTKI.Location = New System.Drawing.Point(84, 53)
        Me.gb_InternrufeZumTKI.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_InternrufeZumTKI.Name = "gb_InternrufeZumTKI"
        Me.gb_InternrufeZumTKI.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_InternrufeZumTKI.Size = New System.Drawing.Size(264, 144)
        Me.gb_InternrufeZumTKI.TabIndex = 0
        Me.gb_InternrufeZumTKI.TabStop = False
        Me.gb_InternrufeZumTKI.Text = "Internrufe zum TKI"
        '
        'rb_StatusInternrufe1
        '
        Me.rb_StatusInternrufe1.AutoSize = True
        Me.rb_StatusInternrufe1.Location = New System.Drawing.Point(23, 37)
        Me.rb_StatusInternrufe1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_StatusInternrufe1.Name = "rb_StatusInternrufe1"
        Me.rb_StatusInternrufe1.Size = New System.Drawing.Size(93, 21)
        Me.rb_StatusInternrufe1.TabIndex = 0
        Me.rb_StatusInternrufe1.Text = "ignorieren"
        Me.rb_StatusInternrufe1.UseVisualStyleBackColor = True
        '
        'rb_StatusInternrufe2
        '
        Me.rb_StatusInternrufe2.AutoSize = True
        Me.rb_StatusInternrufe2.Location = New System.Drawing.Point(23, 65)
        Me.rb_StatusInternrufe2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_StatusInternrufe2.Name = "rb_StatusInternrufe2"
        Me.rb_StatusInternrufe2.Size = New System.Drawing.Size(90, 21)
        Me.rb_StatusInternrufe2.TabIndex = 1
        Me.rb_StatusInternrufe2.Text = "als Türruf"
        Me.rb_StatusInternrufe2.UseVisualStyleBackColor = True
        '
        'rb_StatusInternrufe3
        '
        Me.rb_StatusInternrufe3.AutoSize = True
        Me.rb_StatusInternrufe3.Location = New System.Drawing.Point(23, 94)
        Me.rb_StatusInternrufe3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rb_StatusInternrufe3.Name = "rb_StatusInternrufe3"
        Me.rb_StatusInternrufe3.Size = New System.Drawing.Size(113, 21)
        Me.rb_StatusInternrufe3.TabIndex = 2
        Me.rb_StatusInternrufe3.Text = "als Etagenruf"
        Me.rb_StatusInternrufe3.UseVisualStyleBackColor = True
        '
        'gb_InternrufeVomTKI
        '
        Me.gb_InternrufeVomTKI.Controls.Add(Me.cb_InternSN1)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.tb_BezeichnungInternSN1)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.tb_InternSN1)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.cb_InternSN2)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.tb_BezeichnungInternSN2)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.tb_InternSN2)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.cb_InternSN3)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.tb_BezeichnungInternSN3)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.tb_InternSN3)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.l_aktiv)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.l_Taste6)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.l_SN)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.l_Taste5)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.l_Taste4)
        Me.gb_InternrufeVomTKI.Controls.Add(Me.l_Bezeichnung_Internrufe)
        Me.gb_InternrufeVomTKI.Location = New System.Drawing.Point(356, 53)
        Me.gb_InternrufeVomTKI.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_InternrufeVomTKI.Name = "gb_InternrufeVomTKI"
        Me.gb_InternrufeVomTKI.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gb_InternrufeVomTKI.Size = New System.Drawing.Size(507, 202)
        Me.gb_InternrufeVomTKI.TabIndex = 1
        Me.gb_InternrufeVomTKI.TabStop = False
        Me.gb_InternrufeVomTKI.Text = "Internrufe vom TKI"
        '
        'cb_InternSN1
        '
        Me.cb_InternSN1.AutoSize = True
        Me.cb_InternSN1.Location = New System.Drawing.Point(133, 68)
        Me.cb_InternSN1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cb_InternSN1.Name = "cb_InternSN1"
        Me.cb_InternSN1.Size = New System.Drawing.Size(18, 17)
        Me.cb_InternSN1.TabIndex = 0
        Me.cb_InternSN1.UseVisualStyleBackColor = True
        '
        'tb_BezeichnungInternSN1
        '
        Me.tb_BezeichnungInternSN1.Location = New System.Drawing.Point(196, 64)
        Me.tb_BezeichnungInternSN1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tb_BezeichnungInternSN1.Name = "tb_BezeichnungInternSN1"
        Me.tb_BezeichnungInternSN1.Size = New System.Drawing.Size(132, 22)
        Me.tb_BezeichnungInternSN1.TabIndex = 1
        '
        'tb_InternSN1
        '
        Me.tb_InternSN1.AllowDrop = True
        Me.tb_InternSN1.Location = New System.Drawing.Point(361, 64)
        Me.tb_InternSN1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tb_InternSN1.MaxLength = 7
        Me.tb_InternSN1.Name = "tb_InternSN1"
        Me.tb_InternSN1.Size = New System.Drawing.Size(99, 22)
        Me.tb_InternSN1.TabIndex = 14
        Me.tb_InternSN1.Text = "0"
        '
        'cb_InternSN2
        '
        Me.cb_InternSN2.AutoSize = True
        Me.cb_InternSN2.Location = New System.Drawing.Point(133, 100)
        Me.cb_InternSN2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cb_InternSN2.Name = "cb_InternSN2"
        Me.cb_InternSN2.Size = New System.Drawing.Size(18, 17)
        Me.cb_InternSN2.TabIndex = 5
        Me.cb_InternSN2.UseVisualStyleBackColor = True
        '
        'tb_BezeichnungInternSN2
        '
        Me.tb_BezeichnungInternSN2.Location = New System.Drawing.Point(196, 96)
        Me.tb_BezeichnungInternSN2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tb_BezeichnungInternSN2.Name = "tb_BezeichnungInternSN2"
        Me.tb_BezeichnungInternSN2.Size = New System.Drawing.Size(132, 22)
        Me.tb_BezeichnungInternSN2.TabIndex = 6
        '
        'tb_InternSN2
        '
        Me.tb_InternSN2.AllowDrop = True
        Me.tb_InternSN2.Location = New System.Drawing.Point(361, 96)
        Me.tb_InternSN2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tb_InternSN2.MaxLength = 7
        Me.tb_InternSN2.Name = "tb_InternSN2"
        Me.tb_InternSN2.Size = New System.Drawing.Size(99, 22)
        Me.tb_InternSN2.TabIndex = 9
        Me.tb_InternSN2.Text = "0"
        '
        'cb_InternSN3
        '
        Me.cb_InternSN3.AutoSize = True
        Me.cb_InternSN3.Location = New System.Drawing.Point(133, 132)
        Me.cb_InternSN3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cb_InternSN3.Name = "cb_InternSN3"
        Me.cb_InternSN3.Size = New System.Drawing.Size(18, 17)
        Me.cb_InternSN3.TabIndex = 10
        Me.cb_InternSN3.UseVisualStyleBackColor = True
        '
        'tb_BezeichnungInternSN3
        '
        Me.tb_BezeichnungInternSN3.Location = New System.Drawing.Point(196, 128)
        Me.tb_BezeichnungInternSN3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tb_BezeichnungInternSN3.Name = "tb_BezeichnungInternSN3"
        Me.tb_BezeichnungInternSN3.Size = New System.Drawing.Size(132, 22)
        Me.tb_BezeichnungInternSN3.TabIndex = 11
        '
        'tb_InternSN3
        '
        Me.tb_InternSN3.AllowDrop = True
        Me.tb_InternSN3.Location = New System.Drawing.Point(361, 128)
        Me.tb_InternSN3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tb_InternSN3.MaxLength = 7
        Me.tb_InternSN3.Name = "tb_InternSN3"
        Me.tb_InternSN3.Size = New System.Drawing.Size(99, 22)
        Me.tb_InternSN3.TabIndex = 4
        Me.tb_InternSN3.Text = "0"
        '
        'l_aktiv
        '
        Me.l_aktiv.AutoSize = True
        Me.l_aktiv.Location = New System.Drawing.Point(129, 43)
        Me.l_aktiv.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_aktiv.Name = "l_aktiv"
        Me.l_aktiv.Size = New System.Drawing.Size(41, 17)
        Me.l_aktiv.TabIndex = 16
        Me.l_aktiv.Text = "aktiv:"
        '
        'l_Taste6
        '
        Me.l_Taste6.AutoSize = True
        Me.l_Taste6.Location = New System.Drawing.Point(39, 132)
        Me.l_Taste6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_Taste6.Name = "l_Taste6"
        Me.l_Taste6.Size = New System.Drawing.Size(61, 17)
        Me.l_Taste6.TabIndex = 15
        Me.l_Taste6.Text = "Taste-6:"
        '
        'l_SN
        '
        Me.l_SN.AutoSize = True
        Me.l_SN.Location = New System.Drawing.Point(357, 43)
        Me.l_SN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_SN.Name = "l_SN"
        Me.l_SN.Size = New System.Drawing.Size(31, 17)
        Me.l_SN.TabIndex = 13
        Me.l_SN.Text = "SN:"
        '
        'l_Taste5
        '
        Me.l_Taste5.AutoSize = True
        Me.l_Taste5.Location = New System.Drawing.Point(39, 100)
        Me.l_Taste5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_Taste5.Name = "l_Taste5"
        Me.l_Taste5.Size = New System.Drawing.Size(61, 17)
        Me.l_Taste5.TabIndex = 8
        Me.l_Taste5.Text = "Taste-5:"
        '
        'l_Taste4
        '
        Me.l_Taste4.AutoSize = True
        Me.l_Taste4.Location = New System.Drawing.Point(39, 68)
        Me.l_Taste4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_Taste4.Name = "l_Taste4"
        Me.l_Taste4.Size = New System.Drawing.Size(61, 17)
        Me.l_Taste4.TabIndex = 3
        Me.l_Taste4.Text = "Taste-4:"
        '
        'l_Bezeichnung_Internrufe
        '
        Me.l_Bezeichnung_Internrufe.AutoSize = True
        Me.l_Bezeichnung_Internrufe.Location = New System.Drawing.Point(192, 43)
        Me.l_Bezeichnung_Internrufe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l_Bezeichnung_Internrufe.Name = "l_Bezeichnung_Internrufe"
        Me.l_Bezeichnung_Internrufe.Size = New System.Drawing.Size(94, 17)
        Me.l_Bezeichnung_Internrufe.TabIndex = 2
        Me.l_Bezeichnung_Internrufe.Text = "Bezeichnung:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(913, 319)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 26)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Aktor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Schaltzeit"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(822, 319)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 26)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "TÖ Automatik" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aktivieren"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(417, 261)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(57, 25)
        Me.ComboBox1.TabIndex = 16
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(340, 266)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 13)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "Blocknummer"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(754, 319)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 13)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "Rufzeit"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(653, 319)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 26)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "Wahlspeicher" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nachtbetrieb"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(560, 319)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 26)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "Nachfolgender" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wahlspeicher"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(431, 319)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 13)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "Telefonnummer"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(313, 319)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 26)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "SN zum " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wahlspeicher"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(213, 319)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(75, 26)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Wahlspeicher-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nummer"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(43, 319)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(69, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Bezeichnung"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.ComboBox2)
        Me.GroupBox17.Controls.Add(Me.Label34)
        Me.GroupBox17.Controls.Add(Me.GroupBox21)
        Me.GroupBox17.Location = New System.Drawing.Point(28, 24)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(269, 280)
        Me.GroupBox17.TabIndex = 0
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Amtskennziffer"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(97, 242)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(46, 25)
        Me.ComboBox2.TabIndex = 10
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(15, 245)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(101, 17)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "Amtskennziffer"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.RadioButton1)
        Me.GroupBox21.Controls.Add(Me.RadioButton2)
        Me.GroupBox21.Controls.Add(Me.RadioButton3)
        Me.GroupBox21.Controls.Add(Me.RadioButton4)
        Me.GroupBox21.Controls.Add(Me.RadioButton5)
        Me.GroupBox21.Controls.Add(Me.RadioButton6)
        Me.GroupBox21.Controls.Add(Me.RadioButton7)
        Me.GroupBox21.Controls.Add(Me.RadioButton8)
        Me.GroupBox21.Location = New System.Drawing.Point(18, 31)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(217, 198)
        Me.GroupBox21.TabIndex = 0
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Amtskennziffer vor der Wahlziffer"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(16, 157)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(96, 21)
        Me.RadioButton1.TabIndex = 7
        Me.RadioButton1.Text = "** - wählen"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(-126, 167)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(122, 21)
        Me.RadioButton2.TabIndex = 6
        Me.RadioButton2.Text = "Amtskennziffer"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(16, 134)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(146, 21)
        Me.RadioButton3.TabIndex = 5
        Me.RadioButton3.Text = "Flash + ** - wählen"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(16, 111)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(141, 21)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.Text = "Flash + * - wählen"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(16, 88)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(94, 21)
        Me.RadioButton5.TabIndex = 3
        Me.RadioButton5.Text = "# - wählen"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(16, 65)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(91, 21)
        Me.RadioButton6.TabIndex = 2
        Me.RadioButton6.Text = "* - wählen"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(16, 42)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(217, 21)
        Me.RadioButton7.TabIndex = 1
        Me.RadioButton7.Text = "100ms Flash Impuls erzeugen"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(16, 19)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(193, 21)
        Me.RadioButton8.TabIndex = 0
        Me.RadioButton8.Text = "2-stellig, benutzerdefiniert"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'dialog_fbo1100
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1595, 794)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_fbo1100"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_fbo1100"
        Me.TabControl1.ResumeLayout(False)
        Me.TabParameter.ResumeLayout(False)
        Me.TabParameter.PerformLayout()
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        Me.gb_Verbindungsaufbau.ResumeLayout(False)
        Me.gb_Verbindungsaufbau.PerformLayout()
        Me.gb_FormatTueroeffner.ResumeLayout(False)
        Me.gb_FormatTueroeffner.PerformLayout()
        Me.gb_Busschleife.ResumeLayout(False)
        Me.gb_Busschleife.PerformLayout()
        Me.gb_SprechzeitSteuern.ResumeLayout(False)
        Me.gb_SprechzeitSteuern.PerformLayout()
        Me.TabTelefonSchnittstelle.ResumeLayout(False)
        Me.gb_AnrufBeimTKI.ResumeLayout(False)
        Me.gb_ReaktionNachBelegen.ResumeLayout(False)
        Me.gb_ReaktionNachBelegen.PerformLayout()
        Me.gb_PINCode.ResumeLayout(False)
        Me.gb_PINCode.PerformLayout()
        Me.gb_EingangsPIN.ResumeLayout(False)
        Me.gb_EingangsPIN.PerformLayout()
        Me.gb_TastenfunktionenSprechen.ResumeLayout(False)
        Me.gb_TastenfunktionenSprechen.PerformLayout()
        Me.gb_AnrufVomTKI.ResumeLayout(False)
        Me.gb_AnrufVomTKI.PerformLayout()
        Me.gb_Wahlarten.ResumeLayout(False)
        Me.gb_Wahlarten.PerformLayout()
        Me.gb_Verbindungsstart.ResumeLayout(False)
        Me.gb_Verbindungsstart.PerformLayout()
        Me.gb_tastenfunktionenAnruf.ResumeLayout(False)
        Me.gb_tastenfunktionenAnruf.PerformLayout()
        Me.gb_Amtstyp.ResumeLayout(False)
        Me.gb_Amtstyp.PerformLayout()
        Me.gb_ATInRuftonTimeout.ResumeLayout(False)
        Me.gb_ATInRuftonTimeout.PerformLayout()
        Me.gb_RuftonAustastung.ResumeLayout(False)
        Me.gb_RuftonAustastung.PerformLayout()
        Me.gb_TKIKennton.ResumeLayout(False)
        Me.gb_TKIKennton.PerformLayout()
        Me.gb_BesetzttonErkennung.ResumeLayout(False)
        Me.gb_BesetzttonErkennung.PerformLayout()
        Me.TabWahlspeicher.ResumeLayout(False)
        Me.TabWahlspeicher.PerformLayout()
        Me.gb_Amtskennziffer.ResumeLayout(False)
        Me.gb_Amtskennziffer.PerformLayout()
        Me.gb_AmtskennzifferVorDerWahlziffer.ResumeLayout(False)
        Me.gb_AmtskennzifferVorDerWahlziffer.PerformLayout()
        Me.TabSensor.ResumeLayout(False)
        Me.gb_Sensorfunktion.ResumeLayout(False)
        Me.gb_Sensorfunktion.PerformLayout()
        Me.gb_WahlspeicherSensor.ResumeLayout(False)
        Me.gb_WahlspeicherSensor.PerformLayout()
        Me.TabInternrufe.ResumeLayout(False)
        Me.gb_InternrufeZumTKI.ResumeLayout(False)
        Me.gb_InternrufeZumTKI.PerformLayout()
        Me.gb_InternrufeVomTKI.ResumeLayout(False)
        Me.gb_InternrufeVomTKI.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
