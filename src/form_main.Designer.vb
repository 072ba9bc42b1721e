Partial Class form_main
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    '  Das Bearbeiten ist mit dem Windows Form-Designer möglich.  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
  <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form_main))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Projekte")
        Me.Hauptmenu = New System.Windows.Forms.MenuStrip()
        Me.AktionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuProjekte = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuProjeteOeffnen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuProjekteNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuProjekteSpeichern = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuProjektSpeichernUnter = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuProjektUmbenennen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuProjekteEntfernen = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeräteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeraeteSuchenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuGeraetHinzufuegen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuGeraetSNrAendern = New System.Windows.Forms.ToolStripMenuItem()
        Me.EEPROMSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AusgewähltesGerätToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktualisierenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VollständigÜbertragenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OfflineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlarmierungMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KurzmitteilungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoltmeterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScopeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleRuftöneDeaktivierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpracheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeutschToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglischToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItalienischToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FranzoesischToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NiederländischToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaenischToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchwedischToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SlowakischToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BenutzerspezifischeSpracheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpertenmodusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EERPOMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Fenster1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfelinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SP_Bus = New System.IO.Ports.SerialPort(Me.components)
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EEPROMSpeichernToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktualisierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KomplettSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuslesenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrundzustandLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeriennummerÄndernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErweiterungHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PETToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PUKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TCKEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SuchenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GeräteSuchenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernUnterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UmbenennenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntfernenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleGeräteEEPROMsAktualisierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleGeräteEEPROMsAuslesenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjektDruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatenschutzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NeuesProjektAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjektÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip5 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LöschenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuManProg = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.s1prog = New System.Windows.Forms.ToolStripMenuItem()
        Me.s2prog = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.l_com = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.l_Error = New System.Windows.Forms.ToolStripLabel()
        Me.Ampel_image = New System.Windows.Forms.ImageList(Me.components)
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ContextMenuStrip6 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DruckenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuIPProjekt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GeräteSuchenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuIpDevice = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tb_Monitor = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.b_MonitorSprechenEnde = New System.Windows.Forms.Button()
        Me.b_MonitorInhaltSpeichern = New System.Windows.Forms.Button()
        Me.b_MonitorInhaltLoeschen = New System.Windows.Forms.Button()
        Me.b_MonitorLicht = New System.Windows.Forms.Button()
        Me.b_MonitorAussenstation = New System.Windows.Forms.Button()
        Me.b_MonitorInnenstation = New System.Windows.Forms.Button()
        Me.MonitorPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.Splitter5 = New System.Windows.Forms.Splitter()
        Me.TimerRuftonDeaktivieren = New System.Windows.Forms.Timer(Me.components)
        Me.Hauptmenu.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.ContextMenuStrip5.SuspendLayout()
        Me.ContextMenuManProg.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenuStrip6.SuspendLayout()
        Me.ContextMenuIPProjekt.SuspendLayout()
        Me.ContextMenuIpDevice.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.MonitorPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Hauptmenu
        '
        Me.Hauptmenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Hauptmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AktionToolStripMenuItem, Me.ExtrasToolStripMenuItem, Me.SpracheToolStripMenuItem, Me.ExpertenmodusToolStripMenuItem, Me.Fenster1ToolStripMenuItem, Me.HilfeToolStripMenuItem})
        Me.Hauptmenu.Location = New System.Drawing.Point(0, 0)
        Me.Hauptmenu.MdiWindowListItem = Me.Fenster1ToolStripMenuItem
        Me.Hauptmenu.Name = "Hauptmenu"
        Me.Hauptmenu.Size = New System.Drawing.Size(1256, 30)
        Me.Hauptmenu.TabIndex = 0
        '
        'AktionToolStripMenuItem
        '
        Me.AktionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuProjekte, Me.GeräteToolStripMenuItem, Me.EEPROMSpeichernToolStripMenuItem, Me.OnlineToolStripMenuItem, Me.OfflineToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.AktionToolStripMenuItem.Name = "AktionToolStripMenuItem"
        Me.AktionToolStripMenuItem.Size = New System.Drawing.Size(66, 26)
        Me.AktionToolStripMenuItem.Text = "Aktion"
        '
        'MenuProjekte
        '
        Me.MenuProjekte.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuProjeteOeffnen, Me.MenuProjekteNeu, Me.MenuProjekteSpeichern, Me.MenuProjektSpeichernUnter, Me.MenuProjektUmbenennen, Me.MenuProjekteEntfernen})
        Me.MenuProjekte.Name = "MenuProjekte"
        Me.MenuProjekte.Size = New System.Drawing.Size(216, 26)
        Me.MenuProjekte.Text = "Projekte"
        '
        'MenuProjeteOeffnen
        '
        Me.MenuProjeteOeffnen.Name = "MenuProjeteOeffnen"
        Me.MenuProjeteOeffnen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MenuProjeteOeffnen.Size = New System.Drawing.Size(230, 26)
        Me.MenuProjeteOeffnen.Text = "öffnen"
        '
        'MenuProjekteNeu
        '
        Me.MenuProjekteNeu.Name = "MenuProjekteNeu"
        Me.MenuProjekteNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MenuProjekteNeu.Size = New System.Drawing.Size(230, 26)
        Me.MenuProjekteNeu.Text = "neu anlegen"
        '
        'MenuProjekteSpeichern
        '
        Me.MenuProjekteSpeichern.Name = "MenuProjekteSpeichern"
        Me.MenuProjekteSpeichern.Size = New System.Drawing.Size(230, 26)
        Me.MenuProjekteSpeichern.Text = "speichern"
        Me.MenuProjekteSpeichern.Visible = False
        '
        'MenuProjektSpeichernUnter
        '
        Me.MenuProjektSpeichernUnter.Name = "MenuProjektSpeichernUnter"
        Me.MenuProjektSpeichernUnter.Size = New System.Drawing.Size(230, 26)
        Me.MenuProjektSpeichernUnter.Text = "speichern unter"
        Me.MenuProjektSpeichernUnter.Visible = False
        '
        'MenuProjektUmbenennen
        '
        Me.MenuProjektUmbenennen.Name = "MenuProjektUmbenennen"
        Me.MenuProjektUmbenennen.Size = New System.Drawing.Size(230, 26)
        Me.MenuProjektUmbenennen.Text = "umbenennen"
        Me.MenuProjektUmbenennen.Visible = False
        '
        'MenuProjekteEntfernen
        '
        Me.MenuProjekteEntfernen.Name = "MenuProjekteEntfernen"
        Me.MenuProjekteEntfernen.Size = New System.Drawing.Size(230, 26)
        Me.MenuProjekteEntfernen.Text = "schließen"
        Me.MenuProjekteEntfernen.Visible = False
        '
        'GeräteToolStripMenuItem
        '
        Me.GeräteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeraeteSuchenToolStripMenuItem, Me.MenuGeraetHinzufuegen, Me.MenuLoeschen, Me.MenuGeraetSNrAendern})
        Me.GeräteToolStripMenuItem.Name = "GeräteToolStripMenuItem"
        Me.GeräteToolStripMenuItem.Size = New System.Drawing.Size(216, 26)
        Me.GeräteToolStripMenuItem.Text = "Geräte"
        '
        'GeraeteSuchenToolStripMenuItem
        '
        Me.GeraeteSuchenToolStripMenuItem.Name = "GeraeteSuchenToolStripMenuItem"
        Me.GeraeteSuchenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.GeraeteSuchenToolStripMenuItem.Size = New System.Drawing.Size(238, 26)
        Me.GeraeteSuchenToolStripMenuItem.Text = "suchen"
        Me.GeraeteSuchenToolStripMenuItem.Visible = False
        '
        'MenuGeraetHinzufuegen
        '
        Me.MenuGeraetHinzufuegen.Name = "MenuGeraetHinzufuegen"
        Me.MenuGeraetHinzufuegen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.MenuGeraetHinzufuegen.Size = New System.Drawing.Size(238, 26)
        Me.MenuGeraetHinzufuegen.Text = "hinzufügen"
        '
        'MenuLoeschen
        '
        Me.MenuLoeschen.Name = "MenuLoeschen"
        Me.MenuLoeschen.Size = New System.Drawing.Size(238, 26)
        Me.MenuLoeschen.Text = "löschen"
        Me.MenuLoeschen.Visible = False
        '
        'MenuGeraetSNrAendern
        '
        Me.MenuGeraetSNrAendern.Name = "MenuGeraetSNrAendern"
        Me.MenuGeraetSNrAendern.Size = New System.Drawing.Size(238, 26)
        Me.MenuGeraetSNrAendern.Text = "Seriennummer ändern"
        Me.MenuGeraetSNrAendern.Visible = False
        '
        'EEPROMSpeichernToolStripMenuItem
        '
        Me.EEPROMSpeichernToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AusgewähltesGerätToolStripMenuItem, Me.AlleToolStripMenuItem, Me.AktualisierenToolStripMenuItem1, Me.VollständigÜbertragenToolStripMenuItem})
        Me.EEPROMSpeichernToolStripMenuItem.Name = "EEPROMSpeichernToolStripMenuItem"
        Me.EEPROMSpeichernToolStripMenuItem.Size = New System.Drawing.Size(216, 26)
        Me.EEPROMSpeichernToolStripMenuItem.Text = "EEPROM speichern"
        Me.EEPROMSpeichernToolStripMenuItem.Visible = False
        '
        'AusgewähltesGerätToolStripMenuItem
        '
        Me.AusgewähltesGerätToolStripMenuItem.Name = "AusgewähltesGerätToolStripMenuItem"
        Me.AusgewähltesGerätToolStripMenuItem.Size = New System.Drawing.Size(327, 26)
        Me.AusgewähltesGerätToolStripMenuItem.Text = "Ausgewähltes Gerät"
        '
        'AlleToolStripMenuItem
        '
        Me.AlleToolStripMenuItem.Name = "AlleToolStripMenuItem"
        Me.AlleToolStripMenuItem.Size = New System.Drawing.Size(327, 26)
        Me.AlleToolStripMenuItem.Text = "Alle"
        '
        'AktualisierenToolStripMenuItem1
        '
        Me.AktualisierenToolStripMenuItem1.Name = "AktualisierenToolStripMenuItem1"
        Me.AktualisierenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AktualisierenToolStripMenuItem1.Size = New System.Drawing.Size(327, 26)
        Me.AktualisierenToolStripMenuItem1.Text = "aktualisieren"
        '
        'VollständigÜbertragenToolStripMenuItem
        '
        Me.VollständigÜbertragenToolStripMenuItem.Name = "VollständigÜbertragenToolStripMenuItem"
        Me.VollständigÜbertragenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.VollständigÜbertragenToolStripMenuItem.Size = New System.Drawing.Size(327, 26)
        Me.VollständigÜbertragenToolStripMenuItem.Text = "vollständig übertragen"
        '
        'OnlineToolStripMenuItem
        '
        Me.OnlineToolStripMenuItem.Name = "OnlineToolStripMenuItem"
        Me.OnlineToolStripMenuItem.Size = New System.Drawing.Size(216, 26)
        Me.OnlineToolStripMenuItem.Text = "online"
        '
        'OfflineToolStripMenuItem
        '
        Me.OfflineToolStripMenuItem.Name = "OfflineToolStripMenuItem"
        Me.OfflineToolStripMenuItem.Size = New System.Drawing.Size(216, 26)
        Me.OfflineToolStripMenuItem.Text = "offline"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(216, 26)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'ExtrasToolStripMenuItem
        '
        Me.ExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlarmierungMenuItem, Me.OptionenToolStripMenuItem, Me.KurzmitteilungenToolStripMenuItem, Me.VoltmeterToolStripMenuItem, Me.ScopeToolStripMenuItem, Me.AlleRuftöneDeaktivierenToolStripMenuItem})
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(62, 26)
        Me.ExtrasToolStripMenuItem.Text = "Extras"
        '
        'AlarmierungMenuItem
        '
        Me.AlarmierungMenuItem.Name = "AlarmierungMenuItem"
        Me.AlarmierungMenuItem.Size = New System.Drawing.Size(231, 26)
        Me.AlarmierungMenuItem.Text = "Alarmierung testen"
        '
        'OptionenToolStripMenuItem
        '
        Me.OptionenToolStripMenuItem.Name = "OptionenToolStripMenuItem"
        Me.OptionenToolStripMenuItem.Size = New System.Drawing.Size(231, 26)
        Me.OptionenToolStripMenuItem.Text = "Optionen"
        '
        'KurzmitteilungenToolStripMenuItem
        '
        Me.KurzmitteilungenToolStripMenuItem.Name = "KurzmitteilungenToolStripMenuItem"
        Me.KurzmitteilungenToolStripMenuItem.Size = New System.Drawing.Size(231, 26)
        Me.KurzmitteilungenToolStripMenuItem.Text = "Kurzmitteilungen"
        '
        'VoltmeterToolStripMenuItem
        '
        Me.VoltmeterToolStripMenuItem.Name = "VoltmeterToolStripMenuItem"
        Me.VoltmeterToolStripMenuItem.Size = New System.Drawing.Size(231, 26)
        Me.VoltmeterToolStripMenuItem.Text = "Voltmeter"
        '
        'ScopeToolStripMenuItem
        '
        Me.ScopeToolStripMenuItem.Name = "ScopeToolStripMenuItem"
        Me.ScopeToolStripMenuItem.Size = New System.Drawing.Size(231, 26)
        Me.ScopeToolStripMenuItem.Text = "Scope"
        '
        'AlleRuftöneDeaktivierenToolStripMenuItem
        '
        Me.AlleRuftöneDeaktivierenToolStripMenuItem.CheckOnClick = True
        Me.AlleRuftöneDeaktivierenToolStripMenuItem.Name = "AlleRuftöneDeaktivierenToolStripMenuItem"
        Me.AlleRuftöneDeaktivierenToolStripMenuItem.Size = New System.Drawing.Size(231, 26)
        Me.AlleRuftöneDeaktivierenToolStripMenuItem.Text = "Ruftonunterdrückung"
        '
        'SpracheToolStripMenuItem
        '
        Me.SpracheToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeutschToolStripMenuItem, Me.EnglischToolStripMenuItem, Me.ItalienischToolStripMenuItem, Me.FranzoesischToolStripMenuItem, Me.NiederländischToolStripMenuItem, Me.DaenischToolStripMenuItem, Me.SchwedischToolStripMenuItem, Me.SlowakischToolStripMenuItem, Me.BenutzerspezifischeSpracheToolStripMenuItem})
        Me.SpracheToolStripMenuItem.Name = "SpracheToolStripMenuItem"
        Me.SpracheToolStripMenuItem.Size = New System.Drawing.Size(76, 26)
        Me.SpracheToolStripMenuItem.Text = "Sprache"
        '
        'DeutschToolStripMenuItem
        '
        Me.DeutschToolStripMenuItem.Name = "DeutschToolStripMenuItem"
        Me.DeutschToolStripMenuItem.Size = New System.Drawing.Size(279, 26)
        Me.DeutschToolStripMenuItem.Text = "Deutsch"
        '
        'EnglischToolStripMenuItem
        '
        Me.EnglischToolStripMenuItem.Name = "EnglischToolStripMenuItem"
        Me.EnglischToolStripMenuItem.Size = New System.Drawing.Size(279, 26)
        Me.EnglischToolStripMenuItem.Text = "Englisch"
        '
        'ItalienischToolStripMenuItem
        '
        Me.ItalienischToolStripMenuItem.Name = "ItalienischToolStripMenuItem"
        Me.ItalienischToolStripMenuItem.Size = New System.Drawing.Size(279, 26)
        Me.ItalienischToolStripMenuItem.Text = "Italienisch"
        '
        'FranzoesischToolStripMenuItem
        '
        Me.FranzoesischToolStripMenuItem.Name = "FranzoesischToolStripMenuItem"
        Me.FranzoesischToolStripMenuItem.Size = New System.Drawing.Size(279, 26)
        Me.FranzoesischToolStripMenuItem.Text = "Französisch"
        '
        'NiederländischToolStripMenuItem
        '
        Me.NiederländischToolStripMenuItem.Name = "NiederländischToolStripMenuItem"
        Me.NiederländischToolStripMenuItem.Size = New System.Drawing.Size(279, 26)
        Me.NiederländischToolStripMenuItem.Text = "Niederländisch"
        '
        'DaenischToolStripMenuItem
        '
        Me.DaenischToolStripMenuItem.Name = "DaenischToolStripMenuItem"
        Me.DaenischToolStripMenuItem.Size = New System.Drawing.Size(279, 26)
        Me.DaenischToolStripMenuItem.Text = "Dänisch"
        Me.DaenischToolStripMenuItem.Visible = False
        '
        'SchwedischToolStripMenuItem
        '
        Me.SchwedischToolStripMenuItem.Name = "SchwedischToolStripMenuItem"
        Me.SchwedischToolStripMenuItem.Size = New System.Drawing.Size(279, 26)
        Me.SchwedischToolStripMenuItem.Text = "Schwedisch"
        Me.SchwedischToolStripMenuItem.Visible = False
        '
        'SlowakischToolStripMenuItem
        '
        Me.SlowakischToolStripMenuItem.Name = "SlowakischToolStripMenuItem"
        Me.SlowakischToolStripMenuItem.Size = New System.Drawing.Size(279, 26)
        Me.SlowakischToolStripMenuItem.Text = "Slowakisch"
        '
        'BenutzerspezifischeSpracheToolStripMenuItem
        '
        Me.BenutzerspezifischeSpracheToolStripMenuItem.Name = "BenutzerspezifischeSpracheToolStripMenuItem"
        Me.BenutzerspezifischeSpracheToolStripMenuItem.Size = New System.Drawing.Size(279, 26)
        Me.BenutzerspezifischeSpracheToolStripMenuItem.Text = "Benutzerspezifische Sprache"
        '
        'ExpertenmodusToolStripMenuItem
        '
        Me.ExpertenmodusToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EERPOMToolStripMenuItem})
        Me.ExpertenmodusToolStripMenuItem.Name = "ExpertenmodusToolStripMenuItem"
        Me.ExpertenmodusToolStripMenuItem.Size = New System.Drawing.Size(126, 24)
        Me.ExpertenmodusToolStripMenuItem.Text = "Expertenmodus"
        Me.ExpertenmodusToolStripMenuItem.Visible = False
        '
        'EERPOMToolStripMenuItem
        '
        Me.EERPOMToolStripMenuItem.Name = "EERPOMToolStripMenuItem"
        Me.EERPOMToolStripMenuItem.Size = New System.Drawing.Size(213, 26)
        Me.EERPOMToolStripMenuItem.Text = "EEPROM anzeigen"
        '
        'Fenster1ToolStripMenuItem
        '
        Me.Fenster1ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonitorToolStripMenuItem})
        Me.Fenster1ToolStripMenuItem.Name = "Fenster1ToolStripMenuItem"
        Me.Fenster1ToolStripMenuItem.Size = New System.Drawing.Size(70, 26)
        Me.Fenster1ToolStripMenuItem.Text = "Fenster"
        '
        'MonitorToolStripMenuItem
        '
        Me.MonitorToolStripMenuItem.CheckOnClick = True
        Me.MonitorToolStripMenuItem.Name = "MonitorToolStripMenuItem"
        Me.MonitorToolStripMenuItem.Size = New System.Drawing.Size(145, 26)
        Me.MonitorToolStripMenuItem.Text = "Monitor"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfelinkToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(55, 26)
        Me.HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'HilfelinkToolStripMenuItem
        '
        Me.HilfelinkToolStripMenuItem.Name = "HilfelinkToolStripMenuItem"
        Me.HilfelinkToolStripMenuItem.Size = New System.Drawing.Size(124, 26)
        Me.HilfelinkToolStripMenuItem.Text = "Hilfe"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(124, 26)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'SP_Bus
        '
        Me.SP_Bus.DtrEnable = True
        '
        'TextBox6
        '
        Me.TextBox6.AcceptsTab = True
        Me.TextBox6.Location = New System.Drawing.Point(30, 131)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(85, 22)
        Me.TextBox6.TabIndex = 10
        Me.TextBox6.Visible = False
        '
        'Label8
        '
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(27, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 20)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Steuerfunktion"
        Me.Label8.Visible = False
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox8.Location = New System.Drawing.Point(187, 200)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(154, 17)
        Me.CheckBox8.TabIndex = 8
        Me.CheckBox8.Text = "Rücksetzfunktion (FlipFlop)"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox9.Location = New System.Drawing.Point(187, 177)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox9.TabIndex = 7
        Me.CheckBox9.Text = "Steuerfunktion"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox10.Location = New System.Drawing.Point(187, 154)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox10.TabIndex = 6
        Me.CheckBox10.Text = "Gesprächsanfang"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox11.Location = New System.Drawing.Point(187, 131)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox11.TabIndex = 5
        Me.CheckBox11.Text = "Türöffnerfunktion"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox12.Location = New System.Drawing.Point(187, 108)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox12.TabIndex = 4
        Me.CheckBox12.Text = "Internruf"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox13.Location = New System.Drawing.Point(187, 85)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(54, 17)
        Me.CheckBox13.TabIndex = 3
        Me.CheckBox13.Text = "Türruf"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox14.Location = New System.Drawing.Point(187, 62)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox14.TabIndex = 2
        Me.CheckBox14.Text = "Etagenruf"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'TextBox7
        '
        Me.TextBox7.AcceptsTab = True
        Me.TextBox7.Location = New System.Drawing.Point(30, 62)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(85, 22)
        Me.TextBox7.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(27, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Seriennummer"
        '
        'TextBox8
        '
        Me.TextBox8.AcceptsTab = True
        Me.TextBox8.Location = New System.Drawing.Point(30, 131)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(85, 22)
        Me.TextBox8.TabIndex = 10
        Me.TextBox8.Visible = False
        '
        'Label10
        '
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(27, 105)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 20)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Steuerfunktion"
        Me.Label10.Visible = False
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox15.Location = New System.Drawing.Point(187, 200)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(154, 17)
        Me.CheckBox15.TabIndex = 8
        Me.CheckBox15.Text = "Rücksetzfunktion (FlipFlop)"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox16.Location = New System.Drawing.Point(187, 177)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox16.TabIndex = 7
        Me.CheckBox16.Text = "Steuerfunktion"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox17.Location = New System.Drawing.Point(187, 154)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox17.TabIndex = 6
        Me.CheckBox17.Text = "Gesprächsanfang"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox18.Location = New System.Drawing.Point(187, 131)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox18.TabIndex = 5
        Me.CheckBox18.Text = "Türöffnerfunktion"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(187, 108)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox19.TabIndex = 4
        Me.CheckBox19.Text = "Internruf"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox20.Location = New System.Drawing.Point(187, 85)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(54, 17)
        Me.CheckBox20.TabIndex = 3
        Me.CheckBox20.Text = "Türruf"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox21.Location = New System.Drawing.Point(187, 62)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox21.TabIndex = 2
        Me.CheckBox21.Text = "Etagenruf"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'TextBox9
        '
        Me.TextBox9.AcceptsTab = True
        Me.TextBox9.Location = New System.Drawing.Point(30, 62)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(85, 22)
        Me.TextBox9.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(27, 39)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Seriennummer"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TextBox4)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.CheckBox1)
        Me.TabPage4.Controls.Add(Me.CheckBox2)
        Me.TabPage4.Controls.Add(Me.CheckBox3)
        Me.TabPage4.Controls.Add(Me.CheckBox4)
        Me.TabPage4.Controls.Add(Me.CheckBox5)
        Me.TabPage4.Controls.Add(Me.CheckBox6)
        Me.TabPage4.Controls.Add(Me.CheckBox7)
        Me.TabPage4.Controls.Add(Me.TextBox5)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 40)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(368, 356)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Seriennr. 1"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.AcceptsTab = True
        Me.TextBox4.Location = New System.Drawing.Point(30, 131)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(85, 22)
        Me.TextBox4.TabIndex = 10
        Me.TextBox4.Visible = False
        '
        'Label6
        '
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(27, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 20)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Steuerfunktion"
        Me.Label6.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(187, 200)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(201, 21)
        Me.CheckBox1.TabIndex = 8
        Me.CheckBox1.Text = "Rücksetzfunktion (FlipFlop)"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(187, 177)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(122, 21)
        Me.CheckBox2.TabIndex = 7
        Me.CheckBox2.Text = "Steuerfunktion"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(187, 154)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(143, 21)
        Me.CheckBox3.TabIndex = 6
        Me.CheckBox3.Text = "Gesprächsanfang"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox4.Location = New System.Drawing.Point(187, 131)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(139, 21)
        Me.CheckBox4.TabIndex = 5
        Me.CheckBox4.Text = "Türöffnerfunktion"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox5.Location = New System.Drawing.Point(187, 108)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(83, 21)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.Text = "Internruf"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox6.Location = New System.Drawing.Point(187, 85)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(69, 21)
        Me.CheckBox6.TabIndex = 3
        Me.CheckBox6.Text = "Türruf"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox7.Location = New System.Drawing.Point(187, 62)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(92, 21)
        Me.CheckBox7.TabIndex = 2
        Me.CheckBox7.Text = "Etagenruf"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'TextBox5
        '
        Me.TextBox5.AcceptsTab = True
        Me.TextBox5.Location = New System.Drawing.Point(30, 62)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(85, 22)
        Me.TextBox5.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(27, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Seriennummer"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.CheckBox22)
        Me.TabPage5.Controls.Add(Me.CheckBox23)
        Me.TabPage5.Controls.Add(Me.CheckBox24)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.ComboBox1)
        Me.TabPage5.Controls.Add(Me.ComboBox2)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.TextBox10)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.TextBox11)
        Me.TabPage5.Controls.Add(Me.Label15)
        Me.TabPage5.Location = New System.Drawing.Point(4, 40)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(368, 356)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Parameter"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox22.Location = New System.Drawing.Point(215, 208)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(124, 21)
        Me.CheckBox22.TabIndex = 10
        Me.CheckBox22.Text = "Toggelfunktion"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox23.Location = New System.Drawing.Point(215, 164)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(152, 21)
        Me.CheckBox23.TabIndex = 9
        Me.CheckBox23.Text = "Programmiersperre"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox24.Location = New System.Drawing.Point(215, 125)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(91, 21)
        Me.CheckBox24.TabIndex = 8
        Me.CheckBox24.Text = "BRE1-VG"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(19, 198)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(123, 17)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Abfallverzögerung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(22, 226)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox1.TabIndex = 6
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(22, 125)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 24)
        Me.ComboBox2.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(19, 99)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(135, 17)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Anzugsverzögerung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(154, 48)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(189, 22)
        Me.TextBox10.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(151, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 17)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Beschreibung"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(22, 48)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(91, 22)
        Me.TextBox11.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(19, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(131, 34)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Seriennummer des " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "BREX-XX"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TextBox12)
        Me.TabPage6.Controls.Add(Me.Label16)
        Me.TabPage6.Controls.Add(Me.CheckBox25)
        Me.TabPage6.Controls.Add(Me.CheckBox26)
        Me.TabPage6.Controls.Add(Me.CheckBox27)
        Me.TabPage6.Controls.Add(Me.CheckBox28)
        Me.TabPage6.Controls.Add(Me.CheckBox29)
        Me.TabPage6.Controls.Add(Me.CheckBox30)
        Me.TabPage6.Controls.Add(Me.CheckBox31)
        Me.TabPage6.Controls.Add(Me.TextBox13)
        Me.TabPage6.Controls.Add(Me.Label17)
        Me.TabPage6.Location = New System.Drawing.Point(4, 40)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(368, 356)
        Me.TabPage6.TabIndex = 6
        Me.TabPage6.Text = "Seriennr. 2"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TextBox12
        '
        Me.TextBox12.AcceptsTab = True
        Me.TextBox12.Location = New System.Drawing.Point(30, 131)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(85, 22)
        Me.TextBox12.TabIndex = 10
        Me.TextBox12.Visible = False
        '
        'Label16
        '
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(27, 105)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 20)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "Steuerfunktion"
        Me.Label16.Visible = False
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox25.Location = New System.Drawing.Point(187, 200)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(201, 21)
        Me.CheckBox25.TabIndex = 8
        Me.CheckBox25.Text = "Rücksetzfunktion (FlipFlop)"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox26.Location = New System.Drawing.Point(187, 177)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(122, 21)
        Me.CheckBox26.TabIndex = 7
        Me.CheckBox26.Text = "Steuerfunktion"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox27.Location = New System.Drawing.Point(187, 154)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(143, 21)
        Me.CheckBox27.TabIndex = 6
        Me.CheckBox27.Text = "Gesprächsanfang"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox28.Location = New System.Drawing.Point(187, 131)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(139, 21)
        Me.CheckBox28.TabIndex = 5
        Me.CheckBox28.Text = "Türöffnerfunktion"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox29.Location = New System.Drawing.Point(187, 108)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(83, 21)
        Me.CheckBox29.TabIndex = 4
        Me.CheckBox29.Text = "Internruf"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox30.Location = New System.Drawing.Point(187, 85)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(69, 21)
        Me.CheckBox30.TabIndex = 3
        Me.CheckBox30.Text = "Türruf"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox31.Location = New System.Drawing.Point(187, 62)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(92, 21)
        Me.CheckBox31.TabIndex = 2
        Me.CheckBox31.Text = "Etagenruf"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'TextBox13
        '
        Me.TextBox13.AcceptsTab = True
        Me.TextBox13.Location = New System.Drawing.Point(30, 62)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(85, 22)
        Me.TextBox13.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(27, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 20)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Seriennummer"
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 40)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(368, 356)
        Me.TabPage7.TabIndex = 5
        Me.TabPage7.Text = "Etagenlicht Steuerung"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(4, 40)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(368, 356)
        Me.TabPage8.TabIndex = 3
        Me.TabPage8.Text = "Allg. Auslösung"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(368, 374)
        Me.TabPage9.TabIndex = 4
        Me.TabPage9.Text = "Meldereingang"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TextBox14
        '
        Me.TextBox14.AcceptsTab = True
        Me.TextBox14.Location = New System.Drawing.Point(30, 131)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(85, 22)
        Me.TextBox14.TabIndex = 10
        Me.TextBox14.Visible = False
        '
        'Label18
        '
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(27, 105)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 20)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "Steuerfunktion"
        Me.Label18.Visible = False
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox32.Location = New System.Drawing.Point(187, 200)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(154, 17)
        Me.CheckBox32.TabIndex = 8
        Me.CheckBox32.Text = "Rücksetzfunktion (FlipFlop)"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox33.Location = New System.Drawing.Point(187, 177)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox33.TabIndex = 7
        Me.CheckBox33.Text = "Steuerfunktion"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox34.Location = New System.Drawing.Point(187, 154)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox34.TabIndex = 6
        Me.CheckBox34.Text = "Gesprächsanfang"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox35.Location = New System.Drawing.Point(187, 131)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox35.TabIndex = 5
        Me.CheckBox35.Text = "Türöffnerfunktion"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox36.Location = New System.Drawing.Point(187, 108)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox36.TabIndex = 4
        Me.CheckBox36.Text = "Internruf"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox37.Location = New System.Drawing.Point(187, 85)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(54, 17)
        Me.CheckBox37.TabIndex = 3
        Me.CheckBox37.Text = "Türruf"
        Me.CheckBox37.UseVisualStyleBackColor = True
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox38.Location = New System.Drawing.Point(187, 62)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox38.TabIndex = 2
        Me.CheckBox38.Text = "Etagenruf"
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'TextBox15
        '
        Me.TextBox15.AcceptsTab = True
        Me.TextBox15.Location = New System.Drawing.Point(30, 62)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(85, 22)
        Me.TextBox15.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(27, 39)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 20)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Seriennummer"
        '
        'CheckBox42
        '
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox42.Location = New System.Drawing.Point(52, 157)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(276, 17)
        Me.CheckBox42.TabIndex = 5
        Me.CheckBox42.Text = "Schließen des Meldeeinganges schließt Relaikontakt"
        Me.CheckBox42.UseVisualStyleBackColor = True
        '
        'CheckBox43
        '
        Me.CheckBox43.AutoSize = True
        Me.CheckBox43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox43.Location = New System.Drawing.Point(52, 125)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(258, 17)
        Me.CheckBox43.TabIndex = 4
        Me.CheckBox43.Text = "Protokoll bei Öffnen des Meldeeinganges senden"
        Me.CheckBox43.UseVisualStyleBackColor = True
        '
        'CheckBox44
        '
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox44.Location = New System.Drawing.Point(52, 91)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(273, 17)
        Me.CheckBox44.TabIndex = 3
        Me.CheckBox44.Text = "Protokoll bei Schließen des Meldeeinganges senden"
        Me.CheckBox44.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(187, 46)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(133, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Protokoll eingeben"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(33, 48)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(129, 22)
        Me.TextBox16.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(30, 29)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Melderprotokoll"
        '
        'TimerSearch
        '
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "AußenstationArtikelgruppe Icon128x128.bmp")
        Me.ImageList1.Images.SetKeyName(1, "NetzgerätGleichspannung Icon128x128.bmp")
        Me.ImageList1.Images.SetKeyName(2, "AußenstationAudio Icon128x128.bmp")
        Me.ImageList1.Images.SetKeyName(3, "AußenstationVideo Icon128x128.bmp")
        Me.ImageList1.Images.SetKeyName(4, "FunktionserweiterungArtikelgruppe Icon128x128.bmp")
        Me.ImageList1.Images.SetKeyName(5, "FunktionserweiterungVideoUmschalter Icon128x128.bmp")
        Me.ImageList1.Images.SetKeyName(6, "FunktionserweiterungVideoVerteiler Icon128x128.bmp")
        Me.ImageList1.Images.SetKeyName(7, "InnenstationArtikelgruppe Icon128x128.bmp")
        Me.ImageList1.Images.SetKeyName(8, "InnenstationAudio Icon128x128.bmp")
        Me.ImageList1.Images.SetKeyName(9, "InnenstationVideo Icon128x128.bmp")
        Me.ImageList1.Images.SetKeyName(10, "NetzgerätArtikelGruppe Icon128x128.bmp")
        Me.ImageList1.Images.SetKeyName(11, "NetzgerätBUS Icon128x128.bmp")
        Me.ImageList1.Images.SetKeyName(12, "spacer.gif")
        Me.ImageList1.Images.SetKeyName(13, "BELSAVEX_IS.jpg")
        Me.ImageList1.Images.SetKeyName(14, "BELSAVEX_AS.jpg")
        Me.ImageList1.Images.SetKeyName(15, "BELSAVEX_Netzgeraete.jpg")
        Me.ImageList1.Images.SetKeyName(16, "BELSAVEX_FE.jpg")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EEPROMSpeichernToolStripMenuItem1, Me.GrundzustandLadenToolStripMenuItem, Me.SeriennummerÄndernToolStripMenuItem, Me.DruckenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.ErweiterungHinzufügenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(235, 148)
        '
        'EEPROMSpeichernToolStripMenuItem1
        '
        Me.EEPROMSpeichernToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AktualisierenToolStripMenuItem, Me.KomplettSpeichernToolStripMenuItem, Me.AuslesenToolStripMenuItem})
        Me.EEPROMSpeichernToolStripMenuItem1.Name = "EEPROMSpeichernToolStripMenuItem1"
        Me.EEPROMSpeichernToolStripMenuItem1.Size = New System.Drawing.Size(234, 24)
        Me.EEPROMSpeichernToolStripMenuItem1.Text = "EEPROM"
        '
        'AktualisierenToolStripMenuItem
        '
        Me.AktualisierenToolStripMenuItem.Name = "AktualisierenToolStripMenuItem"
        Me.AktualisierenToolStripMenuItem.Size = New System.Drawing.Size(242, 26)
        Me.AktualisierenToolStripMenuItem.Text = "aktualisieren"
        '
        'KomplettSpeichernToolStripMenuItem
        '
        Me.KomplettSpeichernToolStripMenuItem.Name = "KomplettSpeichernToolStripMenuItem"
        Me.KomplettSpeichernToolStripMenuItem.Size = New System.Drawing.Size(242, 26)
        Me.KomplettSpeichernToolStripMenuItem.Text = "vollständig übertragen"
        '
        'AuslesenToolStripMenuItem
        '
        Me.AuslesenToolStripMenuItem.Name = "AuslesenToolStripMenuItem"
        Me.AuslesenToolStripMenuItem.Size = New System.Drawing.Size(242, 26)
        Me.AuslesenToolStripMenuItem.Text = "auslesen"
        '
        'GrundzustandLadenToolStripMenuItem
        '
        Me.GrundzustandLadenToolStripMenuItem.Name = "GrundzustandLadenToolStripMenuItem"
        Me.GrundzustandLadenToolStripMenuItem.Size = New System.Drawing.Size(234, 24)
        Me.GrundzustandLadenToolStripMenuItem.Text = "Grundzustand laden"
        '
        'SeriennummerÄndernToolStripMenuItem
        '
        Me.SeriennummerÄndernToolStripMenuItem.Name = "SeriennummerÄndernToolStripMenuItem"
        Me.SeriennummerÄndernToolStripMenuItem.Size = New System.Drawing.Size(234, 24)
        Me.SeriennummerÄndernToolStripMenuItem.Text = "Seriennummer ändern"
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        Me.DruckenToolStripMenuItem.Size = New System.Drawing.Size(234, 24)
        Me.DruckenToolStripMenuItem.Text = "drucken"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(234, 24)
        Me.LöschenToolStripMenuItem.Text = "löschen"
        '
        'ErweiterungHinzufügenToolStripMenuItem
        '
        Me.ErweiterungHinzufügenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PETToolStripMenuItem, Me.PDTToolStripMenuItem, Me.PUKToolStripMenuItem, Me.TCKEToolStripMenuItem})
        Me.ErweiterungHinzufügenToolStripMenuItem.Name = "ErweiterungHinzufügenToolStripMenuItem"
        Me.ErweiterungHinzufügenToolStripMenuItem.Size = New System.Drawing.Size(234, 24)
        Me.ErweiterungHinzufügenToolStripMenuItem.Text = "Erweiterung hinzufügen"
        Me.ErweiterungHinzufügenToolStripMenuItem.Visible = False
        '
        'PETToolStripMenuItem
        '
        Me.PETToolStripMenuItem.Name = "PETToolStripMenuItem"
        Me.PETToolStripMenuItem.Size = New System.Drawing.Size(125, 26)
        Me.PETToolStripMenuItem.Text = "PET"
        '
        'PDTToolStripMenuItem
        '
        Me.PDTToolStripMenuItem.Name = "PDTToolStripMenuItem"
        Me.PDTToolStripMenuItem.Size = New System.Drawing.Size(125, 26)
        Me.PDTToolStripMenuItem.Text = "PDT"
        '
        'PUKToolStripMenuItem
        '
        Me.PUKToolStripMenuItem.Name = "PUKToolStripMenuItem"
        Me.PUKToolStripMenuItem.Size = New System.Drawing.Size(125, 26)
        Me.PUKToolStripMenuItem.Text = "PUK"
        '
        'TCKEToolStripMenuItem
        '
        Me.TCKEToolStripMenuItem.Name = "TCKEToolStripMenuItem"
        Me.TCKEToolStripMenuItem.Size = New System.Drawing.Size(125, 26)
        Me.TCKEToolStripMenuItem.Text = "TCKE"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SuchenToolStripMenuItem, Me.HinzufügenToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(152, 52)
        '
        'SuchenToolStripMenuItem
        '
        Me.SuchenToolStripMenuItem.Name = "SuchenToolStripMenuItem"
        Me.SuchenToolStripMenuItem.Size = New System.Drawing.Size(151, 24)
        Me.SuchenToolStripMenuItem.Text = "suchen"
        '
        'HinzufügenToolStripMenuItem
        '
        Me.HinzufügenToolStripMenuItem.Name = "HinzufügenToolStripMenuItem"
        Me.HinzufügenToolStripMenuItem.Size = New System.Drawing.Size(151, 24)
        Me.HinzufügenToolStripMenuItem.Text = "hinzufügen"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeräteSuchenToolStripMenuItem, Me.SpeichernToolStripMenuItem, Me.SpeichernUnterToolStripMenuItem, Me.UmbenennenToolStripMenuItem, Me.EntfernenToolStripMenuItem, Me.AlleGeräteEEPROMsAktualisierenToolStripMenuItem, Me.AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem, Me.AlleGeräteEEPROMsAuslesenToolStripMenuItem, Me.ProjektDruckenToolStripMenuItem, Me.DatenschutzToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(461, 244)
        '
        'GeräteSuchenToolStripMenuItem
        '
        Me.GeräteSuchenToolStripMenuItem.Enabled = False
        Me.GeräteSuchenToolStripMenuItem.Name = "GeräteSuchenToolStripMenuItem"
        Me.GeräteSuchenToolStripMenuItem.Size = New System.Drawing.Size(460, 24)
        Me.GeräteSuchenToolStripMenuItem.Text = "Geräte suchen"
        '
        'SpeichernToolStripMenuItem
        '
        Me.SpeichernToolStripMenuItem.Name = "SpeichernToolStripMenuItem"
        Me.SpeichernToolStripMenuItem.Size = New System.Drawing.Size(460, 24)
        Me.SpeichernToolStripMenuItem.Text = "speichern"
        '
        'SpeichernUnterToolStripMenuItem
        '
        Me.SpeichernUnterToolStripMenuItem.Name = "SpeichernUnterToolStripMenuItem"
        Me.SpeichernUnterToolStripMenuItem.Size = New System.Drawing.Size(460, 24)
        Me.SpeichernUnterToolStripMenuItem.Text = "speichern unter"
        '
        'UmbenennenToolStripMenuItem
        '
        Me.UmbenennenToolStripMenuItem.Name = "UmbenennenToolStripMenuItem"
        Me.UmbenennenToolStripMenuItem.Size = New System.Drawing.Size(460, 24)
        Me.UmbenennenToolStripMenuItem.Text = "umbenennen"
        '
        'EntfernenToolStripMenuItem
        '
        Me.EntfernenToolStripMenuItem.Name = "EntfernenToolStripMenuItem"
        Me.EntfernenToolStripMenuItem.Size = New System.Drawing.Size(460, 24)
        Me.EntfernenToolStripMenuItem.Text = "schließen"
        '
        'AlleGeräteEEPROMsAktualisierenToolStripMenuItem
        '
        Me.AlleGeräteEEPROMsAktualisierenToolStripMenuItem.Enabled = False
        Me.AlleGeräteEEPROMsAktualisierenToolStripMenuItem.Name = "AlleGeräteEEPROMsAktualisierenToolStripMenuItem"
        Me.AlleGeräteEEPROMsAktualisierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AlleGeräteEEPROMsAktualisierenToolStripMenuItem.Size = New System.Drawing.Size(460, 24)
        Me.AlleGeräteEEPROMsAktualisierenToolStripMenuItem.Text = "Alle Geräte-EEPROMs aktualisieren"
        '
        'AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem
        '
        Me.AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem.Enabled = False
        Me.AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem.Name = "AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem"
        Me.AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem.Size = New System.Drawing.Size(460, 24)
        Me.AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem.Text = "Alle Geräte-EEPROMs vollständig übertragen"
        '
        'AlleGeräteEEPROMsAuslesenToolStripMenuItem
        '
        Me.AlleGeräteEEPROMsAuslesenToolStripMenuItem.Enabled = False
        Me.AlleGeräteEEPROMsAuslesenToolStripMenuItem.Name = "AlleGeräteEEPROMsAuslesenToolStripMenuItem"
        Me.AlleGeräteEEPROMsAuslesenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.AlleGeräteEEPROMsAuslesenToolStripMenuItem.Size = New System.Drawing.Size(460, 24)
        Me.AlleGeräteEEPROMsAuslesenToolStripMenuItem.Text = "Alle Geräte-EEPROMs auslesen"
        '
        'ProjektDruckenToolStripMenuItem
        '
        Me.ProjektDruckenToolStripMenuItem.Name = "ProjektDruckenToolStripMenuItem"
        Me.ProjektDruckenToolStripMenuItem.Size = New System.Drawing.Size(460, 24)
        Me.ProjektDruckenToolStripMenuItem.Text = "Projekt drucken"
        '
        'DatenschutzToolStripMenuItem
        '
        Me.DatenschutzToolStripMenuItem.Enabled = False
        Me.DatenschutzToolStripMenuItem.Name = "DatenschutzToolStripMenuItem"
        Me.DatenschutzToolStripMenuItem.Size = New System.Drawing.Size(460, 24)
        Me.DatenschutzToolStripMenuItem.Text = "Datenschutz"
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuesProjektAnlegenToolStripMenuItem, Me.ProjektÖffnenToolStripMenuItem})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(227, 52)
        '
        'NeuesProjektAnlegenToolStripMenuItem
        '
        Me.NeuesProjektAnlegenToolStripMenuItem.Name = "NeuesProjektAnlegenToolStripMenuItem"
        Me.NeuesProjektAnlegenToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.NeuesProjektAnlegenToolStripMenuItem.Text = "Neues Projekt anlegen"
        '
        'ProjektÖffnenToolStripMenuItem
        '
        Me.ProjektÖffnenToolStripMenuItem.Name = "ProjektÖffnenToolStripMenuItem"
        Me.ProjektÖffnenToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.ProjektÖffnenToolStripMenuItem.Text = "Projekt öffnen"
        '
        'ContextMenuStrip5
        '
        Me.ContextMenuStrip5.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LöschenToolStripMenuItem1, Me.DruckenToolStripMenuItem1})
        Me.ContextMenuStrip5.Name = "ContextMenuStrip5"
        Me.ContextMenuStrip5.Size = New System.Drawing.Size(131, 52)
        '
        'LöschenToolStripMenuItem1
        '
        Me.LöschenToolStripMenuItem1.Name = "LöschenToolStripMenuItem1"
        Me.LöschenToolStripMenuItem1.Size = New System.Drawing.Size(130, 24)
        Me.LöschenToolStripMenuItem1.Text = "löschen"
        '
        'DruckenToolStripMenuItem1
        '
        Me.DruckenToolStripMenuItem1.Name = "DruckenToolStripMenuItem1"
        Me.DruckenToolStripMenuItem1.Size = New System.Drawing.Size(130, 24)
        Me.DruckenToolStripMenuItem1.Text = "drucken"
        '
        'ContextMenuManProg
        '
        Me.ContextMenuManProg.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuManProg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.s1prog, Me.s2prog})
        Me.ContextMenuManProg.Name = "ContextMenuManProg"
        Me.ContextMenuManProg.Size = New System.Drawing.Size(298, 52)
        '
        's1prog
        '
        Me.s1prog.Name = "s1prog"
        Me.s1prog.Size = New System.Drawing.Size(297, 24)
        Me.s1prog.Text = "1. Seriennummer Porgrammieren"
        '
        's2prog
        '
        Me.s2prog.Name = "s2prog"
        Me.s2prog.Size = New System.Drawing.Size(297, 24)
        Me.s2prog.Text = "2. Seriennummer programmieren"
        '
        'TreeView1
        '
        Me.TreeView1.AllowDrop = True
        Me.TreeView1.BackColor = System.Drawing.Color.White
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeView1.ImageIndex = 12
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TreeView1.Location = New System.Drawing.Point(0, 30)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.ImageKey = "spacer.gif"
        TreeNode1.Name = "KBus0"
        TreeNode1.SelectedImageKey = "(Standard)"
        TreeNode1.Text = "Projekte"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1})
        Me.TreeView1.SelectedImageIndex = 12
        Me.TreeView1.ShowNodeToolTips = True
        Me.TreeView1.Size = New System.Drawing.Size(219, 496)
        Me.TreeView1.TabIndex = 12
        '
        'Splitter1
        '
        Me.Splitter1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Splitter1.Location = New System.Drawing.Point(219, 30)
        Me.Splitter1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 496)
        Me.Splitter1.TabIndex = 14
        Me.Splitter1.TabStop = False
        '
        'l_com
        '
        Me.l_com.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.l_com.Name = "l_com"
        Me.l_com.Size = New System.Drawing.Size(79, 28)
        Me.l_com.Text = "OFFLINE"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.l_com, Me.l_Error})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 526)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1256, 31)
        Me.ToolStrip1.TabIndex = 9
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'l_Error
        '
        Me.l_Error.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_Error.ForeColor = System.Drawing.Color.Red
        Me.l_Error.Name = "l_Error"
        Me.l_Error.Size = New System.Drawing.Size(42, 28)
        Me.l_Error.Text = "Error"
        '
        'Ampel_image
        '
        Me.Ampel_image.ImageStream = CType(resources.GetObject("Ampel_image.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Ampel_image.TransparentColor = System.Drawing.Color.Transparent
        Me.Ampel_image.Images.SetKeyName(0, "rot.ico")
        Me.Ampel_image.Images.SetKeyName(1, "gelb.ico")
        Me.Ampel_image.Images.SetKeyName(2, "gruen.ico")
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter2.Location = New System.Drawing.Point(1253, 30)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(3, 496)
        Me.Splitter2.TabIndex = 17
        Me.Splitter2.TabStop = False
        '
        'Splitter3
        '
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter3.Location = New System.Drawing.Point(222, 523)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(1031, 3)
        Me.Splitter3.TabIndex = 19
        Me.Splitter3.TabStop = False
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ContextMenuStrip6
        '
        Me.ContextMenuStrip6.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DruckenToolStripMenuItem2})
        Me.ContextMenuStrip6.Name = "ContextMenuStrip5"
        Me.ContextMenuStrip6.Size = New System.Drawing.Size(131, 28)
        '
        'DruckenToolStripMenuItem2
        '
        Me.DruckenToolStripMenuItem2.Name = "DruckenToolStripMenuItem2"
        Me.DruckenToolStripMenuItem2.Size = New System.Drawing.Size(130, 24)
        Me.DruckenToolStripMenuItem2.Text = "drucken"
        '
        'ContextMenuIPProjekt
        '
        Me.ContextMenuIPProjekt.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuIPProjekt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeräteSuchenToolStripMenuItem1})
        Me.ContextMenuIPProjekt.Name = "ContextMenuIPProjekt"
        Me.ContextMenuIPProjekt.Size = New System.Drawing.Size(174, 28)
        '
        'GeräteSuchenToolStripMenuItem1
        '
        Me.GeräteSuchenToolStripMenuItem1.Name = "GeräteSuchenToolStripMenuItem1"
        Me.GeräteSuchenToolStripMenuItem1.Size = New System.Drawing.Size(173, 24)
        Me.GeräteSuchenToolStripMenuItem1.Text = "Geräte Suchen"
        '
        'ContextMenuIpDevice
        '
        Me.ContextMenuIpDevice.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuIpDevice.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuIpDevice.Name = "ContextMenuStrip5"
        Me.ContextMenuIpDevice.Size = New System.Drawing.Size(131, 52)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(130, 24)
        Me.ToolStripMenuItem1.Text = "löschen"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(130, 24)
        Me.ToolStripMenuItem2.Text = "drucken"
        '
        'tb_Monitor
        '
        Me.tb_Monitor.BackColor = System.Drawing.Color.White
        Me.tb_Monitor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb_Monitor.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Monitor.ForeColor = System.Drawing.Color.Black
        Me.tb_Monitor.Location = New System.Drawing.Point(3, 3)
        Me.tb_Monitor.Multiline = True
        Me.tb_Monitor.Name = "tb_Monitor"
        Me.tb_Monitor.ReadOnly = True
        Me.tb_Monitor.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb_Monitor.Size = New System.Drawing.Size(1025, 73)
        Me.tb_Monitor.TabIndex = 21
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 6
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.b_MonitorSprechenEnde, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.b_MonitorInhaltSpeichern, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.b_MonitorInhaltLoeschen, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.b_MonitorLicht, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.b_MonitorAussenstation, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.b_MonitorInnenstation, 4, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 82)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1025, 34)
        Me.TableLayoutPanel2.TabIndex = 22
        '
        'b_MonitorSprechenEnde
        '
        Me.b_MonitorSprechenEnde.Dock = System.Windows.Forms.DockStyle.Fill
        Me.b_MonitorSprechenEnde.Location = New System.Drawing.Point(855, 5)
        Me.b_MonitorSprechenEnde.Margin = New System.Windows.Forms.Padding(5)
        Me.b_MonitorSprechenEnde.Name = "b_MonitorSprechenEnde"
        Me.b_MonitorSprechenEnde.Size = New System.Drawing.Size(165, 24)
        Me.b_MonitorSprechenEnde.TabIndex = 5
        Me.b_MonitorSprechenEnde.Text = "Sprechen Ende"
        Me.b_MonitorSprechenEnde.UseVisualStyleBackColor = True
        '
        'b_MonitorInhaltSpeichern
        '
        Me.b_MonitorInhaltSpeichern.Dock = System.Windows.Forms.DockStyle.Fill
        Me.b_MonitorInhaltSpeichern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.b_MonitorInhaltSpeichern.Location = New System.Drawing.Point(175, 5)
        Me.b_MonitorInhaltSpeichern.Margin = New System.Windows.Forms.Padding(5)
        Me.b_MonitorInhaltSpeichern.Name = "b_MonitorInhaltSpeichern"
        Me.b_MonitorInhaltSpeichern.Size = New System.Drawing.Size(160, 24)
        Me.b_MonitorInhaltSpeichern.TabIndex = 1
        Me.b_MonitorInhaltSpeichern.Text = "Speichern"
        Me.b_MonitorInhaltSpeichern.UseVisualStyleBackColor = True
        '
        'b_MonitorInhaltLoeschen
        '
        Me.b_MonitorInhaltLoeschen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.b_MonitorInhaltLoeschen.Location = New System.Drawing.Point(5, 5)
        Me.b_MonitorInhaltLoeschen.Margin = New System.Windows.Forms.Padding(5)
        Me.b_MonitorInhaltLoeschen.Name = "b_MonitorInhaltLoeschen"
        Me.b_MonitorInhaltLoeschen.Size = New System.Drawing.Size(160, 24)
        Me.b_MonitorInhaltLoeschen.TabIndex = 0
        Me.b_MonitorInhaltLoeschen.Text = "Löschen"
        Me.b_MonitorInhaltLoeschen.UseVisualStyleBackColor = True
        '
        'b_MonitorLicht
        '
        Me.b_MonitorLicht.Dock = System.Windows.Forms.DockStyle.Fill
        Me.b_MonitorLicht.Location = New System.Drawing.Point(345, 5)
        Me.b_MonitorLicht.Margin = New System.Windows.Forms.Padding(5)
        Me.b_MonitorLicht.Name = "b_MonitorLicht"
        Me.b_MonitorLicht.Size = New System.Drawing.Size(160, 24)
        Me.b_MonitorLicht.TabIndex = 2
        Me.b_MonitorLicht.Text = "Licht"
        Me.b_MonitorLicht.UseVisualStyleBackColor = True
        '
        'b_MonitorAussenstation
        '
        Me.b_MonitorAussenstation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.b_MonitorAussenstation.Enabled = False
        Me.b_MonitorAussenstation.Location = New System.Drawing.Point(515, 5)
        Me.b_MonitorAussenstation.Margin = New System.Windows.Forms.Padding(5)
        Me.b_MonitorAussenstation.Name = "b_MonitorAussenstation"
        Me.b_MonitorAussenstation.Size = New System.Drawing.Size(160, 24)
        Me.b_MonitorAussenstation.TabIndex = 3
        Me.b_MonitorAussenstation.Text = "Sprechen zur Türstation"
        Me.b_MonitorAussenstation.UseVisualStyleBackColor = True
        '
        'b_MonitorInnenstation
        '
        Me.b_MonitorInnenstation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.b_MonitorInnenstation.Enabled = False
        Me.b_MonitorInnenstation.Location = New System.Drawing.Point(685, 5)
        Me.b_MonitorInnenstation.Margin = New System.Windows.Forms.Padding(5)
        Me.b_MonitorInnenstation.Name = "b_MonitorInnenstation"
        Me.b_MonitorInnenstation.Size = New System.Drawing.Size(160, 24)
        Me.b_MonitorInnenstation.TabIndex = 4
        Me.b_MonitorInnenstation.Text = "Sprechen zu Innenstation"
        Me.b_MonitorInnenstation.UseVisualStyleBackColor = True
        '
        'MonitorPanel
        '
        Me.MonitorPanel.ColumnCount = 1
        Me.MonitorPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MonitorPanel.Controls.Add(Me.tb_Monitor, 0, 0)
        Me.MonitorPanel.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.MonitorPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MonitorPanel.Location = New System.Drawing.Point(222, 404)
        Me.MonitorPanel.Name = "MonitorPanel"
        Me.MonitorPanel.RowCount = 2
        Me.MonitorPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MonitorPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.MonitorPanel.Size = New System.Drawing.Size(1031, 119)
        Me.MonitorPanel.TabIndex = 25
        '
        'Splitter5
        '
        Me.Splitter5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter5.Location = New System.Drawing.Point(222, 401)
        Me.Splitter5.Name = "Splitter5"
        Me.Splitter5.Size = New System.Drawing.Size(1031, 3)
        Me.Splitter5.TabIndex = 26
        Me.Splitter5.TabStop = False
        '
        'TimerRuftonDeaktivieren
        '
        Me.TimerRuftonDeaktivieren.Interval = 59000
        '
        'form_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1256, 557)
        Me.Controls.Add(Me.Splitter5)
        Me.Controls.Add(Me.MonitorPanel)
        Me.Controls.Add(Me.Splitter3)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Hauptmenu)
        Me.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.Hauptmenu
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "form_main"
        Me.Text = "Licht"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Hauptmenu.ResumeLayout(False)
        Me.Hauptmenu.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.ContextMenuStrip5.ResumeLayout(False)
        Me.ContextMenuManProg.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenuStrip6.ResumeLayout(False)
        Me.ContextMenuIPProjekt.ResumeLayout(False)
        Me.ContextMenuIpDevice.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.MonitorPanel.ResumeLayout(False)
        Me.MonitorPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
