<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_bre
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tab_Para = New System.Windows.Forms.TabPage()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.l_software = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rb_toggle = New System.Windows.Forms.RadioButton()
        Me.rb_not_toggle = New System.Windows.Forms.RadioButton()
        Me.cb_prosperre = New System.Windows.Forms.CheckBox()
        Me.cb_anzug = New System.Windows.Forms.ComboBox()
        Me.cb_abfall = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tb_bemerkung = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Tab_SN1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cb_etagenruf_sn1 = New System.Windows.Forms.CheckBox()
        Me.cb_tuerruf_sn1 = New System.Windows.Forms.CheckBox()
        Me.cb_internruf_sn1 = New System.Windows.Forms.CheckBox()
        Me.cb_tueroeffner_sn1 = New System.Windows.Forms.CheckBox()
        Me.cb_gespraech_sn1 = New System.Windows.Forms.CheckBox()
        Me.cb_steuer_sn1 = New System.Windows.Forms.CheckBox()
        Me.tb_sn1 = New CymeLin.seriennummer()
        Me.tb_sfk_sn1 = New CymeLin.steuerfunktion()
        Me.l_sfk_sn1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb_sn1_not_toggle = New System.Windows.Forms.RadioButton()
        Me.rb_sn1_toggle1 = New System.Windows.Forms.RadioButton()
        Me.rb_sn1_toggle2 = New System.Windows.Forms.RadioButton()
        Me.Tab_SN2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cb_etagenruf_sn2 = New System.Windows.Forms.CheckBox()
        Me.cb_tuerruf_sn2 = New System.Windows.Forms.CheckBox()
        Me.cb_internruf_sn2 = New System.Windows.Forms.CheckBox()
        Me.cb_tueroeffner_sn2 = New System.Windows.Forms.CheckBox()
        Me.cb_gespraech_sn2 = New System.Windows.Forms.CheckBox()
        Me.cb_steuer_sn2 = New System.Windows.Forms.CheckBox()
        Me.tb_sn2 = New CymeLin.seriennummer()
        Me.tb_sfk_sn2 = New CymeLin.steuerfunktion()
        Me.l_sfk_sn2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rb_sn2_not_toggle = New System.Windows.Forms.RadioButton()
        Me.rb_sn2_toggle1 = New System.Windows.Forms.RadioButton()
        Me.rb_sn2_toggle2 = New System.Windows.Forms.RadioButton()
        Me.Tab_Allg_Ausl = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rb_aa_not_toggle = New System.Windows.Forms.RadioButton()
        Me.rb_aa_toggle1 = New System.Windows.Forms.RadioButton()
        Me.rb_aa_toggle2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cb_tuerruf_ausl = New System.Windows.Forms.CheckBox()
        Me.cb_tuerkurz_ausl = New System.Windows.Forms.CheckBox()
        Me.cb_tuerlang_ausl = New System.Windows.Forms.CheckBox()
        Me.cb_licht_ausl = New System.Windows.Forms.CheckBox()
        Me.cb_gespraech_ausl = New System.Windows.Forms.CheckBox()
        Me.cb_zutritt_ausl = New System.Windows.Forms.CheckBox()
        Me.cb_as_ausl = New CymeLin.as_combobox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.cb_etagenruf_ausl = New System.Windows.Forms.CheckBox()
        Me.cb_sfk_ausl = New System.Windows.Forms.CheckBox()
        Me.tb_sfk_ausl = New CymeLin.steuerfunktion()
        Me.cb_ruecksetzen_ausl = New System.Windows.Forms.CheckBox()
        Me.Tab_Melder = New System.Windows.Forms.TabPage()
        Me.tb_protokoll_melder = New CymeLin.hexfield()
        Me.cb_beischliessen_melder = New System.Windows.Forms.CheckBox()
        Me.cb_beioeffnen_melder = New System.Windows.Forms.CheckBox()
        Me.cb_schliesst_sensor1 = New System.Windows.Forms.CheckBox()
        Me.cb_schliesst_sensor2 = New System.Windows.Forms.CheckBox()
        Me.cb_oeffnetrelais_melder = New System.Windows.Forms.CheckBox()
        Me.b_protokoll = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Tab_Etagen = New System.Windows.Forms.TabPage()
        Me.tb_sn1_el = New CymeLin.seriennummer()
        Me.tb_sn2_el = New CymeLin.seriennummer()
        Me.tb_sn3_el = New CymeLin.seriennummer()
        Me.tb_sn4_el = New CymeLin.seriennummer()
        Me.tb_sn5_el = New CymeLin.seriennummer()
        Me.tb_sn6_el = New CymeLin.seriennummer()
        Me.tb_sn7_el = New CymeLin.seriennummer()
        Me.tb_sn8_el = New CymeLin.seriennummer()
        Me.tb_sn9_el = New CymeLin.seriennummer()
        Me.tb_sn10_el = New CymeLin.seriennummer()
        Me.cb_steuer8_el = New System.Windows.Forms.CheckBox()
        Me.cb_steuer9_el = New System.Windows.Forms.CheckBox()
        Me.cb_steuer10_el = New System.Windows.Forms.CheckBox()
        Me.cb_tuerruf_el = New System.Windows.Forms.CheckBox()
        Me.b_snloeschen = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.Tab_Para.SuspendLayout()
        Me.gb_version.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Tab_SN1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Tab_SN2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Tab_Allg_Ausl.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Tab_Melder.SuspendLayout()
        Me.Tab_Etagen.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Tab_Para)
        Me.TabControl1.Controls.Add(Me.Tab_SN1)
        Me.TabControl1.Controls.Add(Me.Tab_SN2)
        Me.TabControl1.Controls.Add(Me.Tab_Allg_Ausl)
        Me.TabControl1.Controls.Add(Me.Tab_Melder)
        Me.TabControl1.Controls.Add(Me.Tab_Etagen)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabControl1.ItemSize = New System.Drawing.Size(200, 18)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(786, 579)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'Tab_Para
        '
        Me.Tab_Para.AutoScroll = True
        Me.Tab_Para.Controls.Add(Me.gb_version)
        Me.Tab_Para.Controls.Add(Me.GroupBox3)
        Me.Tab_Para.Controls.Add(Me.cb_prosperre)
        Me.Tab_Para.Controls.Add(Me.cb_anzug)
        Me.Tab_Para.Controls.Add(Me.cb_abfall)
        Me.Tab_Para.Controls.Add(Me.Label8)
        Me.Tab_Para.Controls.Add(Me.Label7)
        Me.Tab_Para.Controls.Add(Me.tb_bemerkung)
        Me.Tab_Para.Controls.Add(Me.Label6)
        Me.Tab_Para.Controls.Add(Me.tb_bezeichnung)
        Me.Tab_Para.Controls.Add(Me.Label5)
        Me.Tab_Para.Location = New System.Drawing.Point(4, 40)
        Me.Tab_Para.Name = "Tab_Para"
        Me.Tab_Para.Size = New System.Drawing.Size(778, 535)
        Me.Tab_Para.TabIndex = 3
        Me.Tab_Para.Text = "Parameter"
        Me.Tab_Para.UseVisualStyleBackColor = True
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(648, 13)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(118, 56)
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rb_toggle)
        Me.GroupBox3.Controls.Add(Me.rb_not_toggle)
        Me.GroupBox3.Location = New System.Drawing.Point(402, 23)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(222, 100)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Betriebsart"
        '
        'rb_toggle
        '
        Me.rb_toggle.AutoSize = True
        Me.rb_toggle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_toggle.Location = New System.Drawing.Point(19, 62)
        Me.rb_toggle.Name = "rb_toggle"
        Me.rb_toggle.Size = New System.Drawing.Size(104, 17)
        Me.rb_toggle.TabIndex = 1
        Me.rb_toggle.TabStop = True
        Me.rb_toggle.Text = "Ein-/ Umschalter"
        Me.rb_toggle.UseVisualStyleBackColor = True
        '
        'rb_not_toggle
        '
        Me.rb_not_toggle.AutoSize = True
        Me.rb_not_toggle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_not_toggle.Location = New System.Drawing.Point(19, 29)
        Me.rb_not_toggle.Name = "rb_not_toggle"
        Me.rb_not_toggle.Size = New System.Drawing.Size(106, 17)
        Me.rb_not_toggle.TabIndex = 0
        Me.rb_not_toggle.TabStop = True
        Me.rb_not_toggle.Text = "Ein-/ Ausschalter"
        Me.rb_not_toggle.UseVisualStyleBackColor = True
        '
        'cb_prosperre
        '
        Me.cb_prosperre.AutoSize = True
        Me.cb_prosperre.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_prosperre.Location = New System.Drawing.Point(412, 153)
        Me.cb_prosperre.Name = "cb_prosperre"
        Me.cb_prosperre.Size = New System.Drawing.Size(113, 17)
        Me.cb_prosperre.TabIndex = 9
        Me.cb_prosperre.Text = "Programmiersperre"
        Me.cb_prosperre.UseVisualStyleBackColor = True
        '
        'cb_anzug
        '
        Me.cb_anzug.FormattingEnabled = True
        Me.cb_anzug.Location = New System.Drawing.Point(209, 201)
        Me.cb_anzug.Name = "cb_anzug"
        Me.cb_anzug.Size = New System.Drawing.Size(121, 21)
        Me.cb_anzug.TabIndex = 5
        '
        'cb_abfall
        '
        Me.cb_abfall.FormattingEnabled = True
        Me.cb_abfall.Location = New System.Drawing.Point(209, 260)
        Me.cb_abfall.Name = "cb_abfall"
        Me.cb_abfall.Size = New System.Drawing.Size(121, 21)
        Me.cb_abfall.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(24, 263)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Abfallverzögerung:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(24, 204)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Anzugsverzögerung:"
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(108, 64)
        Me.tb_bemerkung.Multiline = True
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(222, 95)
        Me.tb_bemerkung.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(24, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Bemerkung:"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(108, 20)
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(132, 20)
        Me.tb_bezeichnung.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(24, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Bezeichnung:"
        '
        'Tab_SN1
        '
        Me.Tab_SN1.AutoScroll = True
        Me.Tab_SN1.Controls.Add(Me.GroupBox2)
        Me.Tab_SN1.Controls.Add(Me.GroupBox1)
        Me.Tab_SN1.Location = New System.Drawing.Point(4, 40)
        Me.Tab_SN1.Name = "Tab_SN1"
        Me.Tab_SN1.Size = New System.Drawing.Size(778, 535)
        Me.Tab_SN1.TabIndex = 4
        Me.Tab_SN1.Text = "Seriennummer 1"
        Me.Tab_SN1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cb_etagenruf_sn1)
        Me.GroupBox2.Controls.Add(Me.cb_tuerruf_sn1)
        Me.GroupBox2.Controls.Add(Me.cb_internruf_sn1)
        Me.GroupBox2.Controls.Add(Me.cb_tueroeffner_sn1)
        Me.GroupBox2.Controls.Add(Me.cb_gespraech_sn1)
        Me.GroupBox2.Controls.Add(Me.cb_steuer_sn1)
        Me.GroupBox2.Controls.Add(Me.tb_sn1)
        Me.GroupBox2.Controls.Add(Me.tb_sfk_sn1)
        Me.GroupBox2.Controls.Add(Me.l_sfk_sn1)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Location = New System.Drawing.Point(43, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(234, 285)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bedingung"
        '
        'cb_etagenruf_sn1
        '
        Me.cb_etagenruf_sn1.AutoSize = True
        Me.cb_etagenruf_sn1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_etagenruf_sn1.Location = New System.Drawing.Point(24, 33)
        Me.cb_etagenruf_sn1.Name = "cb_etagenruf_sn1"
        Me.cb_etagenruf_sn1.Size = New System.Drawing.Size(72, 17)
        Me.cb_etagenruf_sn1.TabIndex = 26
        Me.cb_etagenruf_sn1.Text = "Etagenruf"
        Me.cb_etagenruf_sn1.UseVisualStyleBackColor = True
        '
        'cb_tuerruf_sn1
        '
        Me.cb_tuerruf_sn1.AutoSize = True
        Me.cb_tuerruf_sn1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_tuerruf_sn1.Location = New System.Drawing.Point(24, 56)
        Me.cb_tuerruf_sn1.Name = "cb_tuerruf_sn1"
        Me.cb_tuerruf_sn1.Size = New System.Drawing.Size(54, 17)
        Me.cb_tuerruf_sn1.TabIndex = 27
        Me.cb_tuerruf_sn1.Text = "Türruf"
        Me.cb_tuerruf_sn1.UseVisualStyleBackColor = True
        '
        'cb_internruf_sn1
        '
        Me.cb_internruf_sn1.AutoSize = True
        Me.cb_internruf_sn1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_internruf_sn1.Location = New System.Drawing.Point(24, 79)
        Me.cb_internruf_sn1.Name = "cb_internruf_sn1"
        Me.cb_internruf_sn1.Size = New System.Drawing.Size(65, 17)
        Me.cb_internruf_sn1.TabIndex = 28
        Me.cb_internruf_sn1.Text = "Internruf"
        Me.cb_internruf_sn1.UseVisualStyleBackColor = True
        '
        'cb_tueroeffner_sn1
        '
        Me.cb_tueroeffner_sn1.AutoSize = True
        Me.cb_tueroeffner_sn1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_tueroeffner_sn1.Location = New System.Drawing.Point(24, 102)
        Me.cb_tueroeffner_sn1.Name = "cb_tueroeffner_sn1"
        Me.cb_tueroeffner_sn1.Size = New System.Drawing.Size(107, 17)
        Me.cb_tueroeffner_sn1.TabIndex = 29
        Me.cb_tueroeffner_sn1.Text = "Türöffnerfunktion"
        Me.cb_tueroeffner_sn1.UseVisualStyleBackColor = True
        '
        'cb_gespraech_sn1
        '
        Me.cb_gespraech_sn1.AutoSize = True
        Me.cb_gespraech_sn1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_gespraech_sn1.Location = New System.Drawing.Point(24, 125)
        Me.cb_gespraech_sn1.Name = "cb_gespraech_sn1"
        Me.cb_gespraech_sn1.Size = New System.Drawing.Size(110, 17)
        Me.cb_gespraech_sn1.TabIndex = 32
        Me.cb_gespraech_sn1.Text = "Gesprächsanfang"
        Me.cb_gespraech_sn1.UseVisualStyleBackColor = True
        '
        'cb_steuer_sn1
        '
        Me.cb_steuer_sn1.AutoSize = True
        Me.cb_steuer_sn1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_steuer_sn1.Location = New System.Drawing.Point(24, 148)
        Me.cb_steuer_sn1.Name = "cb_steuer_sn1"
        Me.cb_steuer_sn1.Size = New System.Drawing.Size(95, 17)
        Me.cb_steuer_sn1.TabIndex = 33
        Me.cb_steuer_sn1.Text = "Steuerfunktion"
        Me.cb_steuer_sn1.UseVisualStyleBackColor = True
        '
        'tb_sn1
        '
        Me.tb_sn1.AllowDrop = True
        Me.tb_sn1.Location = New System.Drawing.Point(118, 182)
        Me.tb_sn1.MaxLength = 7
        Me.tb_sn1.Name = "tb_sn1"
        Me.tb_sn1.Size = New System.Drawing.Size(100, 20)
        Me.tb_sn1.TabIndex = 36
        Me.tb_sn1.Text = "0"
        '
        'tb_sfk_sn1
        '
        Me.tb_sfk_sn1.Location = New System.Drawing.Point(118, 234)
        Me.tb_sfk_sn1.MaxLength = 3
        Me.tb_sfk_sn1.Name = "tb_sfk_sn1"
        Me.tb_sfk_sn1.Size = New System.Drawing.Size(49, 20)
        Me.tb_sfk_sn1.TabIndex = 25
        Me.tb_sfk_sn1.Visible = False
        '
        'l_sfk_sn1
        '
        Me.l_sfk_sn1.AutoSize = True
        Me.l_sfk_sn1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_sfk_sn1.Location = New System.Drawing.Point(22, 237)
        Me.l_sfk_sn1.Name = "l_sfk_sn1"
        Me.l_sfk_sn1.Size = New System.Drawing.Size(76, 13)
        Me.l_sfk_sn1.TabIndex = 24
        Me.l_sfk_sn1.Text = "Steuerfunktion"
        Me.l_sfk_sn1.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(22, 185)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Seriennummer"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_sn1_not_toggle)
        Me.GroupBox1.Controls.Add(Me.rb_sn1_toggle1)
        Me.GroupBox1.Controls.Add(Me.rb_sn1_toggle2)
        Me.GroupBox1.Location = New System.Drawing.Point(312, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(171, 130)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Aktor"
        '
        'rb_sn1_not_toggle
        '
        Me.rb_sn1_not_toggle.AutoSize = True
        Me.rb_sn1_not_toggle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_sn1_not_toggle.Location = New System.Drawing.Point(19, 27)
        Me.rb_sn1_not_toggle.Name = "rb_sn1_not_toggle"
        Me.rb_sn1_not_toggle.Size = New System.Drawing.Size(79, 17)
        Me.rb_sn1_not_toggle.TabIndex = 0
        Me.rb_sn1_not_toggle.TabStop = True
        Me.rb_sn1_not_toggle.Text = "einschalten"
        Me.rb_sn1_not_toggle.UseVisualStyleBackColor = True
        '
        'rb_sn1_toggle1
        '
        Me.rb_sn1_toggle1.AutoSize = True
        Me.rb_sn1_toggle1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_sn1_toggle1.Location = New System.Drawing.Point(19, 60)
        Me.rb_sn1_toggle1.Name = "rb_sn1_toggle1"
        Me.rb_sn1_toggle1.Size = New System.Drawing.Size(82, 17)
        Me.rb_sn1_toggle1.TabIndex = 1
        Me.rb_sn1_toggle1.TabStop = True
        Me.rb_sn1_toggle1.Text = "ausschalten"
        Me.rb_sn1_toggle1.UseVisualStyleBackColor = True
        '
        'rb_sn1_toggle2
        '
        Me.rb_sn1_toggle2.AutoSize = True
        Me.rb_sn1_toggle2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_sn1_toggle2.Location = New System.Drawing.Point(19, 93)
        Me.rb_sn1_toggle2.Name = "rb_sn1_toggle2"
        Me.rb_sn1_toggle2.Size = New System.Drawing.Size(79, 17)
        Me.rb_sn1_toggle2.TabIndex = 2
        Me.rb_sn1_toggle2.TabStop = True
        Me.rb_sn1_toggle2.Text = "umschalten"
        Me.rb_sn1_toggle2.UseVisualStyleBackColor = True
        '
        'Tab_SN2
        '
        Me.Tab_SN2.AutoScroll = True
        Me.Tab_SN2.Controls.Add(Me.GroupBox4)
        Me.Tab_SN2.Controls.Add(Me.GroupBox5)
        Me.Tab_SN2.Location = New System.Drawing.Point(4, 40)
        Me.Tab_SN2.Name = "Tab_SN2"
        Me.Tab_SN2.Size = New System.Drawing.Size(778, 535)
        Me.Tab_SN2.TabIndex = 5
        Me.Tab_SN2.Text = "Seriennummer 2"
        Me.Tab_SN2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cb_etagenruf_sn2)
        Me.GroupBox4.Controls.Add(Me.cb_tuerruf_sn2)
        Me.GroupBox4.Controls.Add(Me.cb_internruf_sn2)
        Me.GroupBox4.Controls.Add(Me.cb_tueroeffner_sn2)
        Me.GroupBox4.Controls.Add(Me.cb_gespraech_sn2)
        Me.GroupBox4.Controls.Add(Me.cb_steuer_sn2)
        Me.GroupBox4.Controls.Add(Me.tb_sn2)
        Me.GroupBox4.Controls.Add(Me.tb_sfk_sn2)
        Me.GroupBox4.Controls.Add(Me.l_sfk_sn2)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Location = New System.Drawing.Point(38, 26)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(244, 292)
        Me.GroupBox4.TabIndex = 48
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Bedingung"
        '
        'cb_etagenruf_sn2
        '
        Me.cb_etagenruf_sn2.AutoSize = True
        Me.cb_etagenruf_sn2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_etagenruf_sn2.Location = New System.Drawing.Point(26, 38)
        Me.cb_etagenruf_sn2.Name = "cb_etagenruf_sn2"
        Me.cb_etagenruf_sn2.Size = New System.Drawing.Size(72, 17)
        Me.cb_etagenruf_sn2.TabIndex = 40
        Me.cb_etagenruf_sn2.Text = "Etagenruf"
        Me.cb_etagenruf_sn2.UseVisualStyleBackColor = True
        '
        'cb_tuerruf_sn2
        '
        Me.cb_tuerruf_sn2.AutoSize = True
        Me.cb_tuerruf_sn2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_tuerruf_sn2.Location = New System.Drawing.Point(26, 61)
        Me.cb_tuerruf_sn2.Name = "cb_tuerruf_sn2"
        Me.cb_tuerruf_sn2.Size = New System.Drawing.Size(54, 17)
        Me.cb_tuerruf_sn2.TabIndex = 41
        Me.cb_tuerruf_sn2.Text = "Türruf"
        Me.cb_tuerruf_sn2.UseVisualStyleBackColor = True
        '
        'cb_internruf_sn2
        '
        Me.cb_internruf_sn2.AutoSize = True
        Me.cb_internruf_sn2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_internruf_sn2.Location = New System.Drawing.Point(26, 84)
        Me.cb_internruf_sn2.Name = "cb_internruf_sn2"
        Me.cb_internruf_sn2.Size = New System.Drawing.Size(65, 17)
        Me.cb_internruf_sn2.TabIndex = 42
        Me.cb_internruf_sn2.Text = "Internruf"
        Me.cb_internruf_sn2.UseVisualStyleBackColor = True
        '
        'cb_tueroeffner_sn2
        '
        Me.cb_tueroeffner_sn2.AutoSize = True
        Me.cb_tueroeffner_sn2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_tueroeffner_sn2.Location = New System.Drawing.Point(26, 107)
        Me.cb_tueroeffner_sn2.Name = "cb_tueroeffner_sn2"
        Me.cb_tueroeffner_sn2.Size = New System.Drawing.Size(107, 17)
        Me.cb_tueroeffner_sn2.TabIndex = 43
        Me.cb_tueroeffner_sn2.Text = "Türöffnerfunktion"
        Me.cb_tueroeffner_sn2.UseVisualStyleBackColor = True
        '
        'cb_gespraech_sn2
        '
        Me.cb_gespraech_sn2.AutoSize = True
        Me.cb_gespraech_sn2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_gespraech_sn2.Location = New System.Drawing.Point(26, 130)
        Me.cb_gespraech_sn2.Name = "cb_gespraech_sn2"
        Me.cb_gespraech_sn2.Size = New System.Drawing.Size(110, 17)
        Me.cb_gespraech_sn2.TabIndex = 44
        Me.cb_gespraech_sn2.Text = "Gesprächsanfang"
        Me.cb_gespraech_sn2.UseVisualStyleBackColor = True
        '
        'cb_steuer_sn2
        '
        Me.cb_steuer_sn2.AutoSize = True
        Me.cb_steuer_sn2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_steuer_sn2.Location = New System.Drawing.Point(26, 153)
        Me.cb_steuer_sn2.Name = "cb_steuer_sn2"
        Me.cb_steuer_sn2.Size = New System.Drawing.Size(95, 17)
        Me.cb_steuer_sn2.TabIndex = 45
        Me.cb_steuer_sn2.Text = "Steuerfunktion"
        Me.cb_steuer_sn2.UseVisualStyleBackColor = True
        '
        'tb_sn2
        '
        Me.tb_sn2.AllowDrop = True
        Me.tb_sn2.Location = New System.Drawing.Point(125, 190)
        Me.tb_sn2.MaxLength = 7
        Me.tb_sn2.Name = "tb_sn2"
        Me.tb_sn2.Size = New System.Drawing.Size(100, 20)
        Me.tb_sn2.TabIndex = 47
        Me.tb_sn2.Text = "0"
        '
        'tb_sfk_sn2
        '
        Me.tb_sfk_sn2.Location = New System.Drawing.Point(125, 246)
        Me.tb_sfk_sn2.MaxLength = 3
        Me.tb_sfk_sn2.Name = "tb_sfk_sn2"
        Me.tb_sfk_sn2.Size = New System.Drawing.Size(49, 20)
        Me.tb_sfk_sn2.TabIndex = 39
        Me.tb_sfk_sn2.Visible = False
        '
        'l_sfk_sn2
        '
        Me.l_sfk_sn2.AutoSize = True
        Me.l_sfk_sn2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_sfk_sn2.Location = New System.Drawing.Point(24, 249)
        Me.l_sfk_sn2.Name = "l_sfk_sn2"
        Me.l_sfk_sn2.Size = New System.Drawing.Size(76, 13)
        Me.l_sfk_sn2.TabIndex = 38
        Me.l_sfk_sn2.Text = "Steuerfunktion"
        Me.l_sfk_sn2.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(24, 193)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 13)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Seriennummer"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rb_sn2_not_toggle)
        Me.GroupBox5.Controls.Add(Me.rb_sn2_toggle1)
        Me.GroupBox5.Controls.Add(Me.rb_sn2_toggle2)
        Me.GroupBox5.Location = New System.Drawing.Point(315, 26)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(171, 130)
        Me.GroupBox5.TabIndex = 49
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Aktor"
        '
        'rb_sn2_not_toggle
        '
        Me.rb_sn2_not_toggle.AutoSize = True
        Me.rb_sn2_not_toggle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_sn2_not_toggle.Location = New System.Drawing.Point(19, 27)
        Me.rb_sn2_not_toggle.Name = "rb_sn2_not_toggle"
        Me.rb_sn2_not_toggle.Size = New System.Drawing.Size(79, 17)
        Me.rb_sn2_not_toggle.TabIndex = 0
        Me.rb_sn2_not_toggle.TabStop = True
        Me.rb_sn2_not_toggle.Text = "einschalten"
        Me.rb_sn2_not_toggle.UseVisualStyleBackColor = True
        '
        'rb_sn2_toggle1
        '
        Me.rb_sn2_toggle1.AutoSize = True
        Me.rb_sn2_toggle1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_sn2_toggle1.Location = New System.Drawing.Point(19, 60)
        Me.rb_sn2_toggle1.Name = "rb_sn2_toggle1"
        Me.rb_sn2_toggle1.Size = New System.Drawing.Size(82, 17)
        Me.rb_sn2_toggle1.TabIndex = 1
        Me.rb_sn2_toggle1.TabStop = True
        Me.rb_sn2_toggle1.Text = "ausschalten"
        Me.rb_sn2_toggle1.UseVisualStyleBackColor = True
        '
        'rb_sn2_toggle2
        '
        Me.rb_sn2_toggle2.AutoSize = True
        Me.rb_sn2_toggle2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_sn2_toggle2.Location = New System.Drawing.Point(19, 93)
        Me.rb_sn2_toggle2.Name = "rb_sn2_toggle2"
        Me.rb_sn2_toggle2.Size = New System.Drawing.Size(79, 17)
        Me.rb_sn2_toggle2.TabIndex = 2
        Me.rb_sn2_toggle2.TabStop = True
        Me.rb_sn2_toggle2.Text = "umschalten"
        Me.rb_sn2_toggle2.UseVisualStyleBackColor = True
        '
        'Tab_Allg_Ausl
        '
        Me.Tab_Allg_Ausl.AutoScroll = True
        Me.Tab_Allg_Ausl.Controls.Add(Me.GroupBox7)
        Me.Tab_Allg_Ausl.Controls.Add(Me.GroupBox6)
        Me.Tab_Allg_Ausl.Controls.Add(Me.GroupBox8)
        Me.Tab_Allg_Ausl.Location = New System.Drawing.Point(4, 40)
        Me.Tab_Allg_Ausl.Name = "Tab_Allg_Ausl"
        Me.Tab_Allg_Ausl.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Allg_Ausl.Size = New System.Drawing.Size(778, 535)
        Me.Tab_Allg_Ausl.TabIndex = 0
        Me.Tab_Allg_Ausl.Text = "Allg. Auslösung"
        Me.Tab_Allg_Ausl.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rb_aa_not_toggle)
        Me.GroupBox7.Controls.Add(Me.rb_aa_toggle1)
        Me.GroupBox7.Controls.Add(Me.rb_aa_toggle2)
        Me.GroupBox7.Location = New System.Drawing.Point(311, 29)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(171, 130)
        Me.GroupBox7.TabIndex = 38
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Aktor"
        '
        'rb_aa_not_toggle
        '
        Me.rb_aa_not_toggle.AutoSize = True
        Me.rb_aa_not_toggle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_aa_not_toggle.Location = New System.Drawing.Point(19, 27)
        Me.rb_aa_not_toggle.Name = "rb_aa_not_toggle"
        Me.rb_aa_not_toggle.Size = New System.Drawing.Size(79, 17)
        Me.rb_aa_not_toggle.TabIndex = 0
        Me.rb_aa_not_toggle.TabStop = True
        Me.rb_aa_not_toggle.Text = "einschalten"
        Me.rb_aa_not_toggle.UseVisualStyleBackColor = True
        '
        'rb_aa_toggle1
        '
        Me.rb_aa_toggle1.AutoSize = True
        Me.rb_aa_toggle1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_aa_toggle1.Location = New System.Drawing.Point(19, 60)
        Me.rb_aa_toggle1.Name = "rb_aa_toggle1"
        Me.rb_aa_toggle1.Size = New System.Drawing.Size(82, 17)
        Me.rb_aa_toggle1.TabIndex = 1
        Me.rb_aa_toggle1.TabStop = True
        Me.rb_aa_toggle1.Text = "ausschalten"
        Me.rb_aa_toggle1.UseVisualStyleBackColor = True
        '
        'rb_aa_toggle2
        '
        Me.rb_aa_toggle2.AutoSize = True
        Me.rb_aa_toggle2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_aa_toggle2.Location = New System.Drawing.Point(19, 93)
        Me.rb_aa_toggle2.Name = "rb_aa_toggle2"
        Me.rb_aa_toggle2.Size = New System.Drawing.Size(79, 17)
        Me.rb_aa_toggle2.TabIndex = 2
        Me.rb_aa_toggle2.TabStop = True
        Me.rb_aa_toggle2.Text = "umschalten"
        Me.rb_aa_toggle2.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cb_tuerruf_ausl)
        Me.GroupBox6.Controls.Add(Me.cb_tuerkurz_ausl)
        Me.GroupBox6.Controls.Add(Me.cb_tuerlang_ausl)
        Me.GroupBox6.Controls.Add(Me.cb_licht_ausl)
        Me.GroupBox6.Controls.Add(Me.cb_gespraech_ausl)
        Me.GroupBox6.Controls.Add(Me.cb_zutritt_ausl)
        Me.GroupBox6.Controls.Add(Me.cb_as_ausl)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Location = New System.Drawing.Point(28, 29)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(250, 223)
        Me.GroupBox6.TabIndex = 22
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Bedingungen mit AS-Adresse"
        '
        'cb_tuerruf_ausl
        '
        Me.cb_tuerruf_ausl.AutoSize = True
        Me.cb_tuerruf_ausl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_tuerruf_ausl.Location = New System.Drawing.Point(23, 27)
        Me.cb_tuerruf_ausl.Name = "cb_tuerruf_ausl"
        Me.cb_tuerruf_ausl.Size = New System.Drawing.Size(54, 17)
        Me.cb_tuerruf_ausl.TabIndex = 13
        Me.cb_tuerruf_ausl.Text = "Türruf"
        Me.cb_tuerruf_ausl.UseVisualStyleBackColor = True
        '
        'cb_tuerkurz_ausl
        '
        Me.cb_tuerkurz_ausl.AutoSize = True
        Me.cb_tuerkurz_ausl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_tuerkurz_ausl.Location = New System.Drawing.Point(23, 50)
        Me.cb_tuerkurz_ausl.Name = "cb_tuerkurz_ausl"
        Me.cb_tuerkurz_ausl.Size = New System.Drawing.Size(130, 17)
        Me.cb_tuerkurz_ausl.TabIndex = 14
        Me.cb_tuerkurz_ausl.Text = "Türöffnerfunktion kurz"
        Me.cb_tuerkurz_ausl.UseVisualStyleBackColor = True
        '
        'cb_tuerlang_ausl
        '
        Me.cb_tuerlang_ausl.AutoSize = True
        Me.cb_tuerlang_ausl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_tuerlang_ausl.Location = New System.Drawing.Point(23, 73)
        Me.cb_tuerlang_ausl.Name = "cb_tuerlang_ausl"
        Me.cb_tuerlang_ausl.Size = New System.Drawing.Size(130, 17)
        Me.cb_tuerlang_ausl.TabIndex = 15
        Me.cb_tuerlang_ausl.Text = "Türöffnerfunktion lang"
        Me.cb_tuerlang_ausl.UseVisualStyleBackColor = True
        '
        'cb_licht_ausl
        '
        Me.cb_licht_ausl.AutoSize = True
        Me.cb_licht_ausl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_licht_ausl.Location = New System.Drawing.Point(23, 96)
        Me.cb_licht_ausl.Name = "cb_licht_ausl"
        Me.cb_licht_ausl.Size = New System.Drawing.Size(49, 17)
        Me.cb_licht_ausl.TabIndex = 16
        Me.cb_licht_ausl.Text = "Licht"
        Me.cb_licht_ausl.UseVisualStyleBackColor = True
        '
        'cb_gespraech_ausl
        '
        Me.cb_gespraech_ausl.AutoSize = True
        Me.cb_gespraech_ausl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_gespraech_ausl.Location = New System.Drawing.Point(23, 119)
        Me.cb_gespraech_ausl.Name = "cb_gespraech_ausl"
        Me.cb_gespraech_ausl.Size = New System.Drawing.Size(110, 17)
        Me.cb_gespraech_ausl.TabIndex = 18
        Me.cb_gespraech_ausl.Text = "Gesprächsanfang"
        Me.cb_gespraech_ausl.UseVisualStyleBackColor = True
        '
        'cb_zutritt_ausl
        '
        Me.cb_zutritt_ausl.AutoSize = True
        Me.cb_zutritt_ausl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_zutritt_ausl.Location = New System.Drawing.Point(23, 142)
        Me.cb_zutritt_ausl.Name = "cb_zutritt_ausl"
        Me.cb_zutritt_ausl.Size = New System.Drawing.Size(81, 17)
        Me.cb_zutritt_ausl.TabIndex = 19
        Me.cb_zutritt_ausl.Text = "Zutritt erteilt"
        Me.cb_zutritt_ausl.UseVisualStyleBackColor = True
        '
        'cb_as_ausl
        '
        Me.cb_as_ausl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_as_ausl.FormattingEnabled = True
        Me.cb_as_ausl.Location = New System.Drawing.Point(108, 173)
        Me.cb_as_ausl.Name = "cb_as_ausl"
        Me.cb_as_ausl.Size = New System.Drawing.Size(121, 21)
        Me.cb_as_ausl.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(20, 176)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "AS Adresse"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cb_etagenruf_ausl)
        Me.GroupBox8.Controls.Add(Me.cb_sfk_ausl)
        Me.GroupBox8.Controls.Add(Me.tb_sfk_ausl)
        Me.GroupBox8.Controls.Add(Me.cb_ruecksetzen_ausl)
        Me.GroupBox8.Location = New System.Drawing.Point(28, 269)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(337, 137)
        Me.GroupBox8.TabIndex = 39
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Bedingungen ohne AS-Adresse"
        '
        'cb_etagenruf_ausl
        '
        Me.cb_etagenruf_ausl.AutoSize = True
        Me.cb_etagenruf_ausl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_etagenruf_ausl.Location = New System.Drawing.Point(25, 36)
        Me.cb_etagenruf_ausl.Name = "cb_etagenruf_ausl"
        Me.cb_etagenruf_ausl.Size = New System.Drawing.Size(72, 17)
        Me.cb_etagenruf_ausl.TabIndex = 12
        Me.cb_etagenruf_ausl.Text = "Etagenruf"
        Me.cb_etagenruf_ausl.UseVisualStyleBackColor = True
        '
        'cb_sfk_ausl
        '
        Me.cb_sfk_ausl.AutoSize = True
        Me.cb_sfk_ausl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_sfk_ausl.Location = New System.Drawing.Point(25, 59)
        Me.cb_sfk_ausl.Name = "cb_sfk_ausl"
        Me.cb_sfk_ausl.Size = New System.Drawing.Size(95, 17)
        Me.cb_sfk_ausl.TabIndex = 17
        Me.cb_sfk_ausl.Text = "Steuerfunktion"
        Me.cb_sfk_ausl.UseVisualStyleBackColor = True
        '
        'tb_sfk_ausl
        '
        Me.tb_sfk_ausl.Location = New System.Drawing.Point(188, 57)
        Me.tb_sfk_ausl.MaxLength = 3
        Me.tb_sfk_ausl.Name = "tb_sfk_ausl"
        Me.tb_sfk_ausl.Size = New System.Drawing.Size(49, 20)
        Me.tb_sfk_ausl.TabIndex = 11
        '
        'cb_ruecksetzen_ausl
        '
        Me.cb_ruecksetzen_ausl.AutoSize = True
        Me.cb_ruecksetzen_ausl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_ruecksetzen_ausl.Location = New System.Drawing.Point(25, 82)
        Me.cb_ruecksetzen_ausl.Name = "cb_ruecksetzen_ausl"
        Me.cb_ruecksetzen_ausl.Size = New System.Drawing.Size(173, 17)
        Me.cb_ruecksetzen_ausl.TabIndex = 20
        Me.cb_ruecksetzen_ausl.Text = "Rücksetzen bei Geprächsende"
        Me.cb_ruecksetzen_ausl.UseVisualStyleBackColor = True
        '
        'Tab_Melder
        '
        Me.Tab_Melder.AutoScroll = True
        Me.Tab_Melder.Controls.Add(Me.tb_protokoll_melder)
        Me.Tab_Melder.Controls.Add(Me.cb_beischliessen_melder)
        Me.Tab_Melder.Controls.Add(Me.cb_beioeffnen_melder)
        Me.Tab_Melder.Controls.Add(Me.cb_schliesst_sensor1)
        Me.Tab_Melder.Controls.Add(Me.cb_schliesst_sensor2)
        Me.Tab_Melder.Controls.Add(Me.cb_oeffnetrelais_melder)
        Me.Tab_Melder.Controls.Add(Me.b_protokoll)
        Me.Tab_Melder.Controls.Add(Me.Label3)
        Me.Tab_Melder.Location = New System.Drawing.Point(4, 40)
        Me.Tab_Melder.Name = "Tab_Melder"
        Me.Tab_Melder.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Melder.Size = New System.Drawing.Size(778, 535)
        Me.Tab_Melder.TabIndex = 1
        Me.Tab_Melder.Text = "Sensor"
        Me.Tab_Melder.UseVisualStyleBackColor = True
        '
        'tb_protokoll_melder
        '
        Me.tb_protokoll_melder.Location = New System.Drawing.Point(255, 75)
        Me.tb_protokoll_melder.MaxLength = 8
        Me.tb_protokoll_melder.Name = "tb_protokoll_melder"
        Me.tb_protokoll_melder.Size = New System.Drawing.Size(100, 20)
        Me.tb_protokoll_melder.TabIndex = 23
        '
        'cb_beischliessen_melder
        '
        Me.cb_beischliessen_melder.AutoSize = True
        Me.cb_beischliessen_melder.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_beischliessen_melder.Location = New System.Drawing.Point(89, 146)
        Me.cb_beischliessen_melder.Name = "cb_beischliessen_melder"
        Me.cb_beischliessen_melder.Size = New System.Drawing.Size(233, 17)
        Me.cb_beischliessen_melder.TabIndex = 16
        Me.cb_beischliessen_melder.Text = "Protokoll bei Schließen des Sensors senden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cb_beischliessen_melder.UseVisualStyleBackColor = True
        '
        'cb_beioeffnen_melder
        '
        Me.cb_beioeffnen_melder.AutoSize = True
        Me.cb_beioeffnen_melder.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_beioeffnen_melder.Location = New System.Drawing.Point(89, 169)
        Me.cb_beioeffnen_melder.Name = "cb_beioeffnen_melder"
        Me.cb_beioeffnen_melder.Size = New System.Drawing.Size(218, 17)
        Me.cb_beioeffnen_melder.TabIndex = 17
        Me.cb_beioeffnen_melder.Text = "Protokoll bei Öffnen des Sensors senden"
        Me.cb_beioeffnen_melder.UseVisualStyleBackColor = True
        '
        'cb_schliesst_sensor1
        '
        Me.cb_schliesst_sensor1.AutoSize = True
        Me.cb_schliesst_sensor1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_schliesst_sensor1.Location = New System.Drawing.Point(89, 192)
        Me.cb_schliesst_sensor1.Name = "cb_schliesst_sensor1"
        Me.cb_schliesst_sensor1.Size = New System.Drawing.Size(201, 17)
        Me.cb_schliesst_sensor1.TabIndex = 18
        Me.cb_schliesst_sensor1.Text = "Schließen des Sensors schließt Aktor"
        Me.cb_schliesst_sensor1.UseVisualStyleBackColor = True
        '
        'cb_schliesst_sensor2
        '
        Me.cb_schliesst_sensor2.AutoSize = True
        Me.cb_schliesst_sensor2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_schliesst_sensor2.Location = New System.Drawing.Point(89, 215)
        Me.cb_schliesst_sensor2.Name = "cb_schliesst_sensor2"
        Me.cb_schliesst_sensor2.Size = New System.Drawing.Size(219, 17)
        Me.cb_schliesst_sensor2.TabIndex = 24
        Me.cb_schliesst_sensor2.Text = "Schließen des Sensors schaltet Aktor um"
        Me.cb_schliesst_sensor2.UseVisualStyleBackColor = True
        '
        'cb_oeffnetrelais_melder
        '
        Me.cb_oeffnetrelais_melder.AutoSize = True
        Me.cb_oeffnetrelais_melder.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_oeffnetrelais_melder.Location = New System.Drawing.Point(89, 238)
        Me.cb_oeffnetrelais_melder.Name = "cb_oeffnetrelais_melder"
        Me.cb_oeffnetrelais_melder.Size = New System.Drawing.Size(177, 17)
        Me.cb_oeffnetrelais_melder.TabIndex = 19
        Me.cb_oeffnetrelais_melder.Text = "Öffnen des Sensors öffnet Aktor"
        Me.cb_oeffnetrelais_melder.UseVisualStyleBackColor = True
        '
        'b_protokoll
        '
        Me.b_protokoll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.b_protokoll.Location = New System.Drawing.Point(378, 71)
        Me.b_protokoll.Name = "b_protokoll"
        Me.b_protokoll.Size = New System.Drawing.Size(128, 26)
        Me.b_protokoll.TabIndex = 22
        Me.b_protokoll.Text = "Protokoll eingeben"
        Me.b_protokoll.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(86, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Sensorprotokoll:"
        '
        'Tab_Etagen
        '
        Me.Tab_Etagen.AutoScroll = True
        Me.Tab_Etagen.Controls.Add(Me.tb_sn1_el)
        Me.Tab_Etagen.Controls.Add(Me.tb_sn2_el)
        Me.Tab_Etagen.Controls.Add(Me.tb_sn3_el)
        Me.Tab_Etagen.Controls.Add(Me.tb_sn4_el)
        Me.Tab_Etagen.Controls.Add(Me.tb_sn5_el)
        Me.Tab_Etagen.Controls.Add(Me.tb_sn6_el)
        Me.Tab_Etagen.Controls.Add(Me.tb_sn7_el)
        Me.Tab_Etagen.Controls.Add(Me.tb_sn8_el)
        Me.Tab_Etagen.Controls.Add(Me.tb_sn9_el)
        Me.Tab_Etagen.Controls.Add(Me.tb_sn10_el)
        Me.Tab_Etagen.Controls.Add(Me.cb_steuer8_el)
        Me.Tab_Etagen.Controls.Add(Me.cb_steuer9_el)
        Me.Tab_Etagen.Controls.Add(Me.cb_steuer10_el)
        Me.Tab_Etagen.Controls.Add(Me.cb_tuerruf_el)
        Me.Tab_Etagen.Controls.Add(Me.b_snloeschen)
        Me.Tab_Etagen.Controls.Add(Me.Label4)
        Me.Tab_Etagen.Location = New System.Drawing.Point(4, 40)
        Me.Tab_Etagen.Name = "Tab_Etagen"
        Me.Tab_Etagen.Size = New System.Drawing.Size(778, 535)
        Me.Tab_Etagen.TabIndex = 2
        Me.Tab_Etagen.Text = "Etagenlicht Steuerung"
        Me.Tab_Etagen.UseVisualStyleBackColor = True
        '
        'tb_sn1_el
        '
        Me.tb_sn1_el.AllowDrop = True
        Me.tb_sn1_el.Location = New System.Drawing.Point(70, 73)
        Me.tb_sn1_el.MaxLength = 7
        Me.tb_sn1_el.Name = "tb_sn1_el"
        Me.tb_sn1_el.Size = New System.Drawing.Size(100, 20)
        Me.tb_sn1_el.TabIndex = 6
        Me.tb_sn1_el.Text = "0"
        '
        'tb_sn2_el
        '
        Me.tb_sn2_el.AllowDrop = True
        Me.tb_sn2_el.Location = New System.Drawing.Point(70, 99)
        Me.tb_sn2_el.MaxLength = 7
        Me.tb_sn2_el.Name = "tb_sn2_el"
        Me.tb_sn2_el.Size = New System.Drawing.Size(100, 20)
        Me.tb_sn2_el.TabIndex = 7
        Me.tb_sn2_el.Text = "0"
        '
        'tb_sn3_el
        '
        Me.tb_sn3_el.AllowDrop = True
        Me.tb_sn3_el.Location = New System.Drawing.Point(70, 125)
        Me.tb_sn3_el.MaxLength = 7
        Me.tb_sn3_el.Name = "tb_sn3_el"
        Me.tb_sn3_el.Size = New System.Drawing.Size(100, 20)
        Me.tb_sn3_el.TabIndex = 8
        Me.tb_sn3_el.Text = "0"
        '
        'tb_sn4_el
        '
        Me.tb_sn4_el.AllowDrop = True
        Me.tb_sn4_el.Location = New System.Drawing.Point(70, 151)
        Me.tb_sn4_el.MaxLength = 7
        Me.tb_sn4_el.Name = "tb_sn4_el"
        Me.tb_sn4_el.Size = New System.Drawing.Size(100, 20)
        Me.tb_sn4_el.TabIndex = 9
        Me.tb_sn4_el.Text = "0"
        '
        'tb_sn5_el
        '
        Me.tb_sn5_el.AllowDrop = True
        Me.tb_sn5_el.Location = New System.Drawing.Point(70, 177)
        Me.tb_sn5_el.MaxLength = 7
        Me.tb_sn5_el.Name = "tb_sn5_el"
        Me.tb_sn5_el.Size = New System.Drawing.Size(100, 20)
        Me.tb_sn5_el.TabIndex = 10
        Me.tb_sn5_el.Text = "0"
        '
        'tb_sn6_el
        '
        Me.tb_sn6_el.AllowDrop = True
        Me.tb_sn6_el.Location = New System.Drawing.Point(70, 203)
        Me.tb_sn6_el.MaxLength = 7
        Me.tb_sn6_el.Name = "tb_sn6_el"
        Me.tb_sn6_el.Size = New System.Drawing.Size(100, 20)
        Me.tb_sn6_el.TabIndex = 11
        Me.tb_sn6_el.Text = "0"
        '
        'tb_sn7_el
        '
        Me.tb_sn7_el.AllowDrop = True
        Me.tb_sn7_el.Location = New System.Drawing.Point(70, 229)
        Me.tb_sn7_el.MaxLength = 7
        Me.tb_sn7_el.Name = "tb_sn7_el"
        Me.tb_sn7_el.Size = New System.Drawing.Size(100, 20)
        Me.tb_sn7_el.TabIndex = 12
        Me.tb_sn7_el.Text = "0"
        '
        'tb_sn8_el
        '
        Me.tb_sn8_el.AllowDrop = True
        Me.tb_sn8_el.Location = New System.Drawing.Point(70, 255)
        Me.tb_sn8_el.MaxLength = 7
        Me.tb_sn8_el.Name = "tb_sn8_el"
        Me.tb_sn8_el.Size = New System.Drawing.Size(100, 20)
        Me.tb_sn8_el.TabIndex = 13
        Me.tb_sn8_el.Text = "0"
        '
        'tb_sn9_el
        '
        Me.tb_sn9_el.AllowDrop = True
        Me.tb_sn9_el.Location = New System.Drawing.Point(70, 281)
        Me.tb_sn9_el.MaxLength = 7
        Me.tb_sn9_el.Name = "tb_sn9_el"
        Me.tb_sn9_el.Size = New System.Drawing.Size(100, 20)
        Me.tb_sn9_el.TabIndex = 14
        Me.tb_sn9_el.Text = "0"
        '
        'tb_sn10_el
        '
        Me.tb_sn10_el.AllowDrop = True
        Me.tb_sn10_el.Location = New System.Drawing.Point(70, 307)
        Me.tb_sn10_el.MaxLength = 7
        Me.tb_sn10_el.Name = "tb_sn10_el"
        Me.tb_sn10_el.Size = New System.Drawing.Size(100, 20)
        Me.tb_sn10_el.TabIndex = 15
        Me.tb_sn10_el.Text = "0"
        '
        'cb_steuer8_el
        '
        Me.cb_steuer8_el.AutoSize = True
        Me.cb_steuer8_el.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_steuer8_el.Location = New System.Drawing.Point(285, 76)
        Me.cb_steuer8_el.Name = "cb_steuer8_el"
        Me.cb_steuer8_el.Size = New System.Drawing.Size(104, 17)
        Me.cb_steuer8_el.TabIndex = 1
        Me.cb_steuer8_el.Text = "Steuerfunktion 8"
        Me.cb_steuer8_el.UseVisualStyleBackColor = True
        '
        'cb_steuer9_el
        '
        Me.cb_steuer9_el.AutoSize = True
        Me.cb_steuer9_el.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_steuer9_el.Location = New System.Drawing.Point(285, 116)
        Me.cb_steuer9_el.Name = "cb_steuer9_el"
        Me.cb_steuer9_el.Size = New System.Drawing.Size(104, 17)
        Me.cb_steuer9_el.TabIndex = 2
        Me.cb_steuer9_el.Text = "Steuerfunktion 9"
        Me.cb_steuer9_el.UseVisualStyleBackColor = True
        '
        'cb_steuer10_el
        '
        Me.cb_steuer10_el.AutoSize = True
        Me.cb_steuer10_el.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_steuer10_el.Location = New System.Drawing.Point(285, 154)
        Me.cb_steuer10_el.Name = "cb_steuer10_el"
        Me.cb_steuer10_el.Size = New System.Drawing.Size(110, 17)
        Me.cb_steuer10_el.TabIndex = 3
        Me.cb_steuer10_el.Text = "Steuerfunktion 10"
        Me.cb_steuer10_el.UseVisualStyleBackColor = True
        '
        'cb_tuerruf_el
        '
        Me.cb_tuerruf_el.AutoSize = True
        Me.cb_tuerruf_el.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_tuerruf_el.Location = New System.Drawing.Point(285, 192)
        Me.cb_tuerruf_el.Name = "cb_tuerruf_el"
        Me.cb_tuerruf_el.Size = New System.Drawing.Size(54, 17)
        Me.cb_tuerruf_el.TabIndex = 4
        Me.cb_tuerruf_el.Text = "Türruf"
        Me.cb_tuerruf_el.UseVisualStyleBackColor = True
        '
        'b_snloeschen
        '
        Me.b_snloeschen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.b_snloeschen.Location = New System.Drawing.Point(285, 241)
        Me.b_snloeschen.Name = "b_snloeschen"
        Me.b_snloeschen.Size = New System.Drawing.Size(131, 46)
        Me.b_snloeschen.TabIndex = 5
        Me.b_snloeschen.Text = "Seriennummern" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "löschen"
        Me.b_snloeschen.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(67, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Seriennummern:"
        '
        'dialog_bre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 579)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_bre"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_bre"
        Me.TabControl1.ResumeLayout(False)
        Me.Tab_Para.ResumeLayout(False)
        Me.Tab_Para.PerformLayout()
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Tab_SN1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Tab_SN2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Tab_Allg_Ausl.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.Tab_Melder.ResumeLayout(False)
        Me.Tab_Melder.PerformLayout()
        Me.Tab_Etagen.ResumeLayout(False)
        Me.Tab_Etagen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Allg_Ausl As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Melder As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Etagen As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Para As System.Windows.Forms.TabPage
    Friend WithEvents Tab_SN1 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_SN2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb_as_ausl As CymeLin.as_combobox
    Friend WithEvents cb_tuerkurz_ausl As System.Windows.Forms.CheckBox
    Friend WithEvents cb_tuerruf_ausl As System.Windows.Forms.CheckBox
    Friend WithEvents cb_etagenruf_ausl As System.Windows.Forms.CheckBox
    Friend WithEvents tb_sfk_ausl As CymeLin.steuerfunktion
    Friend WithEvents cb_tuerlang_ausl As System.Windows.Forms.CheckBox
    Friend WithEvents cb_gespraech_ausl As System.Windows.Forms.CheckBox
    Friend WithEvents cb_sfk_ausl As System.Windows.Forms.CheckBox
    Friend WithEvents cb_licht_ausl As System.Windows.Forms.CheckBox
    Friend WithEvents cb_ruecksetzen_ausl As System.Windows.Forms.CheckBox
    Friend WithEvents cb_zutritt_ausl As System.Windows.Forms.CheckBox
    Friend WithEvents cb_beioeffnen_melder As System.Windows.Forms.CheckBox
    Friend WithEvents cb_beischliessen_melder As System.Windows.Forms.CheckBox
    Friend WithEvents cb_schliesst_sensor1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb_oeffnetrelais_melder As System.Windows.Forms.CheckBox
    Friend WithEvents b_protokoll As System.Windows.Forms.Button
    Friend WithEvents tb_sn5_el As CymeLin.seriennummer
    Friend WithEvents tb_sn4_el As CymeLin.seriennummer
    Friend WithEvents tb_sn3_el As CymeLin.seriennummer
    Friend WithEvents tb_sn2_el As CymeLin.seriennummer
    Friend WithEvents tb_sn1_el As CymeLin.seriennummer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cb_tuerruf_el As System.Windows.Forms.CheckBox
    Friend WithEvents cb_steuer10_el As System.Windows.Forms.CheckBox
    Friend WithEvents cb_steuer9_el As System.Windows.Forms.CheckBox
    Friend WithEvents cb_steuer8_el As System.Windows.Forms.CheckBox
    Friend WithEvents tb_sn10_el As CymeLin.seriennummer
    Friend WithEvents tb_sn9_el As CymeLin.seriennummer
    Friend WithEvents tb_sn8_el As CymeLin.seriennummer
    Friend WithEvents tb_sn7_el As CymeLin.seriennummer
    Friend WithEvents tb_sn6_el As CymeLin.seriennummer
    Friend WithEvents b_snloeschen As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tb_bemerkung As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cb_abfall As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cb_anzug As System.Windows.Forms.ComboBox
    Friend WithEvents cb_prosperre As System.Windows.Forms.CheckBox
    Friend WithEvents cb_steuer_sn1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_gespraech_sn1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_tueroeffner_sn1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_internruf_sn1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_tuerruf_sn1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_etagenruf_sn1 As System.Windows.Forms.CheckBox
    Friend WithEvents tb_sfk_sn1 As CymeLin.steuerfunktion
    Friend WithEvents l_sfk_sn1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tb_sn1 As CymeLin.seriennummer
    Friend WithEvents tb_sn2 As CymeLin.seriennummer
    Friend WithEvents cb_steuer_sn2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_gespraech_sn2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_tueroeffner_sn2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_internruf_sn2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_tuerruf_sn2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_etagenruf_sn2 As System.Windows.Forms.CheckBox
    Friend WithEvents tb_sfk_sn2 As CymeLin.steuerfunktion
    Friend WithEvents l_sfk_sn2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tb_protokoll_melder As CymeLin.hexfield
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_sn1_toggle1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_sn1_not_toggle As System.Windows.Forms.RadioButton
    Friend WithEvents rb_sn1_toggle2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_toggle As System.Windows.Forms.RadioButton
    Friend WithEvents rb_not_toggle As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_sn2_toggle2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_sn2_toggle1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_sn2_not_toggle As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_aa_toggle2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_aa_toggle1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_aa_not_toggle As System.Windows.Forms.RadioButton
    Friend WithEvents cb_schliesst_sensor2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents l_software As System.Windows.Forms.Label
End Class
