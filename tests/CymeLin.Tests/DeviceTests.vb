Imports System.IO
Imports CymeLin

''' <summary>
''' Each test drives the real main window and its dialogs, or calls the program's classes directly,
''' and checks the outcome in the project's device list and in the tree view.
''' </summary>
Public Class DeviceTests

    ''' <summary>The group node (0 Innenstationen … 4 Zutrittskontrolle) of a project in the tree.</summary>
    Private Shared Function Gruppe(ByVal haupt As form_main, ByVal projekt As String, ByVal nummer As Integer) As TreeNode
        ' Finds the project's node by its text among the children of the tree's first root node;
        ' First throws if no project has that name.
        Dim p = haupt.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = projekt)
        ' The group nodes sit under the project node's first child, so nummer 0 to 4 picks one of
        ' the five groups.
        Return p.Nodes(0).Nodes(nummer)
    End Function

    Private Shared Function Knoten(ByVal haupt As form_main, ByVal projekt As String, ByVal nummer As Integer, ByVal geraet As obdavio_device) As TreeNode
        ' Matches by reference on Tag, so a device whose node text has changed is still found;
        ' gives Nothing when the group holds no node for it.
        Return Gruppe(haupt, projekt, nummer).Nodes.Cast(Of TreeNode).FirstOrDefault(Function(n) n.Tag Is geraet)
    End Function

    Private Shared Function Neues_projekt(ByVal haupt As form_main, ByVal name As String) As obdavio_project
        ' Runs on the UI thread because UpdateTree rebuilds the tree view, and the project must be
        ' registered under its name before that rebuild so it gets a node.
        Return Ui.Run(Function()
                          Dim p As New obdavio_project(name, "default")
                          haupt.o_projektliste.Add(p, name)
                          haupt.UpdateTree()
                          Return p
                      End Function)
    End Function

    ''' <summary>Types a path into the program's open or save file dialog and confirms it.</summary>
    Private Shared Sub Datei_waehlen(ByVal pfad As String)
        Dim dialog As Form = Nothing
        Assert.True(Warten(Function()
                               ' Polls the open forms until a visible one of type name DialogForm
                               ' appears; the assertion fails with "no file dialog" if the wait
                               ' gives up.
                               dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "DialogForm" AndAlso f.Visible)
                               Return dialog IsNot Nothing
                           End Function), "no file dialog")
        Auf(dialog, Sub()
                        ' The text box and the confirm button are private fields of the FileDialog
                        ' object, which is reached through the dialog form's private owner field.
                        Dim feld = GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        Dim knopf = GetType(FileDialog).GetField("openSaveButton", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        Dim besitzer = dialog.GetType.GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        Dim fd = besitzer.GetValue(dialog)
                        CType(feld.GetValue(fd), ComboBox).Text = pfad
                        ' Clicking the button, rather than closing the form, lets the dialog
                        ' accept the typed path as if a user had confirmed it.
                        CType(knopf.GetValue(fd), Button).PerformClick()
                    End Sub)
    End Sub
    ''' <summary>
    ''' Every type that Geräte › hinzufügen offers, in every group, is added through the dialog's
    ''' OK handler and shows in its group with its name; one device of each class then gets a new
    ''' serial number through dialog_sn_neu; the project is saved and opened again through the
    ''' main window's menus and comes back with the same devices.
    ''' </summary>
    <Fact>
    Public Sub Every_type_of_the_add_dialog_is_added_renamed_saved_and_reopened()
        Dim haupt = ProjectTests.Hauptfenster()
        Dim name = "Alle Typen"
        Dim projekt = Neues_projekt(haupt, name)
        ' Serial numbers count up from 200000 across every add and rename, so each device keeps a
        ' unique key: the first type of group 0 gets "200000", the next "200001".
        Dim sn = 200000
        ' Failures are collected instead of asserted at once, so a single run reports every type
        ' that could not be added.
        Dim fehler As New List(Of String)
        For gruppe_nr = 0 To 4
            ' A copy of the loop variable for the lambdas below.
            Dim nummer = gruppe_nr
            Dim typen As New List(Of String)
            Dim i = 0
            Do
                Dim typ As String = Nothing
                Dim neu = CStr(sn)
                Ui.Run(Sub()
                           haupt.TreeView1.SelectedNode = Gruppe(haupt, name, nummer)
                           haupt.HinzufügenToolStripMenuItem.PerformClick()
                           Dim d = CymeLin.My.MyProject.Forms.dialog_add_device
                           ' The type list is read from the add dialog only on the first pass of
                           ' each group, and i then walks through it; Loop While ends after the
                           ' last entry.
                           If typen.Count = 0 Then typen.AddRange(d.ListBox2.Items.Cast(Of String))
                           typ = typen(i)
                           d.ListBox2.SelectedItem = typ
                           d.Seriennummer1.Text = neu
                           Try
                               d.OK_Button.PerformClick()
                           Catch ex As Exception
                               fehler.Add(typ & ": " & ex.GetBaseException.Message)
                               ' The dialog is closed after a failed OK so that the next pass
                               ' opens a fresh one.
                               d.Close()
                           End Try
                       End Sub)
                Dim k = Ui.Run(Function() Gruppe(haupt, name, nummer).Nodes.Cast(Of TreeNode).FirstOrDefault(Function(n) n.Text.EndsWith(":" & neu)))
                ' Node text must be the device name followed by the serial, for example "ISH3030:"
                ' followed by "200000".
                If k Is Nothing OrElse k.Text <> k.Tag.s_name & neu Then fehler.Add(typ & ": not in its group")
                sn += 1
                i += 1
            Loop While i < typen.Count
        Next
        Assert.Empty(fehler)

        ' One device of each class gets a new serial number (Seriennummer ändern).
        Dim je_klasse = projekt.geraeteliste.Cast(Of obdavio_device).GroupBy(Function(g) g.GetType).Select(Function(g) g.First).ToList()
        For Each geraet In je_klasse
            Dim neu = CStr(sn)
            ' i_treenode gives the group index that the device's node is looked up in.
            Dim k = Ui.Run(Function() Knoten(haupt, name, geraet.i_treenode, geraet))
            Assert.True(k IsNot Nothing, geraet.GetName())
            ' Posted, not awaited, because the test must go on to fill in the dialog that the
            ' click opens.
            Ui.Post(Sub()
                        haupt.TreeView1.SelectedNode = k
                        haupt.SeriennummerÄndernToolStripMenuItem.PerformClick()
                    End Sub)
            Dim dialog = Fenster(Of dialog_sn_neu)()
            Auf(dialog, Sub() dialog.Seriennummer1.Text = neu)
            Klick(dialog.OK_Button)
            ' The dialog stops being modal once OK has closed it.
            Assert.True(Warten(Function() Not dialog.Modal))
            ' The device list must now return the same object under the new serial, so renaming
            ' re-keys the entry rather than copying the device.
            Assert.Same(geraet, Ui.Run(Function() projekt.geraeteliste(neu)))
            Assert.Equal(geraet.s_name & neu, Ui.Run(Function() Knoten(haupt, name, geraet.i_treenode, geraet).Text))
            sn += 1
        Next

        ' Saved through the project menu, closed, and opened again through Projekte › öffnen.
        Dim datei = Path.Combine(Path.GetTempPath(), "alle_typen_" & Guid.NewGuid.ToString("N") & ".obdavio")
        Ui.Post(Sub()
                    ' Going up two levels from a group node reaches the project node, which the
                    ' save command works on.
                    haupt.TreeView1.SelectedNode = Gruppe(haupt, name, 0).Parent.Parent
                    haupt.SpeichernToolStripMenuItem.PerformClick()
                End Sub)
        Datei_waehlen(datei)
        ' Waits both for the file to exist and for the project to record that path.
        Assert.True(Warten(Function() File.Exists(datei) AndAlso Ui.Run(Function() projekt.datei = datei)))
        ' A snapshot of type and name of each device, in list order, to compare with the reopened
        ' project.
        Dim vorher = Ui.Run(Function() projekt.geraeteliste.Cast(Of obdavio_device).Select(Function(g) g.GetType.Name & " " & g.GetName()).ToList())
        Ui.Run(Sub()
                   ' Removing the project first means the name can only come back by loading it
                   ' from the file.
                   haupt.o_projektliste.Remove(name)
                   haupt.UpdateTree()
               End Sub)
        Ui.Post(Sub() haupt.MenuProjeteOeffnen.PerformClick())
        Datei_waehlen(datei)
        Assert.True(Warten(Function() Ui.Run(Function() haupt.o_projektliste.Contains(name))))
        Dim geoeffnet As obdavio_project = Ui.Run(Function() haupt.o_projektliste(name))
        ' A new object proves that the project was read from disk.
        Assert.NotSame(projekt, geoeffnet)
        Assert.Equal(vorher, Ui.Run(Function() geoeffnet.geraeteliste.Cast(Of obdavio_device).Select(Function(g) g.GetType.Name & " " & g.GetName()).ToList()))
        ' The node counts across all five groups must add up to the device count, so each loaded
        ' device has exactly one node.
        Assert.Equal(vorher.Count, Ui.Run(Function() Enumerable.Range(0, 5).Sum(Function(n) Gruppe(haupt, name, n).Nodes.Count)))
        File.Delete(datei)
    End Sub

    ''' <summary>An object of another program, which marks that it was made from a file.</summary>
    <Serializable>
    Public Class Fremd
        ''' <summary>
        ''' Shared, so the test can see the flag even though it never gets hold of a deserialized
        ''' instance.
        ''' </summary>
        Public Shared gebaut As Boolean
        <Runtime.Serialization.OnDeserialized>
        Private Sub Gelesen(ByVal kontext As Runtime.Serialization.StreamingContext)
            ' Runs only if BinaryFormatter actually builds an instance while reading.
            gebaut = True
        End Sub
    End Class

    ''' <summary>Projekte › öffnen refuses a file that names a type of another program: none is made.</summary>
    <Fact>
    Public Sub A_file_naming_another_programs_type_is_not_opened()
        Dim haupt = ProjectTests.Hauptfenster()
        Dim datei = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".obdavio")
        Using s = File.Create(datei)
            ' The file holds a serialized Fremd in place of a project.
            Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(s, New Fremd)
        End Using
        Ui.Post(Sub() haupt.MenuProjeteOeffnen.PerformClick())
        Datei_waehlen(datei)
        ' The file dialog is gone once the open attempt has finished.
        Assert.True(Warten(Function() Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType.Name = "DialogForm" AndAlso f.Visible)))
        Ui.Run(Sub() haupt.UpdateTree())
        ' Still False means no Fremd was built while the file was read.
        Assert.False(Fremd.gebaut)
        File.Delete(datei)
    End Sub

    ''' <summary>
    ''' The bus scan's factory turns a plain device of a bus group into the class that its
    ''' identification code names, under the same serial number.
    ''' </summary>
    <Theory>
    <InlineData("0", "000", "Ish3030Device", "ISH3030:")>
    <InlineData("0", "001", "Ish3030Device", "ISH3230:")>
    <InlineData("0", "002", "Ish3030Device", "ISH3022:")>
    <InlineData("0", "003", "Ish3030Device", "ISH3130:")>
    <InlineData("1", "010", "Ish3030Device", "ISW3030:")>
    <InlineData("1", "011", "Ish3030Device", "ISW3230:")>
    <InlineData("1", "013", "Ish3030Device", "ISW3130:")>
    <InlineData("1", "015", "Ish3030Device", "ISW3330:")>
    <InlineData("0", "C01", "vmx", "VMH:")>
    <InlineData("0", "C00", "vmx", "VML:")>
    <InlineData("0", "C02", "vmx", "VMF:")>
    <InlineData("1", "208", "caixxxx", "CAI1000:")>
    <InlineData("1", "280", "tc40", "TC40:")>
    <InlineData("1", "281", "tc40", "VTC40:")>
    <InlineData("1", "810", "sky", "IVW2220 (Sky):")>
    <InlineData("1", "815", "sky", "IVW2221 (Sky):")>
    <InlineData("2", "101", "ami1010x", "AMI50:")>
    <InlineData("2", "102", "ami1010x", "AMI10100:")>
    <InlineData("2", "103", "ami1010x", "AMI10102:")>
    <InlineData("2", "104", "ami1010x", "AMI10105:")>
    <InlineData("2", "600", "PagedDevice", "ADX5:")>
    <InlineData("3", "F00", "Pet04Device", "PDT/04:")>
    <InlineData("5", "102", "DeviceConfig", "FIL1101:")>
    <InlineData("5", "103", "DeviceConfig", "FIL1101:")>
    <InlineData("5", "104", "TKLW", "TKLW:")>
    <InlineData("6", "000", "vsw", "FVU1210:")>
    <InlineData("6", "801", "vsw", "TKVU4REG:")>
    <InlineData("6", "540", "faa1250", "FAA1250:")>
    <InlineData("6", "C00", "fvm1000", "FVM1000:")>
    <InlineData("6", "D08", "ami10410", "AMI10410:")>
    <InlineData("6", "900", "hba30", "HBA30:")>
    <InlineData("6", "901", "hba30", "BLM30:")>
    <InlineData("A", "C00", "tcp3", "ASI11010:")>
    Public Sub The_bus_scan_creates_the_class_of_an_identification_code(ByVal gruppe As String, ByVal kennung As String, ByVal klasse As String, ByVal name As String)
        Dim projekt As New obdavio_project("Suche", "default")
        ' A plain device, as the scan first records it, with serial "12345" and the group that the
        ' case names.
        Dim gefunden As New obdavio_device("12345", "0", gruppe)
        gefunden.fw_version = 772
        projekt.geraeteliste.Add(gefunden, "12345")
        ' The factory is given the identification code, the group, the found device and its
        ' project; for group "1" and code "281" it must yield a tc40 named "VTC40:".
        Modul_OBDAVIO.Geraet_identifizieren(kennung, gruppe, gefunden, projekt, "0300")
        ' Read back by serial, because the factory puts a new object in place of the plain one.
        Dim geraet As obdavio_device = projekt.geraeteliste("12345")
        Assert.Equal(klasse, geraet.GetType.Name)
        Assert.Equal(name, geraet.s_name)
        Assert.Equal(gruppe, geraet.s_class)
        Assert.Equal("12345", geraet.serialnumber)
        Assert.True(geraet.erkannt)
        ' A count of one shows that the device was replaced, not added beside the old entry.
        Assert.Equal(1, projekt.geraeteliste.Count)
    End Sub

End Class
