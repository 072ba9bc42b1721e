<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_e60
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tab_Allgemein = New System.Windows.Forms.TabPage()
        Me.Tab_VideoAllgemein = New System.Windows.Forms.TabPage()
        Me.Tab_Videostationen = New System.Windows.Forms.TabPage()
        Me.Tab_Internrufe = New System.Windows.Forms.TabPage()
        Me.Tab_Steuerfunktionen = New System.Windows.Forms.TabPage()
        Me.Tab_Rufumleitungen = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.l_modell = New System.Windows.Forms.Label()
        Me.cbox_is_auswahl = New System.Windows.Forms.ComboBox()
        Me.cb_etagen = New System.Windows.Forms.CheckBox()
        Me.cb_absender = New System.Windows.Forms.CheckBox()
        Me.cb_betriebsled = New System.Windows.Forms.CheckBox()
        Me.cb_syncLaeutewerk = New System.Windows.Forms.CheckBox()
        Me.cb_wechselsprechen = New System.Windows.Forms.CheckBox()
        Me.cb_sprechzeit = New System.Windows.Forms.CheckBox()
        Me.label_rufton = New System.Windows.Forms.Label()
        Me.TrackBar_rufton = New System.Windows.Forms.TrackBar()
        Me.label_gespraech = New System.Windows.Forms.Label()
        Me.l_minus_gespraech = New System.Windows.Forms.Label()
        Me.TrackBar_gespraech = New System.Windows.Forms.TrackBar()
        Me.l_plus_gespraech = New System.Windows.Forms.Label()
        Me.label_wiedergabe = New System.Windows.Forms.Label()
        Me.l_minus_wiedergabe = New System.Windows.Forms.Label()
        Me.TrackBar_wiedergabe = New System.Windows.Forms.TrackBar()
        Me.l_plus_wiedergabe = New System.Windows.Forms.Label()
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
        Me.cbox_subrufton1 = New CymeLin.rufton_cb()
        Me.cbox_subrufton2 = New CymeLin.rufton_cb()
        Me.cbox_subrufton3 = New CymeLin.rufton_cb()
        Me.cbox_subrufton4 = New CymeLin.rufton_cb()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_software = New System.Windows.Forms.Label()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox_videoeffekte = New System.Windows.Forms.GroupBox()
        Me.l_farbton = New System.Windows.Forms.Label()
        Me.TrackBar_Farbton = New System.Windows.Forms.TrackBar()
        Me.l_helligkeit = New System.Windows.Forms.Label()
        Me.TrackBar_Helligkeit = New System.Windows.Forms.TrackBar()
        Me.l_kontrast = New System.Windows.Forms.Label()
        Me.TrackBar_Kontrast = New System.Windows.Forms.TrackBar()
        Me.l_bildverzoegerung = New System.Windows.Forms.Label()
        Me.cbox_bildverzoegerung = New System.Windows.Forms.ComboBox()
        Me.l_bildabschalt = New System.Windows.Forms.Label()
        Me.cbox_bildabschalt = New System.Windows.Forms.ComboBox()
        Me.l_sprache = New System.Windows.Forms.Label()
        Me.cbox_sprache = New System.Windows.Forms.ComboBox()
        Me.l_grenz_video_as = New System.Windows.Forms.Label()
        Me.cbox_grenz_vas = New System.Windows.Forms.ComboBox()
        Me.groupbox_einbaurichtung = New System.Windows.Forms.GroupBox()
        Me.rb_einbau_horizontal = New System.Windows.Forms.RadioButton()
        Me.rb_einbau_vertikal = New System.Windows.Forms.RadioButton()
        Me.cb_bildmemo = New System.Windows.Forms.CheckBox()
        Me.cb_menu_tueroffnung = New System.Windows.Forms.CheckBox()
        Me.cb_menu_etagentueroeffnung = New System.Windows.Forms.CheckBox()
        Me.l_anzahl_v = New System.Windows.Forms.Label()
        Me.cbox_video_anzahl = New System.Windows.Forms.ComboBox()
        Me.l_zeile1_v = New System.Windows.Forms.Label()
        Me.l_zeile2_v = New System.Windows.Forms.Label()
        Me.l_zeile3_v = New System.Windows.Forms.Label()
        Me.l_as_adresse = New System.Windows.Forms.Label()
        Me.l_typ = New System.Windows.Forms.Label()
        Me.l_anzahl_i = New System.Windows.Forms.Label()
        Me.cbox_internruf_anzahl = New System.Windows.Forms.ComboBox()
        Me.l_zeile1_i = New System.Windows.Forms.Label()
        Me.l_zeile2_i = New System.Windows.Forms.Label()
        Me.l_zeile3_i = New System.Windows.Forms.Label()
        Me.l_seriennummer = New System.Windows.Forms.Label()
        Me.l_anzahl_s = New System.Windows.Forms.Label()
        Me.cbox_steuerung_anzahl = New System.Windows.Forms.ComboBox()
        Me.l_zeile1_s = New System.Windows.Forms.Label()
        Me.l_zeile2_s = New System.Windows.Forms.Label()
        Me.l_zeile3_s = New System.Windows.Forms.Label()
        Me.l_steuerfunktion_s = New System.Windows.Forms.Label()
        Me.l_anzahl_r = New System.Windows.Forms.Label()
        Me.cbox_rufumleitung_anzahl = New System.Windows.Forms.ComboBox()
        Me.l_zeile1_r = New System.Windows.Forms.Label()
        Me.l_zeile2_r = New System.Windows.Forms.Label()
        Me.l_zeile3_r = New System.Windows.Forms.Label()
        Me.l_seriennummer_r = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.Tab_Allgemein.SuspendLayout()
        Me.Tab_VideoAllgemein.SuspendLayout()
        Me.Tab_Videostationen.SuspendLayout()
        Me.Tab_Internrufe.SuspendLayout()
        Me.Tab_Steuerfunktionen.SuspendLayout()
        Me.Tab_Rufumleitungen.SuspendLayout()
        Me.Ruftonauswahl.SuspendLayout()
        Me.lautspr1.SuspendLayout()
        Me.lautspr2.SuspendLayout()
        Me.lautspr3.SuspendLayout()
        Me.lautspr4.SuspendLayout()
        Me.gb_version.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox_videoeffekte.SuspendLayout()
        Me.groupbox_einbaurichtung.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Tab_Allgemein)
        Me.TabControl1.Controls.Add(Me.Tab_VideoAllgemein)
        Me.TabControl1.Controls.Add(Me.Tab_Videostationen)
        Me.TabControl1.Controls.Add(Me.Tab_Internrufe)
        Me.TabControl1.Controls.Add(Me.Tab_Steuerfunktionen)
        Me.TabControl1.Controls.Add(Me.Tab_Rufumleitungen)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(910, 650)
        Me.TabControl1.TabIndex = 0
        '
        'Tab_Allgemein
        '
        Me.Tab_Allgemein.Controls.Add(Me.Label1)
        Me.Tab_Allgemein.Controls.Add(Me.tb_bezeichnung)
        Me.Tab_Allgemein.Controls.Add(Me.l_modell)
        Me.Tab_Allgemein.Controls.Add(Me.cbox_is_auswahl)
        Me.Tab_Allgemein.Controls.Add(Me.cb_etagen)
        Me.Tab_Allgemein.Controls.Add(Me.cb_absender)
        Me.Tab_Allgemein.Controls.Add(Me.cb_betriebsled)
        Me.Tab_Allgemein.Controls.Add(Me.cb_syncLaeutewerk)
        Me.Tab_Allgemein.Controls.Add(Me.cb_wechselsprechen)
        Me.Tab_Allgemein.Controls.Add(Me.cb_sprechzeit)
        Me.Tab_Allgemein.Controls.Add(Me.label_rufton)
        Me.Tab_Allgemein.Controls.Add(Me.TrackBar_rufton)
        Me.Tab_Allgemein.Controls.Add(Me.label_gespraech)
        Me.Tab_Allgemein.Controls.Add(Me.l_minus_gespraech)
        Me.Tab_Allgemein.Controls.Add(Me.TrackBar_gespraech)
        Me.Tab_Allgemein.Controls.Add(Me.l_plus_gespraech)
        Me.Tab_Allgemein.Controls.Add(Me.label_wiedergabe)
        Me.Tab_Allgemein.Controls.Add(Me.l_minus_wiedergabe)
        Me.Tab_Allgemein.Controls.Add(Me.TrackBar_wiedergabe)
        Me.Tab_Allgemein.Controls.Add(Me.l_plus_wiedergabe)
        Me.Tab_Allgemein.Controls.Add(Me.Ruftonauswahl)
        Me.Tab_Allgemein.Controls.Add(Me.Label6)
        Me.Tab_Allgemein.Controls.Add(Me.tb_bemerkung)
        Me.Tab_Allgemein.Controls.Add(Me.gb_version)
        Me.Tab_Allgemein.Controls.Add(Me.Label8)
        Me.Tab_Allgemein.Controls.Add(Me.Panel1)
        Me.Tab_Allgemein.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Allgemein.Name = "Tab_Allgemein"
        Me.Tab_Allgemein.Size = New System.Drawing.Size(902, 624)
        Me.Tab_Allgemein.TabIndex = 1
        Me.Tab_Allgemein.Text = "Allgemein"
        '
        'Tab_VideoAllgemein
        '
        Me.Tab_VideoAllgemein.Controls.Add(Me.GroupBox_videoeffekte)
        Me.Tab_VideoAllgemein.Controls.Add(Me.l_bildverzoegerung)
        Me.Tab_VideoAllgemein.Controls.Add(Me.cbox_bildverzoegerung)
        Me.Tab_VideoAllgemein.Controls.Add(Me.l_bildabschalt)
        Me.Tab_VideoAllgemein.Controls.Add(Me.cbox_bildabschalt)
        Me.Tab_VideoAllgemein.Controls.Add(Me.l_sprache)
        Me.Tab_VideoAllgemein.Controls.Add(Me.cbox_sprache)
        Me.Tab_VideoAllgemein.Controls.Add(Me.l_grenz_video_as)
        Me.Tab_VideoAllgemein.Controls.Add(Me.cbox_grenz_vas)
        Me.Tab_VideoAllgemein.Controls.Add(Me.groupbox_einbaurichtung)
        Me.Tab_VideoAllgemein.Controls.Add(Me.cb_bildmemo)
        Me.Tab_VideoAllgemein.Controls.Add(Me.cb_menu_tueroffnung)
        Me.Tab_VideoAllgemein.Controls.Add(Me.cb_menu_etagentueroeffnung)
        Me.Tab_VideoAllgemein.Location = New System.Drawing.Point(4, 22)
        Me.Tab_VideoAllgemein.Name = "Tab_VideoAllgemein"
        Me.Tab_VideoAllgemein.Size = New System.Drawing.Size(902, 624)
        Me.Tab_VideoAllgemein.TabIndex = 2
        Me.Tab_VideoAllgemein.Text = "Video allgemein"
        '
        'Tab_Videostationen
        '
        Me.Tab_Videostationen.Controls.Add(Me.l_anzahl_v)
        Me.Tab_Videostationen.Controls.Add(Me.cbox_video_anzahl)
        Me.Tab_Videostationen.Controls.Add(Me.l_zeile1_v)
        Me.Tab_Videostationen.Controls.Add(Me.l_zeile2_v)
        Me.Tab_Videostationen.Controls.Add(Me.l_zeile3_v)
        Me.Tab_Videostationen.Controls.Add(Me.l_as_adresse)
        Me.Tab_Videostationen.Controls.Add(Me.l_typ)
        Me.Tab_Videostationen.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Videostationen.Name = "Tab_Videostationen"
        Me.Tab_Videostationen.Size = New System.Drawing.Size(902, 624)
        Me.Tab_Videostationen.TabIndex = 3
        Me.Tab_Videostationen.Text = "Videostationen"
        '
        'Tab_Internrufe
        '
        Me.Tab_Internrufe.Controls.Add(Me.l_anzahl_i)
        Me.Tab_Internrufe.Controls.Add(Me.cbox_internruf_anzahl)
        Me.Tab_Internrufe.Controls.Add(Me.l_zeile1_i)
        Me.Tab_Internrufe.Controls.Add(Me.l_zeile2_i)
        Me.Tab_Internrufe.Controls.Add(Me.l_zeile3_i)
        Me.Tab_Internrufe.Controls.Add(Me.l_seriennummer)
        Me.Tab_Internrufe.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Internrufe.Name = "Tab_Internrufe"
        Me.Tab_Internrufe.Size = New System.Drawing.Size(902, 624)
        Me.Tab_Internrufe.TabIndex = 4
        Me.Tab_Internrufe.Text = "Internrufe"
        '
        'Tab_Steuerfunktionen
        '
        Me.Tab_Steuerfunktionen.Controls.Add(Me.l_anzahl_s)
        Me.Tab_Steuerfunktionen.Controls.Add(Me.cbox_steuerung_anzahl)
        Me.Tab_Steuerfunktionen.Controls.Add(Me.l_zeile1_s)
        Me.Tab_Steuerfunktionen.Controls.Add(Me.l_zeile2_s)
        Me.Tab_Steuerfunktionen.Controls.Add(Me.l_zeile3_s)
        Me.Tab_Steuerfunktionen.Controls.Add(Me.l_steuerfunktion_s)
        Me.Tab_Steuerfunktionen.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Steuerfunktionen.Name = "Tab_Steuerfunktionen"
        Me.Tab_Steuerfunktionen.Size = New System.Drawing.Size(902, 624)
        Me.Tab_Steuerfunktionen.TabIndex = 5
        Me.Tab_Steuerfunktionen.Text = "Steuerfunktionen"
        '
        'Tab_Rufumleitungen
        '
        Me.Tab_Rufumleitungen.Controls.Add(Me.l_anzahl_r)
        Me.Tab_Rufumleitungen.Controls.Add(Me.cbox_rufumleitung_anzahl)
        Me.Tab_Rufumleitungen.Controls.Add(Me.l_zeile1_r)
        Me.Tab_Rufumleitungen.Controls.Add(Me.l_zeile2_r)
        Me.Tab_Rufumleitungen.Controls.Add(Me.l_zeile3_r)
        Me.Tab_Rufumleitungen.Controls.Add(Me.l_seriennummer_r)
        Me.Tab_Rufumleitungen.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Rufumleitungen.Name = "Tab_Rufumleitungen"
        Me.Tab_Rufumleitungen.Size = New System.Drawing.Size(902, 624)
        Me.Tab_Rufumleitungen.TabIndex = 6
        Me.Tab_Rufumleitungen.Text = "Rufumleitungen"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Bezeichnung:"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(120, 12)
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(150, 20)
        Me.tb_bezeichnung.TabIndex = 8
        Me.tb_bezeichnung.MaxLength = 50
        '
        'l_modell
        '
        Me.l_modell.AutoSize = True
        Me.l_modell.Location = New System.Drawing.Point(12, 45)
        Me.l_modell.Name = "l_modell"
        Me.l_modell.TabIndex = 9
        Me.l_modell.Text = "Type:"
        '
        'cbox_is_auswahl
        '
        Me.cbox_is_auswahl.Location = New System.Drawing.Point(120, 42)
        Me.cbox_is_auswahl.Name = "cbox_is_auswahl"
        Me.cbox_is_auswahl.Size = New System.Drawing.Size(150, 21)
        Me.cbox_is_auswahl.TabIndex = 10
        Me.cbox_is_auswahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cb_etagen
        '
        Me.cb_etagen.AutoSize = True
        Me.cb_etagen.Location = New System.Drawing.Point(15, 80)
        Me.cb_etagen.Name = "cb_etagen"
        Me.cb_etagen.TabIndex = 11
        Me.cb_etagen.Text = "Etagentüröffnerfunktion"
        '
        'cb_absender
        '
        Me.cb_absender.AutoSize = True
        Me.cb_absender.Location = New System.Drawing.Point(15, 103)
        Me.cb_absender.Name = "cb_absender"
        Me.cb_absender.TabIndex = 12
        Me.cb_absender.Text = "Absender"
        '
        'cb_betriebsled
        '
        Me.cb_betriebsled.AutoSize = True
        Me.cb_betriebsled.Location = New System.Drawing.Point(15, 126)
        Me.cb_betriebsled.Name = "cb_betriebsled"
        Me.cb_betriebsled.TabIndex = 13
        Me.cb_betriebsled.Text = "Betriebs-LED"
        Me.cb_betriebsled.Visible = False
        '
        'cb_syncLaeutewerk
        '
        Me.cb_syncLaeutewerk.AutoSize = True
        Me.cb_syncLaeutewerk.Location = New System.Drawing.Point(15, 149)
        Me.cb_syncLaeutewerk.Name = "cb_syncLaeutewerk"
        Me.cb_syncLaeutewerk.TabIndex = 14
        Me.cb_syncLaeutewerk.Visible = False
        '
        'cb_wechselsprechen
        '
        Me.cb_wechselsprechen.AutoSize = True
        Me.cb_wechselsprechen.Location = New System.Drawing.Point(15, 172)
        Me.cb_wechselsprechen.Name = "cb_wechselsprechen"
        Me.cb_wechselsprechen.TabIndex = 15
        Me.cb_wechselsprechen.Visible = False
        '
        'cb_sprechzeit
        '
        Me.cb_sprechzeit.AutoSize = True
        Me.cb_sprechzeit.Location = New System.Drawing.Point(15, 195)
        Me.cb_sprechzeit.Name = "cb_sprechzeit"
        Me.cb_sprechzeit.TabIndex = 16
        Me.cb_sprechzeit.Visible = False
        '
        'label_rufton
        '
        Me.label_rufton.AutoSize = True
        Me.label_rufton.Location = New System.Drawing.Point(12, 235)
        Me.label_rufton.Name = "label_rufton"
        Me.label_rufton.TabIndex = 17
        Me.label_rufton.Text = "Ruftonlautstärke:"
        Me.label_rufton.Visible = False
        '
        'TrackBar_rufton
        '
        Me.TrackBar_rufton.Location = New System.Drawing.Point(140, 230)
        Me.TrackBar_rufton.Name = "TrackBar_rufton"
        Me.TrackBar_rufton.Size = New System.Drawing.Size(130, 45)
        Me.TrackBar_rufton.TabIndex = 18
        Me.TrackBar_rufton.Maximum = 7
        Me.TrackBar_rufton.Visible = False
        '
        'label_gespraech
        '
        Me.label_gespraech.AutoSize = True
        Me.label_gespraech.Location = New System.Drawing.Point(12, 285)
        Me.label_gespraech.Name = "label_gespraech"
        Me.label_gespraech.TabIndex = 19
        Me.label_gespraech.Text = "Gesprächslautstärke:"
        Me.label_gespraech.Visible = False
        '
        'l_minus_gespraech
        '
        Me.l_minus_gespraech.AutoSize = True
        Me.l_minus_gespraech.Location = New System.Drawing.Point(128, 285)
        Me.l_minus_gespraech.Name = "l_minus_gespraech"
        Me.l_minus_gespraech.TabIndex = 20
        Me.l_minus_gespraech.Text = "-"
        Me.l_minus_gespraech.Visible = False
        '
        'TrackBar_gespraech
        '
        Me.TrackBar_gespraech.Location = New System.Drawing.Point(140, 280)
        Me.TrackBar_gespraech.Name = "TrackBar_gespraech"
        Me.TrackBar_gespraech.Size = New System.Drawing.Size(130, 45)
        Me.TrackBar_gespraech.TabIndex = 21
        Me.TrackBar_gespraech.Maximum = 7
        Me.TrackBar_gespraech.Visible = False
        '
        'l_plus_gespraech
        '
        Me.l_plus_gespraech.AutoSize = True
        Me.l_plus_gespraech.Location = New System.Drawing.Point(272, 285)
        Me.l_plus_gespraech.Name = "l_plus_gespraech"
        Me.l_plus_gespraech.TabIndex = 22
        Me.l_plus_gespraech.Text = "+"
        Me.l_plus_gespraech.Visible = False
        '
        'label_wiedergabe
        '
        Me.label_wiedergabe.AutoSize = True
        Me.label_wiedergabe.Location = New System.Drawing.Point(12, 335)
        Me.label_wiedergabe.Name = "label_wiedergabe"
        Me.label_wiedergabe.TabIndex = 23
        Me.label_wiedergabe.Text = "Wiedergabelautstärke:"
        Me.label_wiedergabe.Visible = False
        '
        'l_minus_wiedergabe
        '
        Me.l_minus_wiedergabe.AutoSize = True
        Me.l_minus_wiedergabe.Location = New System.Drawing.Point(128, 335)
        Me.l_minus_wiedergabe.Name = "l_minus_wiedergabe"
        Me.l_minus_wiedergabe.TabIndex = 24
        Me.l_minus_wiedergabe.Text = "-"
        Me.l_minus_wiedergabe.Visible = False
        '
        'TrackBar_wiedergabe
        '
        Me.TrackBar_wiedergabe.Location = New System.Drawing.Point(140, 330)
        Me.TrackBar_wiedergabe.Name = "TrackBar_wiedergabe"
        Me.TrackBar_wiedergabe.Size = New System.Drawing.Size(130, 45)
        Me.TrackBar_wiedergabe.TabIndex = 25
        Me.TrackBar_wiedergabe.Maximum = 7
        Me.TrackBar_wiedergabe.Visible = False
        '
        'l_plus_wiedergabe
        '
        Me.l_plus_wiedergabe.AutoSize = True
        Me.l_plus_wiedergabe.Location = New System.Drawing.Point(272, 335)
        Me.l_plus_wiedergabe.Name = "l_plus_wiedergabe"
        Me.l_plus_wiedergabe.TabIndex = 26
        Me.l_plus_wiedergabe.Text = "+"
        Me.l_plus_wiedergabe.Visible = False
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
        Me.Ruftonauswahl.Controls.Add(Me.cbox_subrufton1)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_subrufton2)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_subrufton3)
        Me.Ruftonauswahl.Controls.Add(Me.cbox_subrufton4)
        Me.Ruftonauswahl.Location = New System.Drawing.Point(300, 10)
        Me.Ruftonauswahl.Name = "Ruftonauswahl"
        Me.Ruftonauswahl.Size = New System.Drawing.Size(280, 200)
        Me.Ruftonauswahl.TabIndex = 27
        Me.Ruftonauswahl.Text = "Ruftonauswahl"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "AS = 0"
        '
        'cbox_asruf
        '
        Me.cbox_asruf.Location = New System.Drawing.Point(100, 27)
        Me.cbox_asruf.Name = "cbox_asruf"
        Me.cbox_asruf.Size = New System.Drawing.Size(135, 21)
        Me.cbox_asruf.TabIndex = 29
        '
        'lautspr1
        '
        Me.lautspr1.Location = New System.Drawing.Point(242, 27)
        Me.lautspr1.Name = "lautspr1"
        Me.lautspr1.Size = New System.Drawing.Size(26, 21)
        Me.lautspr1.TabIndex = 30
        Me.lautspr1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lautspr1.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "AS > 0"
        '
        'cbox_as2ruf
        '
        Me.cbox_as2ruf.Location = New System.Drawing.Point(100, 67)
        Me.cbox_as2ruf.Name = "cbox_as2ruf"
        Me.cbox_as2ruf.Size = New System.Drawing.Size(135, 21)
        Me.cbox_as2ruf.TabIndex = 32
        '
        'lautspr2
        '
        Me.lautspr2.Location = New System.Drawing.Point(242, 67)
        Me.lautspr2.Name = "lautspr2"
        Me.lautspr2.Size = New System.Drawing.Size(26, 21)
        Me.lautspr2.TabIndex = 33
        Me.lautspr2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lautspr2.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Internruf"
        '
        'cbox_intruf
        '
        Me.cbox_intruf.Location = New System.Drawing.Point(100, 107)
        Me.cbox_intruf.Name = "cbox_intruf"
        Me.cbox_intruf.Size = New System.Drawing.Size(135, 21)
        Me.cbox_intruf.TabIndex = 35
        '
        'lautspr3
        '
        Me.lautspr3.Location = New System.Drawing.Point(242, 107)
        Me.lautspr3.Name = "lautspr3"
        Me.lautspr3.Size = New System.Drawing.Size(26, 21)
        Me.lautspr3.TabIndex = 36
        Me.lautspr3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lautspr3.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Etagenruf"
        '
        'cbox_ertruf
        '
        Me.cbox_ertruf.Location = New System.Drawing.Point(100, 147)
        Me.cbox_ertruf.Name = "cbox_ertruf"
        Me.cbox_ertruf.Size = New System.Drawing.Size(135, 21)
        Me.cbox_ertruf.TabIndex = 38
        '
        'lautspr4
        '
        Me.lautspr4.Location = New System.Drawing.Point(242, 147)
        Me.lautspr4.Name = "lautspr4"
        Me.lautspr4.Size = New System.Drawing.Size(26, 21)
        Me.lautspr4.TabIndex = 39
        Me.lautspr4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lautspr4.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'cbox_subrufton1
        '
        Me.cbox_subrufton1.Location = New System.Drawing.Point(100, 175)
        Me.cbox_subrufton1.Name = "cbox_subrufton1"
        Me.cbox_subrufton1.Size = New System.Drawing.Size(135, 21)
        Me.cbox_subrufton1.TabIndex = 40
        Me.cbox_subrufton1.Visible = False
        '
        'cbox_subrufton2
        '
        Me.cbox_subrufton2.Location = New System.Drawing.Point(100, 175)
        Me.cbox_subrufton2.Name = "cbox_subrufton2"
        Me.cbox_subrufton2.Size = New System.Drawing.Size(135, 21)
        Me.cbox_subrufton2.TabIndex = 41
        Me.cbox_subrufton2.Visible = False
        '
        'cbox_subrufton3
        '
        Me.cbox_subrufton3.Location = New System.Drawing.Point(100, 175)
        Me.cbox_subrufton3.Name = "cbox_subrufton3"
        Me.cbox_subrufton3.Size = New System.Drawing.Size(135, 21)
        Me.cbox_subrufton3.TabIndex = 42
        Me.cbox_subrufton3.Visible = False
        '
        'cbox_subrufton4
        '
        Me.cbox_subrufton4.Location = New System.Drawing.Point(100, 175)
        Me.cbox_subrufton4.Name = "cbox_subrufton4"
        Me.cbox_subrufton4.Size = New System.Drawing.Size(135, 21)
        Me.cbox_subrufton4.TabIndex = 43
        Me.cbox_subrufton4.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(300, 225)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Bemerkung:"
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(300, 242)
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.Size = New System.Drawing.Size(280, 90)
        Me.tb_bemerkung.TabIndex = 45
        Me.tb_bemerkung.Text = ""
        Me.tb_bemerkung.MaxLength = 1000
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Location = New System.Drawing.Point(600, 10)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(160, 56)
        Me.gb_version.TabIndex = 46
        Me.gb_version.Text = "Version"
        '
        'l_software
        '
        Me.l_software.AutoSize = True
        Me.l_software.Location = New System.Drawing.Point(6, 16)
        Me.l_software.Name = "l_software"
        Me.l_software.TabIndex = 47
        '
        'l_hardware
        '
        Me.l_hardware.AutoSize = True
        Me.l_hardware.Location = New System.Drawing.Point(6, 33)
        Me.l_hardware.Name = "l_hardware"
        Me.l_hardware.TabIndex = 48
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(600, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Klicken Sie auf die zu programmierende Taste!!"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(600, 90)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 500)
        Me.Panel1.TabIndex = 50
        '
        'GroupBox_videoeffekte
        '
        Me.GroupBox_videoeffekte.Controls.Add(Me.l_farbton)
        Me.GroupBox_videoeffekte.Controls.Add(Me.TrackBar_Farbton)
        Me.GroupBox_videoeffekte.Controls.Add(Me.l_helligkeit)
        Me.GroupBox_videoeffekte.Controls.Add(Me.TrackBar_Helligkeit)
        Me.GroupBox_videoeffekte.Controls.Add(Me.l_kontrast)
        Me.GroupBox_videoeffekte.Controls.Add(Me.TrackBar_Kontrast)
        Me.GroupBox_videoeffekte.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox_videoeffekte.Name = "GroupBox_videoeffekte"
        Me.GroupBox_videoeffekte.Size = New System.Drawing.Size(300, 200)
        Me.GroupBox_videoeffekte.TabIndex = 51
        '
        'l_farbton
        '
        Me.l_farbton.AutoSize = True
        Me.l_farbton.Location = New System.Drawing.Point(10, 30)
        Me.l_farbton.Name = "l_farbton"
        Me.l_farbton.TabIndex = 52
        '
        'TrackBar_Farbton
        '
        Me.TrackBar_Farbton.Location = New System.Drawing.Point(110, 20)
        Me.TrackBar_Farbton.Name = "TrackBar_Farbton"
        Me.TrackBar_Farbton.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_Farbton.TabIndex = 53
        Me.TrackBar_Farbton.Maximum = 16
        '
        'l_helligkeit
        '
        Me.l_helligkeit.AutoSize = True
        Me.l_helligkeit.Location = New System.Drawing.Point(10, 85)
        Me.l_helligkeit.Name = "l_helligkeit"
        Me.l_helligkeit.TabIndex = 54
        '
        'TrackBar_Helligkeit
        '
        Me.TrackBar_Helligkeit.Location = New System.Drawing.Point(110, 75)
        Me.TrackBar_Helligkeit.Name = "TrackBar_Helligkeit"
        Me.TrackBar_Helligkeit.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_Helligkeit.TabIndex = 55
        Me.TrackBar_Helligkeit.Maximum = 16
        '
        'l_kontrast
        '
        Me.l_kontrast.AutoSize = True
        Me.l_kontrast.Location = New System.Drawing.Point(10, 140)
        Me.l_kontrast.Name = "l_kontrast"
        Me.l_kontrast.TabIndex = 56
        '
        'TrackBar_Kontrast
        '
        Me.TrackBar_Kontrast.Location = New System.Drawing.Point(110, 130)
        Me.TrackBar_Kontrast.Name = "TrackBar_Kontrast"
        Me.TrackBar_Kontrast.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_Kontrast.TabIndex = 57
        Me.TrackBar_Kontrast.Maximum = 16
        '
        'l_bildverzoegerung
        '
        Me.l_bildverzoegerung.AutoSize = True
        Me.l_bildverzoegerung.Location = New System.Drawing.Point(340, 20)
        Me.l_bildverzoegerung.Name = "l_bildverzoegerung"
        Me.l_bildverzoegerung.TabIndex = 58
        '
        'cbox_bildverzoegerung
        '
        Me.cbox_bildverzoegerung.Location = New System.Drawing.Point(540, 17)
        Me.cbox_bildverzoegerung.Name = "cbox_bildverzoegerung"
        Me.cbox_bildverzoegerung.Size = New System.Drawing.Size(80, 21)
        Me.cbox_bildverzoegerung.TabIndex = 59
        Me.cbox_bildverzoegerung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_bildverzoegerung.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        '
        'l_bildabschalt
        '
        Me.l_bildabschalt.AutoSize = True
        Me.l_bildabschalt.Location = New System.Drawing.Point(340, 55)
        Me.l_bildabschalt.Name = "l_bildabschalt"
        Me.l_bildabschalt.TabIndex = 60
        '
        'cbox_bildabschalt
        '
        Me.cbox_bildabschalt.Location = New System.Drawing.Point(540, 52)
        Me.cbox_bildabschalt.Name = "cbox_bildabschalt"
        Me.cbox_bildabschalt.Size = New System.Drawing.Size(80, 21)
        Me.cbox_bildabschalt.TabIndex = 61
        Me.cbox_bildabschalt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_bildabschalt.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        '
        'l_sprache
        '
        Me.l_sprache.AutoSize = True
        Me.l_sprache.Location = New System.Drawing.Point(340, 90)
        Me.l_sprache.Name = "l_sprache"
        Me.l_sprache.TabIndex = 62
        '
        'cbox_sprache
        '
        Me.cbox_sprache.Location = New System.Drawing.Point(540, 87)
        Me.cbox_sprache.Name = "cbox_sprache"
        Me.cbox_sprache.Size = New System.Drawing.Size(80, 21)
        Me.cbox_sprache.TabIndex = 63
        Me.cbox_sprache.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_sprache.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        '
        'l_grenz_video_as
        '
        Me.l_grenz_video_as.AutoSize = True
        Me.l_grenz_video_as.Location = New System.Drawing.Point(340, 125)
        Me.l_grenz_video_as.Name = "l_grenz_video_as"
        Me.l_grenz_video_as.TabIndex = 64
        '
        'cbox_grenz_vas
        '
        Me.cbox_grenz_vas.Location = New System.Drawing.Point(540, 122)
        Me.cbox_grenz_vas.Name = "cbox_grenz_vas"
        Me.cbox_grenz_vas.Size = New System.Drawing.Size(80, 21)
        Me.cbox_grenz_vas.TabIndex = 65
        Me.cbox_grenz_vas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_grenz_vas.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63"})
        '
        'groupbox_einbaurichtung
        '
        Me.groupbox_einbaurichtung.Controls.Add(Me.rb_einbau_horizontal)
        Me.groupbox_einbaurichtung.Controls.Add(Me.rb_einbau_vertikal)
        Me.groupbox_einbaurichtung.Location = New System.Drawing.Point(12, 225)
        Me.groupbox_einbaurichtung.Name = "groupbox_einbaurichtung"
        Me.groupbox_einbaurichtung.Size = New System.Drawing.Size(300, 60)
        Me.groupbox_einbaurichtung.TabIndex = 66
        '
        'rb_einbau_horizontal
        '
        Me.rb_einbau_horizontal.AutoSize = True
        Me.rb_einbau_horizontal.Location = New System.Drawing.Point(15, 25)
        Me.rb_einbau_horizontal.Name = "rb_einbau_horizontal"
        Me.rb_einbau_horizontal.TabIndex = 67
        '
        'rb_einbau_vertikal
        '
        Me.rb_einbau_vertikal.AutoSize = True
        Me.rb_einbau_vertikal.Location = New System.Drawing.Point(150, 25)
        Me.rb_einbau_vertikal.Name = "rb_einbau_vertikal"
        Me.rb_einbau_vertikal.TabIndex = 68
        '
        'cb_bildmemo
        '
        Me.cb_bildmemo.AutoSize = True
        Me.cb_bildmemo.Location = New System.Drawing.Point(340, 170)
        Me.cb_bildmemo.Name = "cb_bildmemo"
        Me.cb_bildmemo.TabIndex = 69
        '
        'cb_menu_tueroffnung
        '
        Me.cb_menu_tueroffnung.AutoSize = True
        Me.cb_menu_tueroffnung.Location = New System.Drawing.Point(340, 195)
        Me.cb_menu_tueroffnung.Name = "cb_menu_tueroffnung"
        Me.cb_menu_tueroffnung.TabIndex = 70
        '
        'cb_menu_etagentueroeffnung
        '
        Me.cb_menu_etagentueroeffnung.AutoSize = True
        Me.cb_menu_etagentueroeffnung.Location = New System.Drawing.Point(340, 220)
        Me.cb_menu_etagentueroeffnung.Name = "cb_menu_etagentueroeffnung"
        Me.cb_menu_etagentueroeffnung.TabIndex = 71
        '
        'l_anzahl_v
        '
        Me.l_anzahl_v.AutoSize = True
        Me.l_anzahl_v.Location = New System.Drawing.Point(12, 15)
        Me.l_anzahl_v.Name = "l_anzahl_v"
        Me.l_anzahl_v.TabIndex = 72
        '
        'cbox_video_anzahl
        '
        Me.cbox_video_anzahl.Location = New System.Drawing.Point(80, 12)
        Me.cbox_video_anzahl.Name = "cbox_video_anzahl"
        Me.cbox_video_anzahl.Size = New System.Drawing.Size(60, 21)
        Me.cbox_video_anzahl.TabIndex = 73
        Me.cbox_video_anzahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_video_anzahl.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        '
        'l_zeile1_v
        '
        Me.l_zeile1_v.AutoSize = True
        Me.l_zeile1_v.Location = New System.Drawing.Point(17, 45)
        Me.l_zeile1_v.Name = "l_zeile1_v"
        Me.l_zeile1_v.TabIndex = 74
        '
        'l_zeile2_v
        '
        Me.l_zeile2_v.AutoSize = True
        Me.l_zeile2_v.Location = New System.Drawing.Point(118, 45)
        Me.l_zeile2_v.Name = "l_zeile2_v"
        Me.l_zeile2_v.TabIndex = 75
        '
        'l_zeile3_v
        '
        Me.l_zeile3_v.AutoSize = True
        Me.l_zeile3_v.Location = New System.Drawing.Point(216, 45)
        Me.l_zeile3_v.Name = "l_zeile3_v"
        Me.l_zeile3_v.TabIndex = 76
        '
        'l_as_adresse
        '
        Me.l_as_adresse.AutoSize = True
        Me.l_as_adresse.Location = New System.Drawing.Point(336, 45)
        Me.l_as_adresse.Name = "l_as_adresse"
        Me.l_as_adresse.TabIndex = 77
        '
        'l_typ
        '
        Me.l_typ.AutoSize = True
        Me.l_typ.Location = New System.Drawing.Point(440, 45)
        Me.l_typ.Name = "l_typ"
        Me.l_typ.TabIndex = 78
        Me.l_typ.Visible = False
        '
        'l_anzahl_i
        '
        Me.l_anzahl_i.AutoSize = True
        Me.l_anzahl_i.Location = New System.Drawing.Point(12, 15)
        Me.l_anzahl_i.Name = "l_anzahl_i"
        Me.l_anzahl_i.TabIndex = 79
        '
        'cbox_internruf_anzahl
        '
        Me.cbox_internruf_anzahl.Location = New System.Drawing.Point(80, 12)
        Me.cbox_internruf_anzahl.Name = "cbox_internruf_anzahl"
        Me.cbox_internruf_anzahl.Size = New System.Drawing.Size(60, 21)
        Me.cbox_internruf_anzahl.TabIndex = 80
        Me.cbox_internruf_anzahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_internruf_anzahl.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        '
        'l_zeile1_i
        '
        Me.l_zeile1_i.AutoSize = True
        Me.l_zeile1_i.Location = New System.Drawing.Point(17, 45)
        Me.l_zeile1_i.Name = "l_zeile1_i"
        Me.l_zeile1_i.TabIndex = 81
        '
        'l_zeile2_i
        '
        Me.l_zeile2_i.AutoSize = True
        Me.l_zeile2_i.Location = New System.Drawing.Point(118, 45)
        Me.l_zeile2_i.Name = "l_zeile2_i"
        Me.l_zeile2_i.TabIndex = 82
        '
        'l_zeile3_i
        '
        Me.l_zeile3_i.AutoSize = True
        Me.l_zeile3_i.Location = New System.Drawing.Point(216, 45)
        Me.l_zeile3_i.Name = "l_zeile3_i"
        Me.l_zeile3_i.TabIndex = 83
        '
        'l_seriennummer
        '
        Me.l_seriennummer.AutoSize = True
        Me.l_seriennummer.Location = New System.Drawing.Point(336, 45)
        Me.l_seriennummer.Name = "l_seriennummer"
        Me.l_seriennummer.TabIndex = 84
        '
        'l_anzahl_s
        '
        Me.l_anzahl_s.AutoSize = True
        Me.l_anzahl_s.Location = New System.Drawing.Point(12, 15)
        Me.l_anzahl_s.Name = "l_anzahl_s"
        Me.l_anzahl_s.TabIndex = 85
        '
        'cbox_steuerung_anzahl
        '
        Me.cbox_steuerung_anzahl.Location = New System.Drawing.Point(80, 12)
        Me.cbox_steuerung_anzahl.Name = "cbox_steuerung_anzahl"
        Me.cbox_steuerung_anzahl.Size = New System.Drawing.Size(60, 21)
        Me.cbox_steuerung_anzahl.TabIndex = 86
        Me.cbox_steuerung_anzahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_steuerung_anzahl.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        '
        'l_zeile1_s
        '
        Me.l_zeile1_s.AutoSize = True
        Me.l_zeile1_s.Location = New System.Drawing.Point(17, 45)
        Me.l_zeile1_s.Name = "l_zeile1_s"
        Me.l_zeile1_s.TabIndex = 87
        '
        'l_zeile2_s
        '
        Me.l_zeile2_s.AutoSize = True
        Me.l_zeile2_s.Location = New System.Drawing.Point(118, 45)
        Me.l_zeile2_s.Name = "l_zeile2_s"
        Me.l_zeile2_s.TabIndex = 88
        '
        'l_zeile3_s
        '
        Me.l_zeile3_s.AutoSize = True
        Me.l_zeile3_s.Location = New System.Drawing.Point(216, 45)
        Me.l_zeile3_s.Name = "l_zeile3_s"
        Me.l_zeile3_s.TabIndex = 89
        '
        'l_steuerfunktion_s
        '
        Me.l_steuerfunktion_s.AutoSize = True
        Me.l_steuerfunktion_s.Location = New System.Drawing.Point(336, 45)
        Me.l_steuerfunktion_s.Name = "l_steuerfunktion_s"
        Me.l_steuerfunktion_s.TabIndex = 90
        '
        'l_anzahl_r
        '
        Me.l_anzahl_r.AutoSize = True
        Me.l_anzahl_r.Location = New System.Drawing.Point(12, 15)
        Me.l_anzahl_r.Name = "l_anzahl_r"
        Me.l_anzahl_r.TabIndex = 91
        '
        'cbox_rufumleitung_anzahl
        '
        Me.cbox_rufumleitung_anzahl.Location = New System.Drawing.Point(80, 12)
        Me.cbox_rufumleitung_anzahl.Name = "cbox_rufumleitung_anzahl"
        Me.cbox_rufumleitung_anzahl.Size = New System.Drawing.Size(60, 21)
        Me.cbox_rufumleitung_anzahl.TabIndex = 92
        Me.cbox_rufumleitung_anzahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_rufumleitung_anzahl.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        '
        'l_zeile1_r
        '
        Me.l_zeile1_r.AutoSize = True
        Me.l_zeile1_r.Location = New System.Drawing.Point(17, 45)
        Me.l_zeile1_r.Name = "l_zeile1_r"
        Me.l_zeile1_r.TabIndex = 93
        '
        'l_zeile2_r
        '
        Me.l_zeile2_r.AutoSize = True
        Me.l_zeile2_r.Location = New System.Drawing.Point(118, 45)
        Me.l_zeile2_r.Name = "l_zeile2_r"
        Me.l_zeile2_r.TabIndex = 94
        '
        'l_zeile3_r
        '
        Me.l_zeile3_r.AutoSize = True
        Me.l_zeile3_r.Location = New System.Drawing.Point(216, 45)
        Me.l_zeile3_r.Name = "l_zeile3_r"
        Me.l_zeile3_r.TabIndex = 95
        '
        'l_seriennummer_r
        '
        Me.l_seriennummer_r.AutoSize = True
        Me.l_seriennummer_r.Location = New System.Drawing.Point(336, 45)
        Me.l_seriennummer_r.Name = "l_seriennummer_r"
        Me.l_seriennummer_r.TabIndex = 96
        '
        'dialog_e60
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(910, 650)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "dialog_e60"
        Me.Text = "dialog_e60"
        Me.groupbox_einbaurichtung.ResumeLayout(False)
        Me.groupbox_einbaurichtung.PerformLayout()
        Me.GroupBox_videoeffekte.ResumeLayout(False)
        Me.GroupBox_videoeffekte.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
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
        Me.Tab_Rufumleitungen.ResumeLayout(False)
        Me.Tab_Rufumleitungen.PerformLayout()
        Me.Tab_Steuerfunktionen.ResumeLayout(False)
        Me.Tab_Steuerfunktionen.PerformLayout()
        Me.Tab_Internrufe.ResumeLayout(False)
        Me.Tab_Internrufe.PerformLayout()
        Me.Tab_Videostationen.ResumeLayout(False)
        Me.Tab_Videostationen.PerformLayout()
        Me.Tab_VideoAllgemein.ResumeLayout(False)
        Me.Tab_VideoAllgemein.PerformLayout()
        Me.Tab_Allgemein.ResumeLayout(False)
        Me.Tab_Allgemein.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Allgemein As System.Windows.Forms.TabPage
    Friend WithEvents Tab_VideoAllgemein As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Videostationen As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Internrufe As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Steuerfunktionen As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Rufumleitungen As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents l_modell As System.Windows.Forms.Label
    Friend WithEvents cbox_is_auswahl As System.Windows.Forms.ComboBox
    Friend WithEvents cb_etagen As System.Windows.Forms.CheckBox
    Friend WithEvents cb_absender As System.Windows.Forms.CheckBox
    Friend WithEvents cb_betriebsled As System.Windows.Forms.CheckBox
    Friend WithEvents cb_syncLaeutewerk As System.Windows.Forms.CheckBox
    Friend WithEvents cb_wechselsprechen As System.Windows.Forms.CheckBox
    Friend WithEvents cb_sprechzeit As System.Windows.Forms.CheckBox
    Friend WithEvents label_rufton As System.Windows.Forms.Label
    Friend WithEvents TrackBar_rufton As System.Windows.Forms.TrackBar
    Friend WithEvents label_gespraech As System.Windows.Forms.Label
    Friend WithEvents l_minus_gespraech As System.Windows.Forms.Label
    Friend WithEvents TrackBar_gespraech As System.Windows.Forms.TrackBar
    Friend WithEvents l_plus_gespraech As System.Windows.Forms.Label
    Friend WithEvents label_wiedergabe As System.Windows.Forms.Label
    Friend WithEvents l_minus_wiedergabe As System.Windows.Forms.Label
    Friend WithEvents TrackBar_wiedergabe As System.Windows.Forms.TrackBar
    Friend WithEvents l_plus_wiedergabe As System.Windows.Forms.Label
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
    Friend WithEvents cbox_subrufton1 As CymeLin.rufton_cb
    Friend WithEvents cbox_subrufton2 As CymeLin.rufton_cb
    Friend WithEvents cbox_subrufton3 As CymeLin.rufton_cb
    Friend WithEvents cbox_subrufton4 As CymeLin.rufton_cb
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb_bemerkung As System.Windows.Forms.RichTextBox
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_software As System.Windows.Forms.Label
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox_videoeffekte As System.Windows.Forms.GroupBox
    Friend WithEvents l_farbton As System.Windows.Forms.Label
    Friend WithEvents TrackBar_Farbton As System.Windows.Forms.TrackBar
    Friend WithEvents l_helligkeit As System.Windows.Forms.Label
    Friend WithEvents TrackBar_Helligkeit As System.Windows.Forms.TrackBar
    Friend WithEvents l_kontrast As System.Windows.Forms.Label
    Friend WithEvents TrackBar_Kontrast As System.Windows.Forms.TrackBar
    Friend WithEvents l_bildverzoegerung As System.Windows.Forms.Label
    Friend WithEvents cbox_bildverzoegerung As System.Windows.Forms.ComboBox
    Friend WithEvents l_bildabschalt As System.Windows.Forms.Label
    Friend WithEvents cbox_bildabschalt As System.Windows.Forms.ComboBox
    Friend WithEvents l_sprache As System.Windows.Forms.Label
    Friend WithEvents cbox_sprache As System.Windows.Forms.ComboBox
    Friend WithEvents l_grenz_video_as As System.Windows.Forms.Label
    Friend WithEvents cbox_grenz_vas As System.Windows.Forms.ComboBox
    Friend WithEvents groupbox_einbaurichtung As System.Windows.Forms.GroupBox
    Friend WithEvents rb_einbau_horizontal As System.Windows.Forms.RadioButton
    Friend WithEvents rb_einbau_vertikal As System.Windows.Forms.RadioButton
    Friend WithEvents cb_bildmemo As System.Windows.Forms.CheckBox
    Friend WithEvents cb_menu_tueroffnung As System.Windows.Forms.CheckBox
    Friend WithEvents cb_menu_etagentueroeffnung As System.Windows.Forms.CheckBox
    Friend WithEvents l_anzahl_v As System.Windows.Forms.Label
    Friend WithEvents cbox_video_anzahl As System.Windows.Forms.ComboBox
    Friend WithEvents l_zeile1_v As System.Windows.Forms.Label
    Friend WithEvents l_zeile2_v As System.Windows.Forms.Label
    Friend WithEvents l_zeile3_v As System.Windows.Forms.Label
    Friend WithEvents l_as_adresse As System.Windows.Forms.Label
    Friend WithEvents l_typ As System.Windows.Forms.Label
    Friend WithEvents l_anzahl_i As System.Windows.Forms.Label
    Friend WithEvents cbox_internruf_anzahl As System.Windows.Forms.ComboBox
    Friend WithEvents l_zeile1_i As System.Windows.Forms.Label
    Friend WithEvents l_zeile2_i As System.Windows.Forms.Label
    Friend WithEvents l_zeile3_i As System.Windows.Forms.Label
    Friend WithEvents l_seriennummer As System.Windows.Forms.Label
    Friend WithEvents l_anzahl_s As System.Windows.Forms.Label
    Friend WithEvents cbox_steuerung_anzahl As System.Windows.Forms.ComboBox
    Friend WithEvents l_zeile1_s As System.Windows.Forms.Label
    Friend WithEvents l_zeile2_s As System.Windows.Forms.Label
    Friend WithEvents l_zeile3_s As System.Windows.Forms.Label
    Friend WithEvents l_steuerfunktion_s As System.Windows.Forms.Label
    Friend WithEvents l_anzahl_r As System.Windows.Forms.Label
    Friend WithEvents cbox_rufumleitung_anzahl As System.Windows.Forms.ComboBox
    Friend WithEvents l_zeile1_r As System.Windows.Forms.Label
    Friend WithEvents l_zeile2_r As System.Windows.Forms.Label
    Friend WithEvents l_zeile3_r As System.Windows.Forms.Label
    Friend WithEvents l_seriennummer_r As System.Windows.Forms.Label
End Class
