' Manages the project tree on the main form: the user copies devices between projects by drag and
' drop, deletes devices, modules and extensions, renames, removes and saves projects, and picks a
' context menu by node depth. Each tree node's Tag holds the project, device, module or extension
' object that the handlers cast and act on. Projects live in o_projektliste keyed by name, and
' each project's geraeteliste is keyed by serial number, so every add, remove or rename must keep
' those keys in step. Handlers change the collections first and then call UpdateTree(False) to
' redraw the tree. geraetkennung_ermitteln polls unrecognised devices over the bus and waits on
' the shared WaitForKennung flag.
Option Compare Text
Imports System.IO
Imports System.Threading
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.InteropServices
Imports System.Management

Partial Public Class form_main
    Inherits System.Windows.Forms.Form

    Dim s_protokoll As String = ""
    Dim i_letzte_sn As Long = 0

    Public s_TraceBuf As String = "   "

    ''' <summary>
    ''' Set to True before each identification request in geraetkennung_ermitteln, whose wait loop
    ''' ends early once this turns False.
    ''' </summary>
    Public WaitForKennung As Boolean = False


    ''' <summary>
    ''' Keyed by each project's s_name. VB Collection keys match case-insensitively, so two projects
    ''' cannot differ only in letter case.
    ''' </summary>
    Public o_projektliste As Collection = New Collection 'Global Projektliste
    Public tastendialog As Boolean = False
    Public s_psisn As Integer = 0
    Public s_psiname As String = "offline"
    Public demo As Boolean = False
    Public SearchOut As Boolean = False
    Public lastdevicetime As Date = Now
    Public tuerruf As String = ""

    Public fixcomport As String = ""

    Dim monitor As Boolean = False

    ''' <summary>
    ''' True only while geraetkennung_ermitteln runs its identification pass.
    ''' </summary>
    Public kennungsabfrage As Boolean = False
    Dim iAmAnExpert As Boolean = False
    Public receivekey As Boolean = False
    Dim lastkey As String = ""
    Dim leseras As String = "00"

    Public werkszustand_laden As Boolean = False


    Public Ami_Database As Collection = New Collection

    Dim sprechenAnfang As Boolean = False
    Dim sprechenendeProtokoll As String = " 3000"
    Public mysmsstat As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Tree"

    ''' <summary>
    ''' Drops a dragged device onto a project. DragOver has already made the node under the pointer
    ''' the selected node, so SelectedNode is the drop target here. A drop on a deeper node is moved
    ''' up to its level-1 ancestor.
    ''' </summary>
    Private Sub TreeView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView1.DragDrop
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        If TreeView1.SelectedNode.Level = 2 Then
            TreeView1.SelectedNode = TreeView1.SelectedNode.Parent
        End If
        If TreeView1.SelectedNode.Level = 3 Then
            TreeView1.SelectedNode = TreeView1.SelectedNode.Parent.Parent
        End If
        If TreeView1.SelectedNode.Level = 1 Then
            If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
                Dim destinationTree As TreeView = CType(sender, TreeView)
                Dim myNode As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
                Dim destinationNode As TreeNode = destinationTree.SelectedNode
                ' The dragged node's Tag must hold a device. ItemDrag only starts drags from
                ' level-4 nodes.
                Dim aktDevice As obdavio_device = CType(myNode.Tag, obdavio_device)
                If aktDevice.GetType Is GetType(W2StationConfig) Then
                    MessageBox.Show(set_string(1632, "Nicht möglich"))
                    Exit Sub
                End If
                Dim neudevice As New obdavio_device
                ' The copy, not the dragged device, goes into the target project. The source
                ' project keeps its device, so despite the Move effect this acts as a copy.
                neudevice = aktDevice.Clone
                neudevice.myprojekt = TreeView1.SelectedNode.Tag
                neudevice.is_visible = False
                Dim zielProject As obdavio_project = TreeView1.SelectedNode.Tag
                ' Collection keys must be unique. The dialog is expected to give neudevice a
                ' serial number that is free in the target list. Cancelling it drops nothing.
                If zielProject.geraeteliste.Contains(neudevice.serialnumber) Then
                    dialog_sn_neu.whithproject = False
                    dialog_sn_neu.adevice = neudevice
                    dialog_sn_neu.Text = set_string(282, "Seriennummer bereits vorhanden")
                    If dialog_sn_neu.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
                End If

                zielProject.geraeteliste.Add(neudevice, neudevice.serialnumber)
                ' Option Compare Text makes this type-name comparison case-insensitive.
                If aktDevice.GetType.ToString = "CymeLin.ipakl" Then
                    Dim akey As AccessKey
                    ' Access keys that the copied device depends on are carried over from the
                    ' source project. Keys already in the target are left as they are and are
                    ' never overwritten.
                    For Each akey In aktDevice.myprojekt.AC_Keylist
                        If Not zielProject.AC_Keylist.Contains(akey.Key) Then
                            zielProject.AC_Keylist.Add(akey, akey.Key)
                        End If
                    Next akey
                End If
                If aktDevice.GetType.ToString = "CymeLin.tLeser_M" Then
                    Dim akey As tkey_m
                    For Each akey In aktDevice.myprojekt.AC_M_Keylist
                        If Not zielProject.AC_M_Keylist.Contains(akey.Key) Then
                            zielProject.AC_M_Keylist.Add(akey, akey.Key)
                        End If
                    Next
                End If
                UpdateTree(False)

            End If

        End If

    End Sub

    Private Sub TreeView1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles TreeView1.ItemDrag
        Try
            ' Only device nodes (level 4) can be dragged. The empty Catch swallows any error
            ' raised here.
            If CType(e.Item, TreeNode).Level = 4 Then

                DoDragDrop(e.Item, DragDropEffects.Move)
            End If
        Catch : End Try
    End Sub

    ''' <summary>
    ''' Accepts only a TreeNode payload, so drags of files or text from outside show the no-drop
    ''' cursor.
    ''' </summary>
    Private Sub TreeView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView1.DragEnter
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''' <summary>
    ''' Selects the node under the pointer while dragging, which gives DragDrop its target.
    ''' </summary>
    Private Sub TreeView1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView1.DragOver
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            Dim destinationTree As TreeView = CType(sender, TreeView)
            Dim destinationPoint As Point = CType(sender, 
                TreeView).PointToClient(New Point(e.X, e.Y))
            Dim destinationNode As TreeNode = destinationTree.GetNodeAt(destinationPoint)
            If destinationTree.SelectedNode IsNot destinationNode Then
                destinationTree.SelectedNode = destinationNode
                Dim myNode As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
                ' Walks up from the hovered node to the root. If the dragged node is met on the
                ' way, the target is the node itself or one of its descendants, and the drop is
                ' refused.
                Do Until destinationNode Is Nothing
                    If destinationNode Is myNode Then
                        e.Effect = DragDropEffects.None
                        Exit Sub
                    End If
                    destinationNode = destinationNode.Parent
                Loop
            End If
            e.Effect = DragDropEffects.Move
        End If
    End Sub


    ''' <summary>
    ''' Deletes the selected device (level 4) or module/extension (level 5). The confirmation
    ''' defaults to Cancel (Button2). Other levels do nothing after the prompt.
    ''' </summary>
    Private Sub MenuLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLoeschen.Click, LöschenToolStripMenuItem.Click
        If MessageBox.Show(set_string(1590, "Are you sure"), set_string(1065, "Achtung"), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        If TreeView1.SelectedNode.Level = 4 Then
            Dim aktdevice As obdavio_device = TreeView1.SelectedNode.Tag
            Dim aktProject As obdavio_project = TreeView1.SelectedNode.Parent.Parent.Tag
            ' An Ami11110Module's modules are also entries in the project's geraeteliste. They are
            ' removed first so no module stays listed without its parent.
            If aktdevice.GetType Is GetType(Ami11110Module) Then
                Dim aktami As Ami11110Module = aktdevice
                Dim aktmodul As dialog_ami11110.modulitem
                For Each aktmodul In aktami.mymoduls
                    aktProject.geraeteliste.Remove(aktmodul.mydevice.serialnumber)
                Next
            End If
            If aktdevice.is_visible Then
                aktdevice.myfenster.Close()
            End If
            aktProject.geraeteliste.Remove(aktdevice.serialnumber)
            aktdevice.CleanUp()
            UpdateTree(False)
            Exit Sub
        End If
        If TreeView1.SelectedNode.Level = 5 Then
            ' Only the direct base type is tested. A class that derives from ami_modul through an
            ' intermediate class goes down the extension branch.
            If TreeView1.SelectedNode.Tag.GetType.BaseType Is GetType(ami_modul) Then
                Dim aktModul As ami_modul = TreeView1.SelectedNode.Tag
                Dim aktAmi As Ami11110Module = TreeView1.SelectedNode.Parent.Tag
                Dim aktProject As obdavio_project = TreeView1.SelectedNode.Parent.Parent.Parent.Tag
                ' The module is deregistered on the parent first and then removed from the
                ' parent's mymoduls by serial number. Open windows of both parent and module are
                ' closed.
                aktAmi.deregisterModul(aktModul.serialnumber)
                aktAmi.mymoduls.Remove(aktModul.serialnumber)
                If aktAmi.is_visible Then
                    aktAmi.myfenster.Close()
                End If
                If aktModul.is_visible Then
                    aktModul.myfenster.Close()
                End If

                If aktModul.GetType Is GetType(Ami11603Module) Then
                    ' The parent's display-module reference is cleared so it no longer points at
                    ' the deleted Ami11603Module.
                    aktAmi.mydisplaymodul = Nothing

                End If
                aktProject.geraeteliste.Remove(aktModul.serialnumber)
                UpdateTree(False)
                Exit Sub
            Else
                Dim aktErweiterung As obdavio_erweiterung = TreeView1.SelectedNode.Tag
                If aktErweiterung.is_visible Then
                    aktErweiterung.myfenster.Close()
                End If
                ' Collection indices start at 1 and node indices at 0, so the first child node
                ' (Index 0) removes childs item 1. This relies on the node order matching the
                ' childs order.
                aktErweiterung.myowner.childs.Remove(TreeView1.SelectedNode.Index + 1)
                aktErweiterung.myowner = Nothing
                UpdateTree(False)
            End If
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Starts a device search for the category node (level 3) that the user selected.
    ''' </summary>
    Private Sub GeraeteSuchenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GeraeteSuchenToolStripMenuItem.Click, SuchenToolStripMenuItem.Click
        If o_projektliste.Count = 0 Then
            MessageBox.Show(set_string(479, "Bitte zunächst ein Projekt anlegen!"))
            Exit Sub
        End If

        If TreeView1.SelectedNode.Level <> 3 Then
            MessageBox.Show(set_string(480, "Bitte unter einem Projekt die Geräteart: Innenstationen, Außenstationen oder Sensoren/ Aktoren selektieren"))
            Exit Sub
        End If

        ' The category's position among its siblings picks the s_geraeteart code. An Index of 5 or
        ' more matches no case and leaves the previous code in place.
        Select Case TreeView1.SelectedNode.Index
            Case 0 : s_geraeteart = "0"
            Case 1 : s_geraeteart = "2"
            Case 2 : s_geraeteart = "6"
            Case 3 : s_geraeteart = "4"
            Case 4 : s_geraeteart = "B"
        End Select
        ' The search state is reset and the target project is set before geraete_suchen runs.
        ' geraete_suchen runs on the UI thread while the modeless search dialog is shown.
        iSRCStep = 0
        akt_project = TreeView1.SelectedNode.Parent.Tag
        searchForm = New dialog_search_device
        searchForm.Show(Me)

        geraete_suchen(s_geraeteart)
        dialog_search_device.Close()
    End Sub

    ''' <summary>
    ''' Removes a project from the session, offering to save it first. It does not delete the
    ''' project file.
    ''' </summary>
    Private Sub MenuProjekteEntfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuProjekteEntfernen.Click, EntfernenToolStripMenuItem.Click
        Dim aktdevice As obdavio_device
        If o_projektliste.Count = 0 Then
            MessageBox.Show(set_string(471, "Kein Projekt geöffnet"))
            Exit Sub
        End If
        Dim aktproject As obdavio_project
        ' With a single project, the first project node is used whatever is selected. With several
        ' projects, a level-1 node must be selected.
        If o_projektliste.Count = 1 Then
            aktproject = TreeView1.Nodes(0).Nodes(0).Tag
        Else
            If TreeView1.SelectedNode.Level <> 1 Then
                MessageBox.Show(set_string(472, "Bitte ein Projekt markieren"))
                Exit Sub
            Else
                aktproject = TreeView1.SelectedNode.Tag
            End If
        End If


        Dim result As DialogResult = MessageBox.Show(set_string(1060, "Sollen die Veränderungen gespeichert werden?"), aktproject.s_name, MessageBoxButtons.YesNoCancel)
        Select Case result
            Case Windows.Forms.DialogResult.Yes
                ' Removal stops if the save itself is cancelled. Choosing No removes the project
                ' without saving.
                If projekt_speichern() = Windows.Forms.DialogResult.Cancel Then Exit Sub
            Case Windows.Forms.DialogResult.No
            Case Windows.Forms.DialogResult.Cancel
                Exit Sub
        End Select
        ' Open device windows are closed before the project leaves the list, so none stays open
        ' for a device that is no longer listed.
        For Each aktdevice In aktproject.geraeteliste
            If aktdevice.is_visible Then
                aktdevice.myfenster.Close()
            End If

        Next
        o_projektliste.Remove(aktproject.s_name)
        UpdateTree(False)
    End Sub

    ''' <summary>
    ''' Renames the chosen project, using the same project choice as removal.
    ''' </summary>
    Private Sub MenuProjektUmbenennen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuProjektUmbenennen.Click, UmbenennenToolStripMenuItem.Click
        If o_projektliste.Count = 0 Then
            MessageBox.Show(set_string(471, "Kein Projekt geöffnet"))
            Exit Sub
        End If
        Dim aktproject As obdavio_project
        If o_projektliste.Count = 1 Then
            aktproject = TreeView1.Nodes(0).Nodes(0).Tag
        Else
            If TreeView1.SelectedNode.Level <> 1 Then
                MessageBox.Show(set_string(472, "Bitte ein Projekt markieren"))
                Exit Sub
            Else
                aktproject = TreeView1.SelectedNode.Tag
            End If
        End If


        OBDAVIOInputBox.Text = set_string(483, "Projekt umbenennen")
        OBDAVIOInputBox.LabelText.Text = set_string(1059, "Bitte einen neuen Projektnamen eingeben")
        If OBDAVIOInputBox.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            Dim newname As String = OBDAVIOInputBox.TextBox1.Text
            ' Contains checks the collection key, which ignores case. Renaming "Haus" to "HAUS" is
            ' therefore rejected as already taken.
            If o_projektliste.Contains(newname) Then
                MessageBox.Show(set_string(484, "Dieser Projektname ist bereits vergeben"))
            ElseIf newname = "" Or newname.Contains(".") Then
                MessageBox.Show(set_string(475, "Ungültiger Projektname"))
            Else
                ' The project is stored under its name as key. It is removed under the old name
                ' and added again under the new one so later removals by s_name still find it.
                o_projektliste.Remove(aktproject.s_name)
                aktproject.s_name = newname
                o_projektliste.Add(aktproject, aktproject.s_name)
                UpdateTree(False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the serial-number dialog for a device (level 4) or a module (level 5). The owning
    ''' project comes from the grandparent or great-grandparent node.
    ''' </summary>
    Private Sub MenuGeraetSNrAendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuGeraetSNrAendern.Click, SeriennummerÄndernToolStripMenuItem.Click
        If TreeView1.SelectedNode.Level = 4 Then

            dialog_sn_neu.whithproject = True
            dialog_sn_neu.aproject = TreeView1.SelectedNode.Parent.Parent.Tag

            dialog_sn_neu.adevice = TreeView1.SelectedNode.Tag
            dialog_sn_neu.Seriennummer1.Text = dialog_sn_neu.adevice.serialnumber

            dialog_sn_neu.ShowDialog(Me)


        ElseIf TreeView1.SelectedNode.Level = 5 Then

            dialog_sn_neu.whithproject = True
            dialog_sn_neu.aproject = TreeView1.SelectedNode.Parent.Parent.Parent.Tag

            dialog_sn_neu.adevice = TreeView1.SelectedNode.Tag
            Dim aktami As obdavio_device = TreeView1.SelectedNode.Parent.Tag
            dialog_sn_neu.Seriennummer1.Text = dialog_sn_neu.adevice.serialnumber

            If dialog_sn_neu.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' After a module's serial number changes, the parent Ami11110Module's window is
                ' closed if it is open.
                If aktami.GetType Is GetType(Ami11110Module) Then
                    Dim aktdevice As Ami11110Module = aktami
                    If aktdevice.is_visible Then
                        aktdevice.myfenster.Close()
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the chosen project under a new file name as a binary-serialized .obdavio file.
    ''' </summary>
    Private Sub MenuProjektSpeichernUnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuProjektSpeichernUnter.Click, SpeichernUnterToolStripMenuItem.Click
        Dim aktproject As obdavio_project
        Dim myproject As New obdavio_project("", "")
        If o_projektliste.Count = 0 Then
            MessageBox.Show(set_string(471, "Kein Projekt geöffnet"))
            Exit Sub
        End If
        If o_projektliste.Count = 1 Then
            aktproject = TreeView1.Nodes(0).Nodes(0).Tag
        Else
            If TreeView1.SelectedNode.Level <> 1 Then
                MessageBox.Show(set_string(472, "Bitte ein Projekt markieren"))
                Exit Sub
            Else
                aktproject = TreeView1.SelectedNode.Tag
            End If
        End If
        Dim saveFileDialog1 As New SaveFileDialog
        saveFileDialog1.FileName = aktproject.s_name


        saveFileDialog1.Filter = set_string(469, "OBDAVIO Projekte (*.obdavio)|*.obdavio")

        Dim datei As String

        If saveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim fileName As String = saveFileDialog1.FileName
            datei = fileName
            ' The live project takes the new path before cloning, so the saved copy carries the
            ' same datei.
            aktproject.datei = datei
            ' prepare2store runs on the copy that Clone returns, and that copy is what gets
            ' written.
            myproject = aktproject.Clone
            myproject.prepare2store()
            Dim aFS As FileStream
            aFS = New FileStream(datei, FileMode.Create)
            ' BinaryFormatter records type and assembly names, so renaming or moving the
            ' serialized classes makes existing .obdavio files unreadable. FileMode.Create
            ' overwrites an existing file.
            Dim aFormatter As BinaryFormatter = New BinaryFormatter
            Try
                aFormatter.Serialize(aFS, myproject)
            Finally
                aFS.Close()
            End Try
        End If
    End Sub
#End Region
    ''' <summary>
    ''' A right-click first selects the node under the pointer, so the menu handlers, which all read
    ''' SelectedNode, act on the clicked node. The menu is then chosen by node depth.
    ''' </summary>
    Private Sub TreeView1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim aknode As TreeNode = TreeView1.GetNodeAt(e.X, e.Y)
            If Not aknode Is Nothing Then
                TreeView1.SelectedNode = aknode
                Select Case TreeView1.SelectedNode.Level
                    Case 0
                        TreeView1.ContextMenuStrip = ContextMenuStrip4
                    Case 1
                        TreeView1.ContextMenuStrip = ContextMenuStrip3
                    Case 2
                        ' Under a level-1 node, the second child (Index 1) gets the IP project
                        ' menu.
                        If aknode.Index = 1 Then
                            TreeView1.ContextMenuStrip = ContextMenuIPProjekt

                        Else
                            TreeView1.ContextMenuStrip = ContextMenuStrip3
                        End If

                    Case 3
                        TreeView1.ContextMenuStrip = ContextMenuStrip2
                    Case 4
                        ' Devices whose grandparent is that second child get the IP device menu.
                        If aknode.Parent.Parent.Index = 1 Then
                            TreeView1.ContextMenuStrip = ContextMenuIpDevice
                        Else

                            TreeView1.ContextMenuStrip = ContextMenuStrip1
                            ' And/Or do not short-circuit, so every StartsWith runs and aknode.Tag
                            ' must not be Nothing. Adding an extension is offered only under the
                            ' second category and only for nodes whose text does not start with
                            ' "SN:", "TK" or "ASI" and whose Tag does not derive directly from
                            ' ami_modul.
                            ErweiterungHinzufügenToolStripMenuItem.Visible = (aknode.Parent.Index = 1 And Not (aknode.Text.StartsWith("SN:") Or
                                                         aknode.Text.StartsWith("TK") Or
                                                         aknode.Text.StartsWith("ASI") Or
                                                         aknode.Tag.GetType.BaseType Is GetType(ami_modul)))
                        End If
                    Case 5
                        If aknode.Tag.GetType.BaseType Is GetType(ami_modul) Then
                            TreeView1.ContextMenuStrip = ContextMenuStrip1

                            ErweiterungHinzufügenToolStripMenuItem.Visible = (aknode.Parent.Index = 1 And Not (aknode.Text.StartsWith("SN:") Or
                                                         aknode.Text.StartsWith("TK") Or
                                                         aknode.Text.StartsWith("ASI")))
                        Else
                            If CType(aknode.Tag, obdavio_erweiterung).haseeprom Then
                                TreeView1.ContextMenuStrip = ContextMenuStrip1
                                ErweiterungHinzufügenToolStripMenuItem.Visible = False
                            Else
                                ' The first three characters of the node text are skipped before
                                ' the prefix test. A text "xyzASI…" gives "ASI…" and selects
                                ' ContextMenuStrip6. Text shorter than three characters makes
                                ' Substring throw.
                                If aknode.Text.Substring(3).StartsWith("ASI") Or aknode.Text.Substring(3).StartsWith("TKEBM") Then
                                    TreeView1.ContextMenuStrip = ContextMenuStrip6
                                Else
                                    TreeView1.ContextMenuStrip = ContextMenuStrip5
                                End If
                            End If
                        End If
                    ' Nodes deeper than level 5 get ContextMenuStrip6.
                    Case Else
                        TreeView1.ContextMenuStrip = ContextMenuStrip6
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the EEPROM editor for a level-3 node, only after the owner's storage has been read.
    ''' </summary>
    Private Sub EERPOMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EERPOMToolStripMenuItem.Click
        If TreeView1.SelectedNode.Level = 3 Then

            ' An open editor is closed before myowner is reassigned, so it never shows one owner's
            ' data under another owner.
            If dialog_eeprom_mani.Visible Then
                dialog_eeprom_mani.Close()
            End If
            dialog_eeprom_mani.myowner = TreeView1.SelectedNode.Tag
            If dialog_eeprom_mani.myowner.o_stoarage.b_selected Then
                dialog_eeprom_mani.Show()
            Else
                MessageBox.Show(set_string(485, "Bitte erst Gerät auslesen"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the whole stored configuration of the selected device back to the bus. Slow device
    ''' types must be confirmed first.
    ''' </summary>
    Private Sub KomplettSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusgewähltesGerätToolStripMenuItem.Click, KomplettSpeichernToolStripMenuItem.Click
        Dim adevice As obdavio_device = TreeView1.SelectedNode.Tag
        If TypeOf adevice Is VideoConfigDevice And My.Settings.erwtkisv Then
            If CType(adevice, VideoConfigDevice).videokonfiguration Then
                If MessageBox.Show(set_string(1190, "Dieser Vorgang dauert pro TKISV > 10 min. Normalerweise reicht eine Aktualisierung der Geräte-EEPROMs. Möchten Sie den Vorgang trotzdem fortsetzen?"), "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
            End If
        End If
        If adevice.GetType Is GetType(Ami11110Module) Then
            ' Reuses the translated warning. Replace changes every "10" and every "TKISV" in it,
            ' so "> 10 min" becomes "> 120 min" and the device type is named instead. No is the
            ' default button.
            If MessageBox.Show(set_string(1190, "Dieser Vorgang dauert pro TKISV > 10 min. Normalerweise reicht eine Aktualisierung der Geräte-EEPROMs. Möchten Sie den Vorgang trotzdem fortsetzen?").Replace("10", "120").Replace("TKISV", "AMI11110"), "", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        End If
        If adevice.GetType Is GetType(Ami11603Module) Then
            If MessageBox.Show(set_string(1190, "Dieser Vorgang dauert pro TKISV > 10 min. Normalerweise reicht eine Aktualisierung der Geräte-EEPROMs. Möchten Sie den Vorgang trotzdem fortsetzen?").Replace("10", "120").Replace("TKISV", "AMI11603"), "", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        End If
        If adevice.GetType Is GetType(W2StationConfig) Then
            ' The station's s_name with leading and trailing colons trimmed names the device.
            ' "ABC:" becomes "ABC", and the time becomes 60 min.
            If MessageBox.Show(set_string(1190, "Dieser Vorgang dauert pro TKISV > 10 min. Normalerweise reicht eine Aktualisierung der Geräte-EEPROMs. Möchten Sie den Vorgang trotzdem fortsetzen?").Replace("10", "60").Replace("TKISV", adevice.s_name.Trim(CChar(":"))), "", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        If adevice.o_stoarage.selected Then
            ' alles_geaendert(False) runs before restore2bus on each storage object.
            adevice.o_stoarage.alles_geaendert(False)
            adevice.o_stoarage.restore2bus()
            ' A second storage is written only when it exists and the erwtkisv setting is on. If
            ' it exists but is not selected, the first storage has already been written and only
            ' an error message follows.
            If Not adevice.o_stoarage2 Is Nothing And My.Settings.erwtkisv Then
                If adevice.o_stoarage2.selected Then
                    adevice.o_stoarage2.alles_geaendert(False)
                    adevice.o_stoarage2.restore2bus()
                Else
                    MessageBox.Show(set_string(467, "Speichern nicht möglich"))
                End If


            End If
        Else
            MessageBox.Show(set_string(467, "Speichern nicht möglich"))
        End If
    End Sub

    Private Sub OnlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineToolStripMenuItem.Click
        online(False)

    End Sub

    Private Sub OfflineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OfflineToolStripMenuItem.Click
        offline()
    End Sub
    ''' <summary>
    ''' Sends an identification request for every device not yet erkannt in every project, then
    ''' replaces devices that stay unrecognised.
    ''' </summary>
    Public Sub geraetkennung_ermitteln()
        kennungsabfrage = True
        ' lastclass lasts across all projects. The class command is sent only when the class
        ' changes, so consecutive devices of the same class share one command.
        Dim lastclass As String = ""
        For Each aktproject As obdavio_project In o_projektliste
            akt_project = aktproject
            For Each aktdevice As obdavio_device In aktproject.geraeteliste
                akt_device = aktdevice
                If Not aktdevice.erkannt Then

                    Threading.Thread.Sleep(200)
                    If lastclass <> aktdevice.s_class Then
                        lastclass = aktdevice.s_class
                        SerialPort_senden(" 580" & aktdevice.s_class)
                        Threading.Thread.Sleep(200)
                    End If
                    ' The serial number is formatted in hex with a "00000" prefix and passed to
                    ' Modul_OBDAVIO.Right with length 5. Serial 1234 gives Hex "4D2" and
                    ' "000004D2" before trimming.
                    SerialPort_senden(" 5" & Modul_OBDAVIO.Right("00000" & Hex(aktdevice.serialnumber), 5) & "C0")
                    akt_device = aktdevice
                    WaitForKennung = True
                    ' Waits up to 100 × 10 ms, about one second, per device. It stops as soon as
                    ' WaitForKennung is cleared.
                    For i As Int16 = 1 To 100
                        Thread.Sleep(10)
                        If Not WaitForKennung Then Exit For
                    Next
                End If
            Next
            ' Devices still unrecognised whose i_treenode is 4 are wrapped in a new ipakl. It
            ' replaces the device under the same serial key, is added at the end of the list and
            ' is marked erkannt.
            For Each adevice As obdavio_device In aktproject.geraeteliste
                If Not adevice.erkannt And adevice.i_treenode = 4 Then
                    Dim aipakl As ipakl = New ipakl(adevice)

                    aktproject.geraeteliste.Remove(aipakl.serialnumber)
                    aktproject.geraeteliste.Add(aipakl, aipakl.serialnumber)
                    aipakl.erkannt = True
                End If
            Next
        Next
        kennungsabfrage = False
    End Sub

    ''' <summary>
    ''' One save prompt covers all open projects. Cancel keeps the form open. The serial port is
    ''' closed and settings are saved only when closing goes ahead.
    ''' </summary>
    Private Sub form_main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        If o_projektliste.Count > 0 Then

            Dim result As DialogResult = MessageBox.Show(set_string(1060, "Sollen die Veränderungen gespeichert werden?"), "", MessageBoxButtons.YesNoCancel)
            Select Case result
                Case Windows.Forms.DialogResult.No
                Case Windows.Forms.DialogResult.Yes
                    Dim aproject As obdavio_project
                    For Each aproject In o_projektliste
                        ' A project without a file path asks for one. Cancelling that dialog keeps
                        ' the form open, but the loop still saves the remaining projects.
                        If aproject.datei = "" Then
                            Dim saveFileDialog1 As New SaveFileDialog
                            saveFileDialog1.FileName = aproject.s_name


                            saveFileDialog1.Filter = set_string(469, "OBDAVIO Projekte (*.obdavio)|*.obdavio")

                            If saveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                                aproject.datei = saveFileDialog1.FileName
                                Dim myproject As obdavio_project = aproject.Clone
                                myproject.prepare2store()
                                Dim aFS As FileStream = New FileStream(myproject.datei, FileMode.Create)
                                Dim aFormatter As BinaryFormatter = New BinaryFormatter
                                Try
                                    aFormatter.Serialize(aFS, myproject)
                                Finally
                                    aFS.Close()
                                End Try

                            Else
                                e.Cancel = True

                            End If
                        Else
                            ' Projects that already have a path are overwritten there without
                            ' asking.
                            Dim myproject As obdavio_project = aproject.Clone
                            myproject.prepare2store()
                            Dim aFS As FileStream = New FileStream(myproject.datei, FileMode.Create)
                            Dim aFormatter As BinaryFormatter = New BinaryFormatter
                            Try
                                aFormatter.Serialize(aFS, myproject)
                            Finally
                                aFS.Close()
                            End Try

                        End If
                    Next aproject
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If

        ' e.Cancel may have been set inside the save loop, so it is checked again before any
        ' shutdown work.
        If e.Cancel Then Exit Sub
        If SP_Bus.IsOpen Then
            SP_Bus.Close()
        End If

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Application.Exit raises FormClosing, so the save prompt and its Cancel still apply.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Public Sub TreeFarbeSetzen()
        Dim projectcount As Int16 = o_projektliste.Count
    End Sub


End Class
