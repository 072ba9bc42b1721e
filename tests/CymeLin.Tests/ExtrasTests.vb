Imports System.IO
Imports System.Threading
Imports CymeLin

''' <summary>
''' The main window's remaining jobs: registration mail, links, update check, printing, expert
''' views, FBI61xx windows, copying a device between projects, closing, renaming and saving
''' projects. Jobs of the start window and jobs that end the program run the whole program from its
''' start in a test run of their own (Eigener_Lauf).
''' </summary>
Public Class ExtrasTests

    ''' <summary>The setup file that the download-page stand-in offers, newer than the program.</summary>
    Private Const Setup_datei As String = "configo_setup1_13_0_0.exe"

    ''' <summary>The start window once it offers the demo (no key here).</summary>
    Private Shared Function Startfenster() As StartInfo
        Dim start = Fenster(Of StartInfo)(30)
        Assert.True(Warten(Function() start.b_demo.Visible))
        Return start
    End Function

    ''' <summary>
    ''' Waits until a modal window has closed and its ShowDialog has returned: Mono's modal loop
    ''' notices the close only at its next window message, such as a timer's tick.
    ''' </summary>
    Private Shared Sub Zu(ByVal dialog As Form)
        Assert.True(Warten(Function()
                               If Not dialog.Visible And Not dialog.Modal Then Return True
                               Dim offen = Application.OpenForms.Cast(Of Form).First(Function(f) f.Visible And f IsNot dialog)
                               offen.Invoke(New Action(Sub()
                                                           Dim tick As New System.Windows.Forms.Timer With {.Interval = 10, .Enabled = True}
                                                           AddHandler tick.Tick, Sub() tick.Dispose()
                                                       End Sub))
                               Return False
                           End Function), dialog.GetType.Name & " did not close")
    End Sub

    Private Shared Sub Abbrechen(ByVal start As StartInfo, ByVal programm As Thread)
        Klick(start.b_abbrechen)
        Assert.True(programm.Join(15000), "the program did not end")
    End Sub

    ''' <summary>
    ''' Demo › "Freischaltcode per E-Mail anfordern": an empty field shows its message; with all
    ''' fields filled the mail goes to the system's mail handler, here the recording xdg-open of
    ''' stubs/, and the form closes.
    ''' </summary>
    <Fact>
    Public Sub Registration_request_checks_the_fields_and_hands_the_mail_to_the_mail_handler()
        If Not Eigener_Lauf(GetType(ExtrasTests)) Then Return
        Dim mail = Geoeffnet(AddressOf Registrierung)
        Assert.StartsWith("mailto:activation@vendor.example?subject=Freischaltkey%20configo&body=Firma%3A%20Elektro%20Muster", mail)
        Assert.Contains("PSI%3A%204711", mail)
    End Sub

    Private Shared Sub Registrierung()
        Dim programm = Programmstart()
        Dim start = Startfenster()
        Klick(start.b_demo)
        Dim info = Fenster(Of dialog_register_info)()
        Klick(info.b_register)
        Dim reg = Fenster(Of register)()
        Klick(reg.OK_Button)
        Assert.Contains("Bitte geben Sie ihre Firma ein", Antworten("OK"))
        Auf(reg, Sub()
                     reg.tb_firma.Text = "Elektro Muster"
                     reg.tb_vorname.Text = "Erika"
                     reg.tb_nachname.Text = "Muster"
                     reg.tb_strasse.Text = "Hauptstraße 1"
                     reg.PostalCodeTextBox.Text = "12345"
                     reg.CityTextBox.Text = "Musterstadt"
                     reg.PhoneTextBox.Text = "0301234"
                     reg.SerialTextBox.Text = "4711"
                 End Sub)
        Klick(reg.OK_Button)
        Zu(reg)
        Klick(info.b_abbrechen)
        Zu(info)
        Abbrechen(start, programm)
    End Sub

    ''' <summary>
    ''' "Registrieren und Seriennummer auslesen" without an interface asks whether to go on without
    ''' a serial number; OK hands the request page to the system's opener (here the recording
    ''' xdg-open of stubs/) and keeps the start window. Hilfe › Hilfe hands over the help page.
    ''' </summary>
    <Fact>
    Public Sub Registrieren_asks_without_an_interface_and_Hilfe_hands_its_address_to_the_system()
        If Not Eigener_Lauf(GetType(ExtrasTests)) Then Return
        Assert.Equal("https://www.hersteller.example/service/freischaltcode-fuer-software-configo-fbi1210/?no_cache=1" & vbLf &
                     "http://support-forum.example/download/online-help/" & vbLf, Geoeffnet(AddressOf Links, 2))
    End Sub

    Private Shared Sub Links()
        Dim programm = Programmstart()
        Dim start = Startfenster()
        Klick(start.b_reg)
        Assert.Contains("Kein Interface gefunden", Antworten("OK"))
        Assert.True(start.Visible)

        Klick(start.b_demo)
        Klick(Fenster(Of dialog_register_info)().b_demo)
        Dim haupt = Fenster(Of form_main)()
        Auf(haupt, Sub() haupt.HilfelinkToolStripMenuItem.PerformClick())
        haupt.BeginInvoke(New Action(AddressOf haupt.BeendenToolStripMenuItem.PerformClick))
        Assert.True(programm.Join(15000), "the program did not end")
    End Sub

    ''' <summary>
    ''' The update check at start reads the download page (the stand-in of stubs/UpdateServer,
    ''' reached through http_proxy), finds a newer setup file and shows dialog_updateinfo; "später"
    ''' goes on to the start window.
    ''' </summary>
    <Fact>
    Public Sub Update_check_offers_the_newer_setup_file_and_spaeter_goes_on()
        If Not Eigener_Lauf(GetType(ExtrasTests)) Then Return
        Mit_Downloadseite(Sub(ordner) File.WriteAllText(Path.Combine(ordner, Setup_datei), "setup"), AddressOf Aktualisierung)
    End Sub

    ''' <summary>
    ''' "aktualisieren" downloads the setup file into the temp folder, runs it and ends the
    ''' program. The setup file here is a small program that leaves a mark when it runs.
    ''' </summary>
    <Fact>
    Public Sub Update_aktualisieren_downloads_the_setup_file_and_runs_it()
        If Not Eigener_Lauf(GetType(ExtrasTests)) Then Return
        Dim marke = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N"))
        Dim geladen = Path.Combine(Path.GetTempPath, Setup_datei)
        File.Delete(geladen)
        Dim angeboten As Byte() = Nothing
        Try
            Mit_Downloadseite(Sub(ordner)
                                  Setup_schreiben(ordner, marke)
                                  angeboten = File.ReadAllBytes(Path.Combine(ordner, Setup_datei))
                              End Sub,
                              Sub()
                                  Dim programm = Programmstart()
                                  Klick(Fenster(Of dialog_updateinfo)(30).b_update)
                                  Assert.True(Warten(Function() File.Exists(marke), 60), "the setup file did not run")
                                  Assert.True(programm.Join(15000), "the program did not end")
                              End Sub)
            Assert.Equal(angeboten, File.ReadAllBytes(geladen))
        Finally
            File.Delete(geladen)
            File.Delete(marke)
        End Try
    End Sub

    ''' <summary>A setup program that writes the word "setup" to marke when it runs.</summary>
    Private Shared Sub Setup_schreiben(ByVal ordner As String, ByVal marke As String)
        Dim bau = AppDomain.CurrentDomain.DefineDynamicAssembly(New Reflection.AssemblyName("setup"), Reflection.Emit.AssemblyBuilderAccess.Save, ordner)
        Dim typ = bau.DefineDynamicModule("setup", Setup_datei).DefineType("Setup")
        Dim main = typ.DefineMethod("Main", Reflection.MethodAttributes.Public Or Reflection.MethodAttributes.Static)
        Dim il = main.GetILGenerator()
        il.Emit(Reflection.Emit.OpCodes.Ldstr, marke)
        il.Emit(Reflection.Emit.OpCodes.Ldstr, "setup")
        il.Emit(Reflection.Emit.OpCodes.Call, GetType(File).GetMethod("WriteAllText", {GetType(String), GetType(String)}))
        il.Emit(Reflection.Emit.OpCodes.Ret)
        typ.CreateType()
        bau.SetEntryPoint(main)
        bau.Save(Setup_datei)
    End Sub

    ''' <summary>
    ''' Runs an action against the download page of stubs/UpdateServer (reached through
    ''' http_proxy, with a certificate of its own that this run trusts for it), serving a folder
    ''' that fuellen fills.
    ''' </summary>
    Private Shared Sub Mit_Downloadseite(ByVal fuellen As Action(Of String), ByVal aktion As Action)
        Dim ordner = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(ordner)
        fuellen(ordner)
        Dim zertifikat = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N"))
        Ausfuehren("openssl", "req -x509 -newkey rsa:2048 -nodes -subj /CN=forum.hersteller.example -days 1 -keyout " & zertifikat & ".key -out " & zertifikat & ".pem")
        Ausfuehren("openssl", "pkcs12 -export -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1 -passout pass: -inkey " & zertifikat & ".key -in " & zertifikat & ".pem -out " & zertifikat & ".pfx")
        Dim fingerabdruck = New Security.Cryptography.X509Certificates.X509Certificate2(zertifikat & ".pem").GetCertHashString
        Ausfuehren("dotnet", "build -nologo -v q """ & Path.Combine(Wurzel, "stubs", "UpdateServer", "UpdateServer.vbproj") & """")
        Dim frei As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        frei.Start()
        Dim port = CType(frei.LocalEndpoint, Net.IPEndPoint).Port
        frei.Stop()
        Dim server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Wurzel, "stubs", "UpdateServer", "bin", "Debug", "net48", "UpdateServer.exe") & """ " & port & " """ & ordner & """ " & zertifikat & ".pfx") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            Assert.StartsWith("Download-Seite", server.StandardOutput.ReadLine())
            Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port & "/")
            Net.ServicePointManager.ServerCertificateValidationCallback = Function(s, c, k, fehler) fehler = Net.Security.SslPolicyErrors.None OrElse c.GetCertHashString = fingerabdruck
            aktion()
        Finally
            Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
            Environment.SetEnvironmentVariable("http_proxy", Nothing)
            server.Kill()
            Directory.Delete(ordner, True)
            For Each endung In {".key", ".pem", ".pfx"}
                File.Delete(zertifikat & endung)
            Next
        End Try
    End Sub

    Private Shared Sub Aktualisierung()

        Dim programm = Programmstart()
        Dim info = Fenster(Of dialog_updateinfo)(30)
        Assert.Equal("1.13.0.0", info.l_aktVersion.Text)
        Assert.Equal("1.12.0.0", info.l_instVersion.Text)
        Klick(info.b_spaeter)
        Abbrechen(Startfenster(), programm)
    End Sub

    ''' <summary>Adds a device through the main window's "hinzufügen", as a user does.</summary>
    Friend Shared Function Hinzufuegen(ByVal haupt As form_main, ByVal projekt As String, ByVal typ As String, ByVal sn As String) As obdavio_device
        haupt.BeginInvoke(New Action(AddressOf haupt.HinzufügenToolStripMenuItem.PerformClick))
        Dim dialog = Fenster(Of dialog_add_device)()
        Dim geraet As obdavio_device = Nothing
        Auf(dialog, Sub()
                        For Each kategorie In {dialog.rb_Innenstation, dialog.rb_aussenstation, dialog.rb_senakt, dialog.rb_bus, dialog.rb_zutritt}
                            kategorie.Checked = True
                            If dialog.ListBox2.Items.Contains(typ) Then Exit For
                        Next
                        dialog.lb_projekt.SelectedItem = projekt
                        dialog.ListBox2.SelectedItem = typ
                        dialog.Seriennummer1.Text = sn
                        dialog.OK_Button.PerformClick()
                        geraet = DirectCast(haupt.o_projektliste(projekt), obdavio_project).geraeteliste(sn)
                    End Sub)
        Return geraet
    End Function

    Private Shared Function Knoten(ByVal haupt As form_main, ByVal text As String) As TreeNode
        Dim alle As Func(Of TreeNodeCollection, IEnumerable(Of TreeNode)) = Function(n) n.Cast(Of TreeNode).SelectMany(Function(k) {k}.Concat(alle(k.Nodes)))
        Return alle(haupt.TreeView1.Nodes).First(Function(k) k.Text = text)
    End Function

    ''' <summary>
    ''' Runs a print entry: OK in the print dialog, then waits until the preview has printed every
    ''' page, and closes it. Returns the devices whose windows printMe opened, in order, and adds
    ''' the printed text of each to texte.
    ''' </summary>
    Private Shared Function Vorschau(ByVal haupt As form_main, ByVal eintrag As ToolStripMenuItem, Optional ByVal texte As List(Of String) = Nothing) As List(Of obdavio_device)
        Dim gedruckt As New List(Of obdavio_device)
        Dim fertig As New ManualResetEvent(False)
        Dim zeilen = GetType(form_main).GetField("printArray", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim seite As Drawing.Printing.PrintPageEventHandler = Sub(s, e)
                                                                  If gedruckt.Contains(haupt.activeDialogDevice) Then Return
                                                                  gedruckt.Add(haupt.activeDialogDevice)
                                                                  If texte IsNot Nothing Then texte.Add(String.Join(vbLf, CType(zeilen.GetValue(haupt), String())))
                                                              End Sub
        Dim ende As Drawing.Printing.PrintEventHandler = Sub(s, e) fertig.Set()
        AddHandler haupt.PrintDocument1.PrintPage, seite
        AddHandler haupt.PrintDocument1.EndPrint, ende
        Try
            haupt.BeginInvoke(New Action(AddressOf eintrag.PerformClick))
            Dim druckdialog As Form = Nothing
            Assert.True(Warten(Function()
                                   druckdialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible And f.Text = "Print")
                                   Return druckdialog IsNot Nothing
                               End Function), "no print dialog")
            Klick(druckdialog.Controls.OfType(Of Button).First(Function(b) b.Text = "OK"))
            Assert.True(fertig.WaitOne(30000), "no preview: Mono's print preview needs a printer, a CUPS queue")
            Dim vorschaufenster = Fenster(Of PrintPreviewDialog)()
            Auf(vorschaufenster, AddressOf vorschaufenster.Close)
            Zu(vorschaufenster)
        Finally
            RemoveHandler haupt.PrintDocument1.PrintPage, seite
            RemoveHandler haupt.PrintDocument1.EndPrint, ende
        End Try
        ' printMe closes the windows it opened.
        Assert.False(gedruckt.Any(Function(d) d.is_visible))
        Return gedruckt
    End Function

    ''' <summary>
    ''' "Projekt drucken" previews every device of the project, each read off its window by
    ''' printMe; "drucken" on a device previews that device alone, with its settings.
    ''' </summary>
    <Fact>
    Public Sub Printing_a_project_previews_every_device_and_printing_a_device_that_one()
        Dim haupt = ProjectTests.Hauptfenster()
        Dim name = "Druck" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Auf(haupt, Sub()
                       haupt.o_projektliste.Add(New obdavio_project(name, "default"), name)
                       haupt.UpdateTree()
                   End Sub)
        Dim geraete = {"VME", "BRE2-SG", "FBC2000", "TC20L"}.Select(Function(typ, i) Hinzufuegen(haupt, name, typ, CStr(201 + i))).ToList()

        Auf(haupt, Sub() haupt.TreeView1.SelectedNode = Knoten(haupt, name))
        Assert.Equal(geraete, Vorschau(haupt, haupt.ProjektDruckenToolStripMenuItem))

        Auf(haupt, Sub() haupt.TreeView1.SelectedNode = Knoten(haupt, "BRE2-SG:202"))
        ' The remark keeps its lines; a line whose first blank comes after 50 characters, such as
        ' a long link, is broken at that blank.
        Dim link = "http://example.org/" & New String("x"c, 50)
        Ui.Run(Sub() geraete(1).bemerkung = "Keller" & vbNewLine & link & " Tür")
        Dim texte As New List(Of String)
        Assert.Equal({geraete(1)}, Vorschau(haupt, haupt.DruckenToolStripMenuItem, texte))
        Assert.Contains("Programmiersperre: nicht aktiviert", texte(0))
        Assert.Contains("Ein-/ Ausschalter: aktiviert", texte(0))
        Assert.Contains("Anzugsverzögerung: deaktiviert", texte(0))
        Assert.Contains(vbCrLf & "Version" & vbCrLf & "nicht ausgelesen" & vbCrLf, texte(0))
        Assert.Contains("Keller" & vbNewLine & link & vbNewLine & "Tür" & vbNewLine, texte(0))
    End Sub

    ''' <summary>
    ''' "Projekt drucken" on a project whose devices are not read yet has nothing to print: no print
    ''' dialog opens, whose print would fail on the first page.
    ''' </summary>
    <Fact>
    Public Sub Printing_a_project_without_a_read_device_opens_no_print_dialog()
        Dim haupt = ProjectTests.Hauptfenster()
        Dim name = Projekt(haupt, "Ungelesen")
        Auf(haupt, Sub()
                       CType(haupt.o_projektliste(name), obdavio_project).geraeteliste.Add(New obdavio_device("4712", "0", "6"), "4712")
                       haupt.UpdateTree()
                       haupt.TreeView1.SelectedNode = Knoten(haupt, name)
                   End Sub)
        haupt.BeginInvoke(New Action(AddressOf haupt.ProjektDruckenToolStripMenuItem.PerformClick))
        Dim druckdialog As Form = Nothing
        Dim offen = Warten(Function()
                               druckdialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible And f.Text = "Print")
                               Return druckdialog IsNot Nothing
                           End Function, 3)
        If offen Then Klick(druckdialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Cancel"))
        Assert.False(offen, "a print dialog with nothing to print")
    End Sub

    Friend Shared Function Projekt(ByVal haupt As form_main, ByVal anfang As String) As String
        Dim name = anfang & Guid.NewGuid.ToString("N").Substring(0, 6)
        Auf(haupt, Sub()
                       haupt.o_projektliste.Add(New obdavio_project(name, "default"), name)
                       haupt.UpdateTree()
                   End Sub)
        Return name
    End Function

    ''' <summary>Types the old and twice the new password into dialog_change_pw and presses OK.</summary>
    Private Shared Sub Passwort(ByVal dialog As dialog_change_pw, ByVal alt As String, ByVal neu As String)
        Auf(dialog, Sub()
                        dialog.tb_PasswortOld.Text = alt
                        dialog.tb_PasswortNew1.Text = neu
                        dialog.tb_PasswortNew2.Text = neu
                    End Sub)
        Klick(dialog.OK_Button)
    End Sub

    ''' <summary>
    ''' FBI6119 window: 'Passwort "User"' checks the old password (empty in the default image) and
    ''' writes the new one, zero-terminated, from byte 216 of page 0; FBI6131 keeps its password on
    ''' page 15. "Webinterface" hands http://(IP) to the system's opener.
    ''' </summary>
    <Fact>
    Public Sub FBI61xx_windows_change_the_password_and_open_the_web_interface()
        Dim haupt = ProjectTests.Hauptfenster()
        Dim name = Projekt(haupt, "FBI")
        Dim fbi6119 = Hinzufuegen(haupt, name, "FBI6119", "301")
        Dim fbi6131 = Hinzufuegen(haupt, name, "FBI6131", "302")
        Auf(haupt, Sub() fbi6119.display(haupt.o_projektliste(name)))
        Dim w = DirectCast(fbi6119.myfenster, dialog_fbi6119)

        Klick(w.b_PasswordUser)
        Dim dialog = Fenster(Of dialog_change_pw)()
        Passwort(dialog, "falsch", "geheim")
        Assert.Contains("Das alte Password ist falsch", Antworten("OK"))
        Passwort(dialog, "", "geheim")
        Zu(dialog)
        Assert.Equal("geheim" & Chr(0), String.Concat(Enumerable.Range(216, 7).Select(Function(i) Chr(fbi6119.o_stoarage.get_byte(0, CStr(i))))))

        Auf(w, Sub() w.Ipfeld1.Text = "192.168.0.10")
        Assert.Equal("http://192.168.0.10" & vbLf, Geoeffnet(Sub() Auf(w, Sub() w.b_webinterface.PerformClick())))
        Auf(w, AddressOf w.Close)

        Auf(haupt, Sub() fbi6131.display(haupt.o_projektliste(name)))
        Dim w2 = DirectCast(fbi6131.myfenster, dialog_fbi6131)
        Klick(w2.b_Password)
        dialog = Fenster(Of dialog_change_pw)()
        Passwort(dialog, "", "admin")
        Zu(dialog)
        Assert.Equal("admin" & Chr(0), String.Concat(Enumerable.Range(216, 6).Select(Function(i) Chr(fbi6131.o_stoarage.get_byte(15, CStr(i))))))
        Auf(w2, AddressOf w2.Close)
    End Sub

    ''' <summary>
    ''' NBV2600 "Protokoll eingeben": the light function for address 5 goes into the telegram box
    ''' (1285) and into the image, value in bytes 3-4 and mask in bytes 7-8.
    ''' </summary>
    <Fact>
    Public Sub NBV2600_protocol_dialog_stores_the_telegram()
        Dim haupt = ProjectTests.Hauptfenster()
        Dim name = Projekt(haupt, "NBV")
        Dim nbv = Hinzufuegen(haupt, name, "NBV2600", "303")
        Auf(haupt, Sub() nbv.display(haupt.o_projektliste(name)))
        Dim w = DirectCast(nbv.myfenster, dialog_nbv2600)
        Auf(w, Sub() w.cb_LightRelais.Checked = True)
        Klick(w.b_protokoll)
        Dim dialog = Fenster(Of dialog_light_protocol)()
        Auf(dialog, Sub()
                        dialog.r_licht.Checked = True
                        dialog.AddressSelector.SelectedIndex = 5
                    End Sub)
        Klick(dialog.OK_Button)
        Zu(dialog)
        Assert.Equal({"1285", "12 85 00 00 FF FF 00 00"}, Ui.Run(Function() {w.tb_lichtschaltprotokoll.Text, String.Join(" ", Enumerable.Range(3, 8).Select(Function(i) CInt(nbv.o_stoarage.get_byte(0, CStr(i))).ToString("X2")))}))
        Auf(w, AddressOf w.Close)
    End Sub

    ''' <summary>Drags a tree node onto another through the tree's own drag handlers.</summary>
    Private Shared Sub Ziehen(ByVal haupt As form_main, ByVal knoten As TreeNode, ByVal ziel As TreeNode)
        Dim baum = haupt.TreeView1
        ziel.EnsureVisible()
        Dim punkt = baum.PointToScreen(New Drawing.Point(ziel.Bounds.X + 2, ziel.Bounds.Y + 2))
        Dim daten As New DataObject(knoten)
        For Each ereignis In {"OnDragEnter", "OnDragOver", "OnDragDrop"}
            Dim args As New DragEventArgs(daten, 0, punkt.X, punkt.Y, DragDropEffects.Move, DragDropEffects.None)
            GetType(Control).GetMethod(ereignis, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(baum, New Object() {args})
            If ereignis = "OnDragOver" Then Assert.Equal(DragDropEffects.Move, args.Effect)
        Next
    End Sub

    ''' <summary>
    ''' Dragging a device onto another project copies it there; when that project already holds
    ''' its serial number, dialog_sn_neu asks for a new one and the copy gets it.
    ''' </summary>
    <Fact>
    Public Sub Dragging_a_device_onto_another_project_copies_it_and_a_serial_clash_asks_for_a_new_serial()
        Dim haupt = ProjectTests.Hauptfenster()
        Dim quelle = Projekt(haupt, "Quelle")
        Dim ziel = Projekt(haupt, "Ziel")
        Dim bre = Hinzufuegen(haupt, quelle, "BRE2-SG", "401")
        Dim zielliste = Ui.Run(Function() DirectCast(haupt.o_projektliste(ziel), obdavio_project).geraeteliste)

        Auf(haupt, Sub() Ziehen(haupt, Knoten(haupt, "BRE2-SG:401"), Knoten(haupt, ziel)))
        Dim kopie As BreDevice = zielliste("401")
        Assert.NotSame(bre, kopie)

        haupt.BeginInvoke(New Action(Sub() Ziehen(haupt, Knoten(haupt, "BRE2-SG:401"), Knoten(haupt, ziel))))
        Dim neu = Fenster(Of dialog_sn_neu)()
        Auf(neu, Sub() neu.Seriennummer1.Text = "411")
        Klick(neu.OK_Button)
        Zu(neu)
        Assert.True(Warten(Function() Ui.Run(Function() zielliste.Contains("411"))))
        Assert.IsType(Of BreDevice)(zielliste("411"))
        Assert.Equal(2, zielliste.Count)
        Assert.Same(bre, Ui.Run(Function() DirectCast(haupt.o_projektliste(quelle), obdavio_project).geraeteliste("401")))
    End Sub

    ''' <summary>Answers the project name box that the given menu entry opens.</summary>
    Private Shared Sub Eingabe(ByVal haupt As form_main, ByVal eintrag As ToolStripMenuItem, ByVal text As String)
        haupt.BeginInvoke(New Action(AddressOf eintrag.PerformClick))
        Dim box = Fenster(Of OBDAVIOInputBox)()
        Auf(box, Sub() box.TextBox1.Text = text)
        Klick(box.OK_Button)
        Zu(box)
    End Sub

    ''' <summary>Types a path into Mono's file dialog of the given title and presses its button.</summary>
    Private Shared Sub Dateidialog(ByVal titel As String, ByVal datei As String, ByVal knopf As String)
        Dim dialog As Form = Nothing
        Assert.True(Warten(Function()
                               dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible And f.Text = titel)
                               Return dialog IsNot Nothing
                           End Function), "no dialog " & titel)
        Auf(dialog, Sub() dialog.Controls.OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) And c.DropDownStyle = ComboBoxStyle.DropDown).Text = datei)
        Klick(dialog.Controls.OfType(Of Button).First(Function(b) b.Text = knopf))
    End Sub

    Private Shared Function Projektnamen(ByVal haupt As form_main) As String()
        Dim namen As String() = Nothing
        Auf(haupt, Sub() namen = haupt.o_projektliste.Cast(Of obdavio_project).Select(Function(p) p.s_name).ToArray())
        Return namen
    End Function

    ''' <summary>
    ''' A new project is renamed, saved under a file name, closed without saving and opened again;
    ''' a device added then is written to the same file when Beenden's save prompt is answered Yes.
    ''' </summary>
    <Fact>
    Public Sub A_project_is_renamed_saved_as_closed_reopened_and_saved_on_quit()
        If Not Eigener_Lauf(GetType(ExtrasTests)) Then Return
        Projektdateien()
    End Sub

    Private Shared Sub Projektdateien()
        Dim datei = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N") & ".obdavio")
        Try
            Dim programm = Programmstart()
            Klick(Startfenster().b_demo)
            Klick(Fenster(Of dialog_register_info)().b_demo)
            Dim haupt = Fenster(Of form_main)()
            Eingabe(haupt, haupt.MenuProjekteNeu, "Altbau")
            Eingabe(haupt, haupt.UmbenennenToolStripMenuItem, "Neubau")
            Assert.Equal({"Neubau"}, Projektnamen(haupt))

            haupt.BeginInvoke(New Action(AddressOf haupt.SpeichernUnterToolStripMenuItem.PerformClick))
            Dateidialog("Save As", datei, "Save")
            Assert.True(Warten(Function() File.Exists(datei)))
            haupt.BeginInvoke(New Action(AddressOf haupt.EntfernenToolStripMenuItem.PerformClick))
            Assert.Contains("Sollen die Veränderungen gespeichert werden?", Antworten("No"))
            Assert.True(Warten(Function() Projektnamen(haupt).Length = 0))

            haupt.BeginInvoke(New Action(AddressOf haupt.ProjektÖffnenToolStripMenuItem.PerformClick))
            Dateidialog("Open", datei, "Open")
            Assert.True(Warten(Function() Projektnamen(haupt).Contains("Neubau")))
            Hinzufuegen(haupt, "Neubau", "VME", "501")

            haupt.BeginInvoke(New Action(AddressOf haupt.BeendenToolStripMenuItem.PerformClick))
            Assert.Contains("Sollen die Veränderungen gespeichert werden?", Antworten("Yes"))
            Assert.True(programm.Join(15000), "the program did not end")
            Using strom = File.OpenRead(datei)
                Dim gespeichert = DirectCast(New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(strom), obdavio_project)
                Assert.Equal("Neubau", gespeichert.s_name)
                Assert.True(gespeichert.geraeteliste.Contains("501"))
            End Using
        Finally
            File.Delete(datei)
        End Try
    End Sub

    ''' <summary>
    ''' Started with "iamanexpert", the device menu EEPROM offers "Show EEPROM", which lists the
    ''' image 8 bytes a line (dialob_toEepFile), and the bus monitor shows each frame raw beside its
    ''' text. The program reads the argument from the process's command line, so this test runs
    ''' itself again in a test runner whose command line holds it.
    ''' </summary>
    <Fact>
    Public Sub Started_as_expert_it_shows_the_EEPROM_and_raw_frames_in_the_monitor()
        If Not Eigener_Lauf(GetType(ExtrasTests), "-method iamanexpert") Then Return
        Experte()
    End Sub

    Private Shared Sub Experte()
        Dim programm = Programmstart()
        Klick(Startfenster().b_demo)
        Klick(Fenster(Of dialog_register_info)().b_demo)
        Dim haupt = Fenster(Of form_main)()
        Eingabe(haupt, haupt.MenuProjekteNeu, "Experte")
        Dim bre = Hinzufuegen(haupt, "Experte", "BRE2-SG", "601")

        Dim anzeigen As ToolStripItem = Nothing
        Auf(haupt, Sub()
                       haupt.TreeView1.SelectedNode = Knoten(haupt, "BRE2-SG:601")
                       haupt.ContextMenuStrip1.Show(haupt.TreeView1, haupt.TreeView1.SelectedNode.Bounds.Location)
                       haupt.EEPROMSpeichernToolStripMenuItem1.ShowDropDown()
                       anzeigen = haupt.EEPROMSpeichernToolStripMenuItem1.DropDownItems("showEeprom")
                   End Sub)
        haupt.BeginInvoke(New Action(AddressOf anzeigen.PerformClick))
        Dim eep = Fenster(Of dialob_toEepFile)()
        Dim zeile = "0000" & String.Concat(Enumerable.Range(0, 8).Select(Function(i) " " & bre.o_stoarage.get_byte_hex(0, CStr(i))))
        Assert.Equal(zeile, eep.TextBox1.Lines(0))
        Assert.Equal(bre.o_stoarage.c_eepromvalues(0).Count \ 8, eep.TextBox1.Lines.Length)
        Klick(eep.Cancel_Button)
        Zu(eep)

        ' Frames reach the monitor as SerialPort_senden hands them over with the port open.
        Auf(haupt, Sub()
                       haupt.MonitorToolStripMenuItem.Checked = True
                       haupt.OUTtoMonitor(" 61E271DA")
                   End Sub)
        Assert.True(Warten(Function() haupt.tb_Monitor.Text.Contains(": 61E271DA ")), haupt.tb_Monitor.Text)
        Auf(haupt, Sub() haupt.MonitorToolStripMenuItem.Checked = False)

        haupt.BeginInvoke(New Action(AddressOf haupt.BeendenToolStripMenuItem.PerformClick))
        Antworten("No")
        Assert.True(programm.Join(15000), "the program did not end")
    End Sub

End Class
