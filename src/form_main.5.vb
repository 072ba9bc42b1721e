' Sets up and drives the main window of the device configuration program. On load, each caption is
' set through set_string, which is passed a number and a German default text. The title, icon,
' checked language and visible entries are chosen from My.Settings, the application version and
' the command line. Menu handlers work out the project from how deep the selected node sits in
' TreeView1 and then act on the devices in that project's geraeteliste, mostly only while the bus
' port SP_Bus is open. Bus traffic reaches the window through INtoMonitor and OUTtoMonitor, and
' ToKeylist collects keys from a reader into dialog_read_keym. Option Compare Text makes every
' string comparison in this file case-insensitive.
Option Compare Text

Imports System.Runtime.CompilerServices
Imports System.Threading
Imports CymeLin.Module_MultiLanguage

Partial Public Class form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once, when the form is first loaded. Captions are set only here, so a language change
    ''' takes effect only when the form loads again; the user-language handler below gets this by
    ''' restarting the application.
    ''' </summary>
    Private Sub form_main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono lays out the MDI area of an auto-sized form as 1 x 1 pixels, hiding every device
        ' window; the maximised main window needs no auto-size.
        AutoSize = False
        ' Numbers repeat wherever the German text repeats: for example, 52 "Steuerfunktion" and 53
        ' "Rücksetzfunktion (FlipFlop)" appear on checkboxes and labels across several tabs, so
        ' every control with the same text gets the same entry.
        AktionToolStripMenuItem.Text = set_string(21, "Aktion")
        AktualisierenToolStripMenuItem.Text = set_string(81, "aktualisieren")
        AktualisierenToolStripMenuItem1.Text = set_string(81, "aktualisieren")
        AlarmierungMenuItem.Text = set_string(901, "Alarmierung testen")
        AlleGeräteEEPROMsAktualisierenToolStripMenuItem.Text = set_string(85, "Alle Geräte-EEPROMs aktualisieren")
        AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem.Text = set_string(903, "Alle Geräte-EEPROMs vollständig übertragen")
        AlleGeräteEEPROMsAuslesenToolStripMenuItem.Text = set_string(1172, "Alle Geräte-EEPROMs auslesen")
        AlleToolStripMenuItem.Text = set_string(36, "Alle")
        HilfelinkToolStripMenuItem.Text = set_string(47, "Hilfe")
        AusgewähltesGerätToolStripMenuItem.Text = set_string(35, "Ausgewähltes Gerät")
        AuslesenToolStripMenuItem.Text = set_string(83, "auslesen")
        b_MonitorInhaltLoeschen.Text = set_string(909, "Löschen")
        BeendenToolStripMenuItem.Text = set_string(39, "Beenden")
        Button2.Text = set_string(76, "Protokoll eingeben")
        CheckBox1.Text = set_string(53, "Rücksetzfunktion (FlipFlop)")
        CheckBox10.Text = set_string(54, "Gesprächsanfang")
        CheckBox11.Text = set_string(55, "Türöffnerfunktion")
        CheckBox12.Text = set_string(56, "Internruf")
        CheckBox13.Text = set_string(57, "Türruf")
        CheckBox14.Text = set_string(58, "Etagenruf")
        CheckBox15.Text = set_string(53, "Rücksetzfunktion (FlipFlop)")
        CheckBox16.Text = set_string(52, "Steuerfunktion")
        CheckBox17.Text = set_string(54, "Gesprächsanfang")
        CheckBox18.Text = set_string(55, "Türöffnerfunktion")
        CheckBox19.Text = set_string(56, "Internruf")
        CheckBox2.Text = set_string(52, "Steuerfunktion")
        CheckBox20.Text = set_string(57, "Türruf")
        CheckBox21.Text = set_string(58, "Etagenruf")
        CheckBox22.Text = set_string(62, "Toggelfunktion")
        CheckBox23.Text = set_string(63, "Programmiersperre")
        CheckBox24.Text = set_string(64, "BRE1-VG")
        CheckBox25.Text = set_string(53, "Rücksetzfunktion (FlipFlop)")
        CheckBox26.Text = set_string(52, "Steuerfunktion")
        CheckBox27.Text = set_string(54, "Gesprächsanfang")
        CheckBox28.Text = set_string(55, "Türöffnerfunktion")
        CheckBox29.Text = set_string(56, "Internruf")
        CheckBox3.Text = set_string(54, "Gesprächsanfang")
        CheckBox30.Text = set_string(57, "Türruf")
        CheckBox31.Text = set_string(58, "Etagenruf")
        CheckBox32.Text = set_string(53, "Rücksetzfunktion (FlipFlop)")
        CheckBox33.Text = set_string(52, "Steuerfunktion")
        CheckBox34.Text = set_string(54, "Gesprächsanfang")
        CheckBox35.Text = set_string(55, "Türöffnerfunktion")
        CheckBox36.Text = set_string(56, "Internruf")
        CheckBox37.Text = set_string(57, "Türruf")
        CheckBox38.Text = set_string(58, "Etagenruf")
        CheckBox4.Text = set_string(55, "Türöffnerfunktion")
        CheckBox42.Text = set_string(73, "Schließen des Meldeeinganges schließt Relaikontakt")
        CheckBox43.Text = set_string(74, "Protokoll bei Öffnen des Meldeeinganges senden")
        CheckBox44.Text = set_string(75, "Protokoll bei Schließen des Meldeeinganges senden")
        CheckBox5.Text = set_string(56, "Internruf")
        CheckBox6.Text = set_string(57, "Türruf")
        CheckBox7.Text = set_string(58, "Etagenruf")
        CheckBox8.Text = set_string(53, "Rücksetzfunktion (FlipFlop)")
        CheckBox9.Text = set_string(52, "Steuerfunktion")
        DeutschToolStripMenuItem.Text = set_string(43, "Deutsch")
        BenutzerspezifischeSpracheToolStripMenuItem.Text = set_string(1306, "Benutzerspezifische Sprache")
        EEPROMSpeichernToolStripMenuItem.Text = set_string(34, "EEPROM speichern")
        EEPROMSpeichernToolStripMenuItem1.Text = set_string(80, "EEPROM")
        EERPOMToolStripMenuItem.Text = set_string(41, "EEPROM anzeigen")
        EnglischToolStripMenuItem.Text = set_string(44, "Englisch")
        ItalienischToolStripMenuItem.Text = set_string(1478, "Italienisch")
        FranzoesischToolStripMenuItem.Text = set_string(1521, "Französisch")
        NiederländischToolStripMenuItem.Text = set_string(1520, "Niederländisch")
        SlowakischToolStripMenuItem.Text = set_string(1522, "Slowakisch")
        DaenischToolStripMenuItem.Text = set_string(1539, "Dänisch")
        SchwedischToolStripMenuItem.Text = set_string(1540, "Schwedisch")
        EntfernenToolStripMenuItem.Text = set_string(28, "schließen")
        ErweiterungHinzufügenToolStripMenuItem.Text = set_string(672, "Erweiterung hinzufügen")
        ExpertenmodusToolStripMenuItem.Text = set_string(40, "Expertenmodus")
        ExtrasToolStripMenuItem.Text = set_string(734, "Extras")
        Fenster1ToolStripMenuItem.Text = set_string(828, "Fenster")
        GeraeteSuchenToolStripMenuItem.Text = set_string(30, "suchen")
        GeräteSuchenToolStripMenuItem.Text = set_string(84, "Geräte suchen")
        GeräteToolStripMenuItem.Text = set_string(29, "Geräte")
        GrundzustandLadenToolStripMenuItem.Text = set_string(937, "Grundzustand laden")
        HilfeToolStripMenuItem.Text = set_string(47, "Hilfe")
        HinzufügenToolStripMenuItem.Text = set_string(31, "hinzufügen")
        InfoToolStripMenuItem.Text = set_string(50, "Info")
        KomplettSpeichernToolStripMenuItem.Text = set_string(82, "vollständig übertragen")
        l_com.Text = set_string(904, "OFFLINE")
        Label10.Text = set_string(52, "Steuerfunktion")
        Label11.Text = set_string(59, "Seriennummer")
        Label12.Text = set_string(65, "Abfallverzögerung")
        Label13.Text = set_string(66, "Anzugsverzögerung")
        Label14.Text = set_string(67, "Beschreibung")
        Label15.Text = set_string(68, "Seriennummer des BREX-XX")
        Label16.Text = set_string(52, "Steuerfunktion")
        Label17.Text = set_string(59, "Seriennummer")
        Label18.Text = set_string(52, "Steuerfunktion")
        Label19.Text = set_string(59, "Seriennummer")
        Label22.Text = set_string(77, "Melderprotokoll")
        Label6.Text = set_string(52, "Steuerfunktion")
        Label7.Text = set_string(59, "Seriennummer")
        Label8.Text = set_string(52, "Steuerfunktion")
        Label9.Text = set_string(59, "Seriennummer")
        LöschenToolStripMenuItem.Text = set_string(32, "löschen")
        LöschenToolStripMenuItem1.Text = set_string(32, "löschen")
        MenuGeraetHinzufuegen.Text = set_string(31, "hinzufügen")
        MenuGeraetSNrAendern.Text = set_string(33, "Seriennummer ändern")
        MenuLoeschen.Text = set_string(32, "löschen")
        MenuProjekte.Text = set_string(22, "Projekte")
        ' Nodes(0) is the tree's root node, at level 0. Its children at level 1 are the projects
        ' the handlers below look for, so this line needs the root to exist when the form loads.
        TreeView1.Nodes(0).Text = set_string(22, "Projekte")
        MenuProjekteEntfernen.Text = set_string(28, "schließen")
        MenuProjekteNeu.Text = set_string(24, "neu anlegen")
        MenuProjekteSpeichern.Text = set_string(25, "speichern")
        MenuProjektSpeichernUnter.Text = set_string(26, "speichern unter")
        MenuProjektUmbenennen.Text = set_string(27, "umbenennen")
        MenuProjeteOeffnen.Text = set_string(23, "öffnen")
        MonitorToolStripMenuItem.Text = set_string(902, "Monitor")
        NeuesProjektAnlegenToolStripMenuItem.Text = set_string(86, "Neues Projekt anlegen")
        OfflineToolStripMenuItem.Text = set_string(38, "offline")
        OnlineToolStripMenuItem.Text = set_string(37, "online")
        OptionenToolStripMenuItem.Text = set_string(875, "Optionen")
        ProjektÖffnenToolStripMenuItem.Text = set_string(87, "Projekt öffnen")
        s1prog.Text = set_string(676, "1. Seriennummer Porgrammieren")
        s2prog.Text = set_string(677, "2. Seriennummer programmieren")
        SeriennummerÄndernToolStripMenuItem.Text = set_string(33, "Seriennummer ändern")
        SpeichernToolStripMenuItem.Text = set_string(25, "speichern")
        SpeichernUnterToolStripMenuItem.Text = set_string(26, "speichern unter")
        SpracheToolStripMenuItem.Text = set_string(42, "Sprache")
        SuchenToolStripMenuItem.Text = set_string(30, "suchen")
        TabPage4.Text = set_string(60, "Seriennr. 1")
        TabPage5.Text = set_string(61, "Parameter")
        TabPage6.Text = set_string(69, "Seriennr. 2")
        TabPage7.Text = set_string(70, "Etagenlicht Steuerung")
        TabPage8.Text = set_string(71, "Allg. Auslösung")
        TabPage9.Text = set_string(72, "Meldereingang")
        UmbenennenToolStripMenuItem.Text = set_string(27, "umbenennen")
        VollständigÜbertragenToolStripMenuItem.Text = set_string(900, "vollständig übertragen")
        KurzmitteilungenToolStripMenuItem.Text = set_string(1305, "Kurzmitteilungen")
        DruckenToolStripMenuItem.Text = set_string(1495, "drucken")
        DruckenToolStripMenuItem1.Text = set_string(1495, "drucken")
        DruckenToolStripMenuItem2.Text = set_string(1495, "drucken")
        ProjektDruckenToolStripMenuItem.Text = set_string(1496, "Projekt drucken")

        ' The error label starts empty, so no error text shows until other code writes one.
        l_Error.Text = ""
        b_MonitorLicht.Text = set_string(196, "Licht")
        b_MonitorInhaltSpeichern.Text = set_string(17, "Speichern")
        b_MonitorInnenstation.Text = set_string(1544, "Sprechen zur Innenstation")
        b_MonitorAussenstation.Text = set_string(1545, "Sprechen zur Aussenstation")
        b_MonitorSprechenEnde.Text = set_string(227, "Sprechenende")
        AlleRuftöneDeaktivierenToolStripMenuItem.Text = set_string(1597, "Ruftonunterdrückung")
        DatenschutzToolStripMenuItem.Text = set_string(1600, "Datenschutz-Grundverordnung (DSGVO)")
        ' These four captions do not go through set_string, so they read the same in every
        ' language.
        PETToolStripMenuItem.Text = "PET"
        PDTToolStripMenuItem.Text = "PDT"
        PUKToolStripMenuItem.Text = "PUK"
        TCKEToolStripMenuItem.Text = "TCKE"

        ' A version setting of 2 selects the BELSAVEX title and icon; any other value gives
        ' "configo". Both titles end in Major.Minor, so version 3.12 shows "configo 3.12". Under
        ' BELSAVEX, the "transfer all fully" entry is also disabled and hidden.
        If (My.Settings.version = 2) Then
            Text = set_string(1062, "BELSAVEX Inbetriebnahme-Software ") & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString
            Icon = My.Resources.icon_belsavex
            AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem.Enabled = False
            AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem.Visible = False
        Else
            Text = "configo " & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString
        End If
        ' A user-specific language takes precedence over lang. If lang matches none of the cases,
        ' no language item is ticked. Because of Option Compare Text, "EN" matches "en" as well.
        If My.Settings.languser Then
            BenutzerspezifischeSpracheToolStripMenuItem.Checked = True
        Else
            Select Case My.Settings.lang
                Case "en"
                    EnglischToolStripMenuItem.Checked = True
                Case "de"
                    DeutschToolStripMenuItem.Checked = True
                Case "it"
                    ItalienischToolStripMenuItem.Checked = True
                Case "nl"
                    NiederländischToolStripMenuItem.Checked = True
                Case "fr"
                    FranzoesischToolStripMenuItem.Checked = True
                Case "sk"
                    SlowakischToolStripMenuItem.Checked = True
                Case "dk"
                    DaenischToolStripMenuItem.Checked = True
                Case "se"
                    SchwedischToolStripMenuItem.Checked = True
            End Select
        End If
        ' These three items are hidden after the tick is set, so a lang of "sk", "nl" or "fr"
        ' ticks an entry the user cannot see.
        SlowakischToolStripMenuItem.Visible = False
        NiederländischToolStripMenuItem.Visible = False
        FranzoesischToolStripMenuItem.Visible = False

        ' The alarm test entry is shown only when the obdavio setting is on.
        AlarmierungMenuItem.Visible = My.Settings.obdavio

        MonitorPanel.Visible = False
        ' For example, version 3.11 hides the Monitor item, while 3.12 shows it with its tick
        ' taken from My.Settings.monitor. In both cases MonitorPanel stays hidden here, even when
        ' the item is ticked.
        If My.Application.Info.Version.Minor < 12 Then 'monitorbutton erstmal eine revision ausblenden
            MonitorToolStripMenuItem.Visible = False
        Else
            MonitorToolStripMenuItem.Checked = My.Settings.monitor
        End If

        ' GetCommandLineArgs puts the program path at index 0, so the loop checks it too. The
        ' match ignores case, and the loop stops at the first hit; nothing here ever resets
        ' iAmAnExpert to False.
        Dim args() As String = System.Environment.GetCommandLineArgs
        For i As Integer = 0 To args.Length - 1
            If (args(i) = "iamanexpert") Then
                iAmAnExpert = True
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clicking the status label toggles the bus: with the port open it goes offline, and with it
    ''' closed it calls online(False).
    ''' </summary>
    Private Sub l_com_Click(sender As Object, e As EventArgs) Handles l_com.Click
        If SP_Bus.IsOpen Then
            offline()
        Else
            online(False)
        End If
    End Sub

    Private Sub OptionenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionenToolStripMenuItem.Click
        dialog_optionen.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' One handler serves both the "all devices" item and the device-level "transfer fully" item.
    ''' With the port closed it does nothing and shows no message. No is the default button, so
    ''' pressing Enter cancels. Only Yes leads to eeproms_aktualisieren(True).
    ''' </summary>
    Private Sub AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem.Click, VollständigÜbertragenToolStripMenuItem.Click
        If SP_Bus.IsOpen Then
            If MessageBox.Show(set_string(1063, "Dieser Vorgang kann sehr lange dauern. Normalerweise reicht eine Aktualisierung der Geräte-EEProms. Möchten Sie den Vorgang trotzdem fortsetzen?"), set_string(1015, "Warnung"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                eeproms_aktualisieren(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' With exactly one project, item 1 of o_projektliste is used, because that collection is
    ''' indexed from 1. Otherwise the selected node's level says how many parents to climb to reach
    ''' the level-1 project node. For example, a node at level 3 uses Parent.Parent.Tag. Level 0 or
    ''' any level deeper than 4 stops with a prompt.
    ''' </summary>
    Private Sub AlleGeräteEEPROMsAuslesenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleGeräteEEPROMsAuslesenToolStripMenuItem.Click
        If SP_Bus.IsOpen Then
            If MessageBox.Show(set_string(1173, "Dieser Vorgang kann sehr lange dauern. Möchten Sie den Vorgang trotzdem fortsetzen?"), set_string(1015, "Warnung"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Dim device As obdavio_device
                Dim progress As obdavio_project

                If o_projektliste.Count = 1 Then
                    progress = o_projektliste.Item(1)
                Else
                    Select Case TreeView1.SelectedNode.Level
                        Case 4
                            progress = TreeView1.SelectedNode.Parent.Parent.Parent.Tag
                        Case 3
                            progress = TreeView1.SelectedNode.Parent.Parent.Tag
                        Case 2
                            progress = TreeView1.SelectedNode.Parent.Tag
                        Case 1
                            progress = TreeView1.SelectedNode.Tag
                        Case Else
                            MessageBox.Show(set_string(1061, "Bitte ein Projekt im Gerätebaum markieren!"))
                            Exit Sub
                    End Select
                End If
                ' With erwtkisv on, every VideoConfigDevice in the list overwrites video, so the
                ' last one in list order decides. Devices are recognised by their ToString text,
                ' not by their type. Cancel in dialog_werkszustand leaves before any device is
                ' displayed.
                If My.Settings.erwtkisv Then
                    Dim video As Boolean = False
                    For Each device In progress.geraeteliste
                        If device.ToString.Contains("VideoConfigDevice") Then
                            video = DirectCast(device, VideoConfigDevice).videokonfiguration
                        End If
                    Next
                    If video Then
                        If dialog_werkszustand.ShowDialog() = DialogResult.Cancel Then
                            Exit Sub
                        End If
                        werkszustand_laden = dialog_werkszustand.rb_werkszustand.Checked
                    End If
                End If
                ' Only recognised devices are shown. While display runs, werkszustand_laden holds
                ' the value chosen in the dialog, or whatever it held before if no dialog was
                ' shown.
                For Each device In progress.geraeteliste
                    If device.erkannt Then
                        device.display(progress)
                    End If
                Next
                werkszustand_laden = False 'wieder deaktivieren für beim nächsten öffnen eines projektes
            End If
        End If
    End Sub

    ''' <summary>
    ''' Text is appended only while the panel is visible. When called from another thread, the
    ''' method re-invokes itself through Invoke. The caller then blocks until the UI thread has
    ''' appended the text and scrolled the caret to the end, so the newest line stays in view.
    ''' </summary>
    Private Sub INtoMonitor(ByVal protokoll As String)
        If (MonitorPanel.Visible) Then
            If tb_Monitor.InvokeRequired Then
                Dim x As New MonitorTextCallback(AddressOf INtoMonitor)
                Me.Invoke(x, New Object() {protokoll})
            Else
                tb_Monitor.Text &= protokoll
                tb_Monitor.SelectionStart = tb_Monitor.Text.Length
                tb_Monitor.ScrollToCaret()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Must run on the UI thread because it changes keylistbox; calls from other threads go through
    ''' a synchronous Invoke.
    ''' </summary>
    Private Sub ToKeylist(ByVal protokoll As String)
        If (keylistbox.InvokeRequired) Then
            Dim x As New MonitorTextCallback(AddressOf ToKeylist)
            Me.Invoke(x, New Object() {protokoll})
        Else
            ' This takes the four characters at index 1 to 4 of protokoll. The later Substring(6,
            ' 2) needs lastkey to be at least eight characters long, so lastkey must already hold
            ' four characters when the method starts. For example, "AB12" plus " CD34" gives
            ' "AB12CD34".
            lastkey &= protokoll.Substring(1, 4)
            ' The eight characters are read as four pairs in reverse order, so "AB12CD34" becomes
            ' "34CD12AB".
            Dim eingabe = lastkey.Substring(6, 2) & lastkey.Substring(4, 2) & lastkey.Substring(2, 2) & lastkey.Substring(0, 2)
            ' The Collection is keyed by the reordered text, so each key is added to mykeys and
            ' keylistbox only once, however often it is read.
            If Not dialog_read_keym.mykeys.Contains(eingabe) Then
                Dim mykey As New tkey_m(eingabe, "default")
                dialog_read_keym.mykeys.Add(mykey, eingabe)
                keylistbox.Items.Add(mykey)
            End If
            ' lastkey is emptied after every key, and " A1" plus leseras is then sent on the
            ' serial port, whether or not the key was new.
            lastkey = ""
            SerialPort_senden(" A1" & leseras)
        End If
    End Sub

    ''' <summary>
    ''' Entries are skipped while the panel is hidden or while datatransfer is set. This method only
    ''' queues entries with their time and never touches tb_Monitor, so it needs no Invoke. The
    ''' SyncLock allows calls from any thread; code that reads protocolListMonitor must lock the
    ''' same object.
    ''' </summary>
    Public Sub OUTtoMonitor(ByVal protokoll As String)
        If MonitorPanel.Visible And Not datatransfer Then
            Dim prot As New protocolWithDate
            prot.text = protokoll
            prot.time = DateTime.Now
            SyncLock protocolListMonitor
                protocolListMonitor.Add(prot)
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' This clears only the text box; entries waiting in protocolListMonitor stay.
    ''' </summary>
    Private Sub b_loeschen_Click(sender As Object, e As EventArgs) Handles b_MonitorInhaltLoeschen.Click
        tb_Monitor.Clear()
    End Sub

    Private Sub GrundzustandLadenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrundzustandLadenToolStripMenuItem.Click
        ' Cancel is the default button, and any other result goes ahead. DefaultDesktopOnly shows
        ' the box on the default desktop rather than tying it to this form.
        If MessageBox.Show(set_string(1064, "Wollen Sie alle Parameter und Daten zurücksetzen?"), set_string(1065, "Achtung"), MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2, MessageBoxOptions.DefaultDesktopOnly, False) <> DialogResult.Cancel Then
            Dim device As obdavio_device
            Dim progress As obdavio_project = Nothing
            Dim i As Integer
            Try
                ' Only device nodes at level 3 or 4 are accepted. The project is two or three
                ' parents up, the same way the readout handler finds it.
                If TreeView1.SelectedNode.Level = 3 Or TreeView1.SelectedNode.Level = 4 Then
                    device = TreeView1.SelectedNode.Tag
                    If TreeView1.SelectedNode.Level = 3 Then
                        progress = TreeView1.SelectedNode.Parent.Parent.Tag
                    End If
                    If TreeView1.SelectedNode.Level = 4 Then
                        progress = TreeView1.SelectedNode.Parent.Parent.Parent.Tag
                    End If
                    ' When the storage is not selected, the device is only displayed again,
                    ' without any reset.
                    If device.o_stoarage.selected Then
                        ' For "ipakl" devices, the keys come from device.myprojekt. For tLeser_M
                        ' readers, they come from the project found in the tree. Each key removes
                        ' the device's serial number.
                        If device.ToString.Contains("ipakl") Then
                            For Each key As AccessKey In device.myprojekt.AC_Keylist
                                key.deregister(device.serialnumber)
                            Next
                        End If
                        If TypeOf device Is tLeser_M Then
                            For Each key As tkey_m In progress.AC_M_Keylist
                                key.deregister(device.serialnumber)
                            Next
                        End If
                        If Not device.GetType Is GetType(W2StationConfig) Then
                            ' The loop bound is inclusive: with sides = 2, pages 0 to 2 are
                            ' cleared, and at most pages 0 to 8 (nine pages) are cleared.
                            ' W2StationConfig devices keep their pages.
                            For i = 0 To Math.Min(device.o_stoarage.sides, 8)
                                device.o_stoarage.c_eepromvalues(i).Clear()
                            Next
                        End If
                        ' A second storage, when present, is cleared the same way and also marked
                        ' "e".
                        If device.o_stoarage2 IsNot Nothing Then
                            For i = 0 To Math.Min(device.o_stoarage2.sides, 8)
                                device.o_stoarage2.c_eepromvalues(i).Clear()
                            Next
                            device.o_stoarage2.Status = "e"c
                        End If

                        ' standard() runs on the cleared pages. Assigning serialnumber to itself
                        ' does something only if serialnumber is a property whose setter does
                        ' work; for a field it changes nothing.
                        device.standard()
                        If Not device.GetType Is GetType(W2StationConfig) Then
                            device.serialnumber = device.serialnumber
                        End If
                        device.o_stoarage.Status = "e"c
                        ' An open window is closed and displayed again so that it shows the reset
                        ' values.
                        If device.is_visible Then
                            device.myfenster.Close()
                            device.display(progress)
                        End If
                    Else
                        device.display(progress)
                    End If
                Else
                    MessageBox.Show(set_string(468, "Bitte Gerät im Gerätebaum markieren"))
                End If
            Catch ex As Exception
                MessageBox.Show(set_string(1066, "Der Grundzustand kann bei diesem Gerät nicht geladen werden"))
            End Try
            ' The tree is refreshed and the form activated whether the reset succeeded, failed or
            ' was refused by the prompt; only Cancel skips these steps.
            UpdateTree(False)
            Activate()
        End If
    End Sub

    ''' <summary>
    ''' This acts only when the item is not already ticked. It saves languser and restarts the
    ''' application, so form_main_Load runs again with the new captions; My.Settings.lang is left as
    ''' it was.
    ''' </summary>
    Private Sub BenutzerspezifischeSpracheToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BenutzerspezifischeSpracheToolStripMenuItem.Click
        If Not BenutzerspezifischeSpracheToolStripMenuItem.Checked Then
            My.Settings.languser = True
            My.Settings.Save()
            Application.Restart()
        End If
    End Sub

    ''' <summary>
    ''' The SMS dialog opens modally without an owner form.
    ''' </summary>
    Private Sub KurzmitteilungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KurzmitteilungenToolStripMenuItem.Click
        dialog_send_sms.ShowDialog()
    End Sub
    ''' <summary>
    ''' Runs every time the dropdown opens, not on a click, so the list is brought into line with
    ''' the project at each opening. The selected node must be at level 3, because its grandparent's
    ''' Tag is read as the project.
    ''' </summary>
    Private Sub ErweiterungHinzufügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErweiterungHinzufügenToolStripMenuItem.DropDownOpened
        Dim mytkm As obdavio_device
        Dim myProjekt As obdavio_project = TreeView1.SelectedNode.Parent.Parent.Tag
        For Each mytkm In myProjekt.geraeteliste
            ' Only classes derived directly from obdavio_erweiterung match, not deeper
            ' subclasses. s_class is compared as text.
            If mytkm.s_class = "3" And mytkm.GetType.BaseType Is GetType(obdavio_erweiterung) Then
                ' Each entry is named after the extension's serial number. That name is the key
                ' for both the duplicate check and the removal.
                Dim toolstrip As New ToolStripMenuItem
                toolstrip.Text = "PDT, PET/04:" & mytkm.serialnumber
                toolstrip.Name = mytkm.serialnumber
                ' An extension without an owner is added once, and its click goes to
                ' ErweiterungToolStripMenuItem_Click. An entry that is already listed is removed
                ' once its extension has gained an owner. Entries for extensions no longer in the
                ' project are not touched here.
                If Not ErweiterungHinzufügenToolStripMenuItem.DropDownItems.ContainsKey(toolstrip.Name) Then
                    If (DirectCast(mytkm, obdavio_erweiterung).myowner Is Nothing) Then
                        AddHandler toolstrip.Click, AddressOf ErweiterungToolStripMenuItem_Click
                        ErweiterungHinzufügenToolStripMenuItem.DropDownItems.Add(toolstrip)
                    End If
                Else
                    If DirectCast(mytkm, obdavio_erweiterung).myowner IsNot Nothing Then
                        ErweiterungHinzufügenToolStripMenuItem.DropDownItems.RemoveByKey(toolstrip.Name)
                    End If
                End If
            End If
        Next
    End Sub
End Class
