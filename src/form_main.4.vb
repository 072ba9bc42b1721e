' Handlers for the main form's tree and context menus: reading a device's values back from
' hardware, opening device windows, starting a device search, writing stored EEPROM values back to
' the bus, switching the UI language, and adding or removing extensions under a device. Most
' handlers start from TreeView1.SelectedNode, and its Level decides how many Parent hops reach the
' node whose Tag is the project. The form field werkszustand_laden is set from the factory-state
' dialog before a device is reloaded or displayed, and is reset to False afterwards. Option
' Compare Text makes string comparisons made with = and <> in this file textual instead of binary.
Option Compare Text
Imports System.Threading
Imports System.IO.Ports

Partial Public Class form_main
    Inherits System.Windows.Forms.Form

#Region "allgemeine Kontext-Menü-Funktionen"


    'Eigenschaften des Geräts auslesen
    Private Sub AuslesenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AuslesenToolStripMenuItem.Click
        ' Only device nodes at level 4 and child nodes at level 5 are accepted; any other
        ' selection only shows a message.
        If Me.TreeView1.SelectedNode.Level = 4 Or Me.TreeView1.SelectedNode.Level = 5 Then
            Dim o_myger As obdavio_device = Me.TreeView1.SelectedNode.Tag
            Dim o_project As obdavio_project
            If Me.TreeView1.SelectedNode.Level = 4 Then
                ' The project node is three parents above a level 4 node and four parents above a
                ' level 5 node.
                o_project = Me.TreeView1.SelectedNode.Parent.Parent.Parent.Tag
            Else
                o_project = Me.TreeView1.SelectedNode.Parent.Parent.Parent.Parent.Tag
            End If
            ' With the erwtkisv setting on and a VideoConfigDevice whose videokonfiguration is
            ' set, the user chooses between the factory state and a device readout; Cancel aborts
            ' the whole handler.
            If My.Settings.erwtkisv Then
                Dim b_vconf As Boolean = False
                If TypeOf o_myger Is VideoConfigDevice Then b_vconf = CType(o_myger, VideoConfigDevice).videokonfiguration
                If b_vconf = True Then
                    If dialog_werkszustand.ShowDialog() = DialogResult.Cancel Then Exit Sub
                    werkszustand_laden = dialog_werkszustand.rb_werkszustand.Checked
                End If
            End If
            ' For names starting with ASI11000 or TKEBM, the device is marked as not recognised
            ' and the tree is rebuilt. After a 500 ms pause, the device is fetched again from the
            ' project's geraeteliste by serial number, so the later steps work on the entry stored
            ' there.
            If o_myger.s_name.StartsWith("ASI11000") Or o_myger.s_name.StartsWith("TKEBM") Then
                Dim serial As String = o_myger.serialnumber
                o_myger.erkannt = False
                Me.UpdateTree(False)
                Thread.Sleep(500)
                o_myger = o_project.geraeteliste(serial)
            End If
            ' Values are only read back when the storage is selected; otherwise the device window
            ' is just displayed.
            If o_myger.o_stoarage.selected = True Then
                ' Before reloading, this device's serial number is deregistered from every key in
                ' the project's key list; the check is made on the device's ToString text.
                If o_myger.ToString.Contains("ipakl") Then
                    For Each keyA As AccessKey In o_myger.myprojekt.AC_Keylist
                        keyA.deregister(CType(o_myger, obdavio_device).serialnumber)
                    Next
                End If
                If TypeOf o_myger Is tLeser_M Then
                    For Each keyA As tkey_m In o_myger.myprojekt.AC_M_Keylist
                        keyA.deregister(CType(o_myger, obdavio_device).serialnumber)
                    Next
                End If
                If TypeOf o_myger Is VideoConfigDevice And werkszustand_laden = True Then
                    ' The loop bound is inclusive and capped at 8, so at most nine sides are
                    ' cleared; for example, sides = 2 clears entries 0, 1 and 2.
                    For side As Integer = 0 To Math.Min(o_myger.o_stoarage.sides, 8)
                        o_myger.o_stoarage.c_eepromvalues(side).Clear()
                    Next
                    If o_myger.o_stoarage2 IsNot Nothing Then
                        For side As Integer = 0 To Math.Min(o_myger.o_stoarage2.sides, 8)
                            o_myger.o_stoarage2.c_eepromvalues(side).Clear()
                        Next
                        ' Status 'e' on the second storage makes a later non-full
                        ' eeproms_aktualisieren write it back to the bus.
                        o_myger.o_stoarage2.Status = "e"c
                    End If
                    ' After the reset to standard values, the window is closed and displayed again
                    ' so it shows the new values.
                    o_myger.standard()
                    o_myger.myfenster.Close()
                    o_myger.display(o_project)
                Else
                    ' The window is reopened only if load_from_device returns True and the window
                    ' is visible. The second storage is loaded only in that case, and its result
                    ' is not checked.
                    If o_myger.o_stoarage.load_from_device = True And o_myger.is_visible Then
                        If o_myger.o_stoarage2 IsNot Nothing Then
                            o_myger.o_stoarage2.load_from_device()
                        End If
                        o_myger.myfenster.Close()
                        o_myger.display(o_project)
                    End If
                End If
            Else
                o_myger.display(o_project)
            End If
            ' Cleared so that later display calls do not pick up the factory-state choice.
            werkszustand_laden = False
        Else
            MessageBox.Show(set_string(468, "Bitte Gerät im Gerätebaum markieren"))
        End If
    End Sub


    Private Sub TreeView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDoubleClick
        ' Double-clicks are ignored while tastendialog is True.
        If tastendialog = False Then
            'Gerätefenster öffnen
            aktNode = Me.TreeView1.GetNodeAt(e.X, e.Y)
            ' A double-click on empty space finds no node and returns.
            If aktNode Is Nothing Then Exit Sub
            aktNode.Expand()
            ' The branches below look at SelectedNode, not at the node under the mouse in aktNode.
            If Me.TreeView1.SelectedNode.Level = 4 Then
                Dim o_myger As obdavio_device = Me.TreeView1.SelectedNode.Tag
                If My.Settings.erwtkisv Then
                    Dim b_vconf As Boolean = False
                    If TypeOf o_myger Is VideoConfigDevice Then
                        ' The factory-state dialog is offered only when videokonfiguration is set
                        ' and the second storage is not b_selected.
                        If CType(o_myger, VideoConfigDevice).videokonfiguration = True Then If o_myger.o_stoarage2.b_selected = False Then b_vconf = True
                    End If
                    If b_vconf = True Then
                        If dialog_werkszustand.ShowDialog() = DialogResult.Cancel Then Exit Sub
                        werkszustand_laden = dialog_werkszustand.rb_werkszustand.Checked
                    End If
                End If
                ' For a level 4 node, the Tag two parents up is passed as the project.
                o_myger.display(CType(Me.TreeView1.SelectedNode.Parent.Parent.Tag, obdavio_project))
                werkszustand_laden = False
            ElseIf Me.TreeView1.SelectedNode.Level = 5 Then
                Dim o_myger As obdavio_device = Me.TreeView1.SelectedNode.Tag
                o_myger.display(CType(Me.TreeView1.SelectedNode.Parent.Parent.Parent.Tag, obdavio_project))
            ElseIf Me.TreeView1.SelectedNode.Level = 0 Then
                ' Double-clicking the root expands the whole tree and starts a new project.
                Me.TreeView1.ExpandAll()
                MenuProjekteNeu_Click(sender, e)
            ElseIf Me.TreeView1.SelectedNode.Level = 3 Then
                ' A level 3 node under the first level-2 node (Index 0) starts a device search,
                ' but only while the bus port is open.
                If Me.TreeView1.SelectedNode.Parent.Index <= 0 Then
                    If SP_Bus.IsOpen = True Then
                        GeraeteSuchenToolStripMenuItem_Click(sender, e)
                    End If
                End If
            End If
        End If
    End Sub


    Private Sub GeräteSuchenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeräteSuchenToolStripMenuItem.Click
        ' The search dialog is shown before the project check, so with an empty project list it is
        ' already open when the message appears.
        searchForm = New dialog_search_device
        searchForm.Show(Me)
        If Me.o_projektliste.Count = 0 Then
            MessageBox.Show(set_string(479, "Bitte zunächst ein Projekt anlegen!"))
            Exit Sub
        End If
        ' The selected node's Tag is taken as the project. The search step and device type are
        ' reset before a search over all device types.
        akt_project = Me.TreeView1.SelectedNode.Tag
        iSRCStep = 0
        s_geraeteart = "0"
        geraete_suchen("all")
    End Sub

    Private Sub AlleGeräteEEPROMsAktualisierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktualisierenToolStripMenuItem1.Click, AlleGeräteEEPROMsAktualisierenToolStripMenuItem.Click
        ' Both menu items run the non-full update, which writes back only storages with status
        ' 'e', and only while the bus port is open.
        If SP_Bus.IsOpen = True Then eeproms_aktualisieren(False)
    End Sub
    ''' <summary>EEPROMS aktualisieren.</summary>
    Private Sub eeproms_aktualisieren(ByVal vollstaendig As Boolean)
        Dim tkisv_start As Long = 0
        Dim o_myproject As obdavio_project
        Select Case o_projektliste.Count
            Case 1
                ' With exactly one project, that project is used whatever is selected; the list is
                ' addressed from index 1.
                o_myproject = o_projektliste.Item(1)
            Case Else
                Select Case Me.TreeView1.SelectedNode.Level
                    Case 4
                        o_myproject = Me.TreeView1.SelectedNode.Parent.Parent.Parent.Tag
                    Case 3
                        o_myproject = Me.TreeView1.SelectedNode.Parent.Parent.Tag
                    Case 2
                        o_myproject = Me.TreeView1.SelectedNode.Parent.Tag
                    Case 1
                        o_myproject = Me.TreeView1.SelectedNode.Tag
                    ' Level 0 or deeper than 4 gives no project to work on.
                    Case Else
                        MessageBox.Show(set_string(1061, "Bitte ein Projekt im Gerätebaum markieren!"))
                        Exit Sub
                End Select
        End Select
        If My.Settings.erwtkisv Then
            Dim b_vconf As Boolean = False
            ' b_vconf is overwritten for each VideoConfigDevice, so only the last one in the list
            ' decides whether the warning appears.
            For Each o_mygeraet As obdavio_device In o_myproject.geraeteliste
                If TypeOf o_mygeraet Is VideoConfigDevice Then b_vconf = CType(o_mygeraet, VideoConfigDevice).videokonfiguration
            Next
            If b_vconf = True Then
                If MessageBox.Show(set_string(1190, "Dieser Vorgang dauert pro TKISV > 10 min. Normalerweise reicht eine Aktualisierung der Geräte-EEPROMs. Möchten Sie den Vorgang trotzdem fortsetzen?"), "", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
            End If
        End If
        For Each o_mygeraet As obdavio_device In o_myproject.geraeteliste
            ' Only BelsavexAsDevice devices and names starting with PUK-DSP need the settle time,
            ' and only when they will be written: on a full update, or when the storage status is
            ' 'e'.
            If (TypeOf o_mygeraet Is BelsavexAsDevice Or o_mygeraet.GetName().StartsWith("PUK-DSP")) AndAlso (vollstaendig = True Or o_mygeraet.o_stoarage.Status = "e") Then
                ' Now.Ticks counts 100 ns units, so dividing by 10000000 gives seconds. Before
                ' writing to a BelsavexAsDevice or PUK-DSP device, the loop waits until 20 s have
                ' passed since the last restore2bus. For example, a write 7 s ago gives pause = 7
                ' and thirteen 1-second steps. tkisv_start starts at 0, so the first device never
                ' waits.
                Dim pause As Long = Now.Ticks / 10000000 - tkisv_start
                If pause < 20 Then
                    Form_Fortschritt.ProgressBar1.Value = 0
                    Form_Fortschritt.b_abbrechen.Visible = False
                    Form_Fortschritt.Text = ""
                    Form_Fortschritt.Label1.Text = "System Reset!"
                    Form_Fortschritt.Label2.Text = ""
                    ' The bar covers just the remaining seconds; with pause = 7, Maximum is 13 and
                    ' each loop pass advances one step.
                    Form_Fortschritt.ProgressBar1.Maximum = 20 - pause
                    Form_Fortschritt.ProgressBar1.Step = 1
                    Form_Fortschritt.Show()
                    My.Application.DoEvents()
                End If
                While pause < 20
                    Thread.Sleep(1000)
                    Form_Fortschritt.ProgressBar1.PerformStep()
                    pause += 1
                End While
                ' Hide runs even when no wait was needed.
                Form_Fortschritt.Hide()
            End If
            ' A full update first marks every value as changed through alles_geaendert(False) and
            ' then restores it. A partial update restores only storages with status 'e'. Each
            ' write restarts the 20 s timer for the next qualifying device.
            If vollstaendig = True Then
                If o_mygeraet.o_stoarage.selected = True Then
                    o_mygeraet.o_stoarage.alles_geaendert(False)
                    o_mygeraet.o_stoarage.restore2bus()
                    tkisv_start = Now.Ticks / 10000000
                End If
            Else
                If o_mygeraet.o_stoarage.selected = True Then
                    If o_mygeraet.o_stoarage.Status = "e" Then
                        o_mygeraet.o_stoarage.restore2bus()
                        tkisv_start = Now.Ticks / 10000000
                    End If
                End If
            End If
            ' The second storage is written back only when the erwtkisv setting is on, following
            ' the same full or partial rule and also restarting the timer.
            If o_mygeraet.o_stoarage2 IsNot Nothing And My.Settings.erwtkisv Then
                If vollstaendig = True Then
                    If o_mygeraet.o_stoarage2.selected = True Then
                        o_mygeraet.o_stoarage2.alles_geaendert(False)
                        o_mygeraet.o_stoarage2.restore2bus()
                        tkisv_start = Now.Ticks / 10000000
                    End If
                Else
                    If o_mygeraet.o_stoarage2.selected = True Then
                        If o_mygeraet.o_stoarage2.Status = "e" Then
                            o_mygeraet.o_stoarage2.restore2bus()
                            tkisv_start = Now.Ticks / 10000000
                        End If
                    End If

                End If
            End If
        Next
    End Sub
#End Region
    

#Region "Mehrsprachigkeit"
    Private Sub DeutschToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeutschToolStripMenuItem.Click
        ' An unchecked item means the other language is active. The choice is saved with languser
        ' = False, and the application restarts to load the UI in the new language.
        If DeutschToolStripMenuItem.Checked = False Then
            My.Settings.languser = False
            My.Settings.lang = "de"
            My.Settings.Save()
            Application.Restart()
        End If
    End Sub

    Private Sub EnglischToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnglischToolStripMenuItem.Click
        ' Same flow as Deutsch, with lang set to "en".
        If EnglischToolStripMenuItem.Checked = False Then
            My.Settings.languser = False
            My.Settings.lang = "en"
            My.Settings.Save()
            Application.Restart()
        End If
    End Sub
#End Region


    Private Sub LöschenToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles LöschenToolStripMenuItem1.Click
        ' The default button is Cancel, so only an explicit OK deletes.
        If MessageBox.Show(set_string(1590, "Are you sure"), set_string(1065, "Achtung"), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) <> DialogResult.Cancel Then
            Dim o_myerw As obdavio_erweiterung = Me.TreeView1.SelectedNode.Tag
            If o_myerw.is_visible Then
                o_myerw.myfenster.Close()
            End If
            ' The node's zero-based Index is shifted by one to address childs, which relies on the
            ' extension nodes and the owner's childs being in the same order.
            o_myerw.myowner.childs.Remove(Me.TreeView1.SelectedNode.Index + 1)
            Me.UpdateTree(False)
        End If
    End Sub

    Private Sub ErweiterungToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PETToolStripMenuItem.Click, PDTToolStripMenuItem.Click, PUKToolStripMenuItem.Click, TCKEToolStripMenuItem.Click
        Dim o_myger As obdavio_device = Me.TreeView1.SelectedNode.Tag
        ' The menu is used on device nodes, so the project is two parents up.
        Dim o_project As obdavio_project = Me.TreeView1.SelectedNode.Parent.Parent.Tag
        If sender.Equals(PUKToolStripMenuItem) Then
            Dim o_puk As New pukerw(o_myger)
            o_myger.childs.Add(o_puk)
        ElseIf sender.Equals(PDTToolStripMenuItem) Then
            Dim o_pdt As New PdtStation(o_myger)
            o_myger.childs.Add(o_pdt)
        ElseIf sender.Equals(PETToolStripMenuItem) Then
            Dim o_pet As New PetExtension(o_myger)
            o_myger.childs.Add(o_pet)
        ElseIf sender.Equals(TCKEToolStripMenuItem) Then
            Dim o_tcke As New TckeExtension(o_myger)
            o_myger.childs.Add(o_tcke)
        Else
            ' Any other sender uses the part of its menu text after the first colon as the key
            ' into geraeteliste; for example, "PET04:123" gives "123". The device found is
            ' re-parented under the selected device.
            Dim o_pet04 As Pet04Device = o_project.geraeteliste(sender.ToString.Split(":"c)(1))
            o_pet04.myowner = o_myger
            o_myger.childs.Add(o_pet04)
        End If
        ' The tree is rebuilt so that the new child node appears.
        Me.UpdateTree(False)
    End Sub

    Private Sub NotrufTestenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AlarmierungMenuItem.Click
        ' The alarm test dialog opens modally with the main form as its owner.
        dialog_notruf_test.ShowDialog(Me)
    End Sub

End Class
