Imports CymeLin

''' <summary>
''' Tests of the main window: new projects from the menu, the device window inside the MDI area, the
''' tree's empty space and the Info box.
''' </summary>
Public Class ProjectTests

    ''' <summary>The main window in demo mode, as StartInfo shows it after the demo choice.</summary>
    Friend Shared Function Hauptfenster() As form_main
        ' The main window is shown once, in demo mode, through the My.Forms default instance;
        ' later calls return the same window without showing it again.
        Return Ui.Run(Function()
                          Dim haupt = CymeLin.My.MyProject.Forms.form_main
                          If Not haupt.Visible Then
                              haupt.demo = True
                              haupt.Show()
                          End If
                          Return haupt
                      End Function)
    End Function

    <Fact>
    Public Sub New_project_from_the_menu_appears_in_the_tree()
        Dim haupt = Hauptfenster()
        ' Posted, so the menu click can open the name box while the test thread waits for it with
        ' Fenster.
        Ui.Post(Sub() haupt.MenuProjekteNeu.PerformClick())
        Dim eingabe = Fenster(Of OBDAVIOInputBox)()
        Auf(eingabe, Sub() eingabe.TextBox1.Text = "Neubau Süd")
        Klick(eingabe.OK_Button)

        ' Warten polls because the project is added only after the box has closed on the UI
        ' thread.
        Assert.True(Warten(Function() Ui.Run(Function() haupt.o_projektliste.Contains("Neubau Süd"))))
        ' Project nodes are the children of the tree's first root node.
        Dim knoten = Ui.Run(Function() haupt.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToList())
        Assert.Contains("Neubau Süd", knoten)
    End Sub

    <Fact>
    Public Sub A_project_name_with_a_dot_is_refused()
        Dim haupt = Hauptfenster()
        Ui.Post(Sub() haupt.MenuProjekteNeu.PerformClick())
        Dim eingabe = Fenster(Of OBDAVIOInputBox)()
        Auf(eingabe, Sub() eingabe.TextBox1.Text = "Haus.alt")
        Klick(eingabe.OK_Button)

        ' The dot is refused with a message box that has to be answered before the test continues.
        Assert.Contains("Ungültiger Projektname", Antworten("OK"))
        Assert.False(Ui.Run(Function() haupt.o_projektliste.Contains("Haus.alt")))
    End Sub

    <Fact>
    Public Sub A_device_window_opens_inside_the_main_window()
        Dim haupt = Hauptfenster()
        Dim fenster = Ui.Run(Function()
                                 Dim projekt As New obdavio_project("Fensterprobe", "default")
                                 haupt.o_projektliste.Add(projekt, projekt.s_name)
                                 ' A dummy device of type "VME" with serial 4711 is enough to open
                                 ' a device window.
                                 Dim geraet As New dummy(New obdavio_device With {.serialnumber = "4711"}, "VME")
                                 projekt.geraeteliste.Add(geraet, geraet.serialnumber)
                                 geraet.display(projekt)
                                 Return geraet.myfenster
                             End Function)
        Dim innen = Ui.Run(Function() haupt.Controls.OfType(Of MdiClient).Single.ClientRectangle)
        ' An MDI area larger than 100 by 100 shows the main window really has room for the device
        ' window.
        Assert.True(innen.Width > 100 And innen.Height > 100, "MDI area " & innen.ToString)
        Assert.True(Ui.Run(Function() fenster.Visible And fenster.MdiParent Is haupt))
        Ui.Run(Sub() fenster.Close())
    End Sub

    ''' <summary>
    ''' A device dropped on the empty space of the tree, where dragging leaves no node selected,
    ''' changes nothing; a double-click there opens nothing.
    ''' </summary>
    <Fact>
    Public Sub Dropping_or_double_clicking_on_empty_tree_space_changes_nothing()
        Dim haupt = Hauptfenster()
        Ui.Run(Sub()
                   Dim projekt As New obdavio_project("Ziehprobe", "default")
                   haupt.o_projektliste.Add(projekt, projekt.s_name)
                   Dim geraet As New dummy(New obdavio_device With {.serialnumber = "4712"}, "VME")
                   projekt.geraeteliste.Add(geraet, geraet.serialnumber)
                   ' The tree is rebuilt so the device has its node, then the selection is
                   ' cleared, as dragging onto empty space leaves it.
                   haupt.UpdateTree(False)
                   haupt.TreeView1.SelectedNode = Nothing
                   Dim knoten As New TreeNode("VME") With {.Tag = geraet}
                   ' The tree handlers are not public, so they are called through reflection with
                   ' the events they would get.
                   Dim ablegen = GetType(form_main).GetMethod("TreeView1_DragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   ' The dropped data is a TreeNode whose Tag is the device, as a drag from the
                   ' tree would carry.
                   ablegen.Invoke(haupt, {haupt.TreeView1, New DragEventArgs(New DataObject(knoten), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)})
                   Assert.Equal(1, projekt.geraeteliste.Count)
                   ' Collapsing the tree leaves its lower part empty, so the double-click five
                   ' pixels above the bottom hits no node.
                   haupt.TreeView1.CollapseAll()
                   Dim doppelklick = GetType(form_main).GetMethod("TreeView1_MouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   doppelklick.Invoke(haupt, {haupt.TreeView1, New MouseEventArgs(MouseButtons.Left, 2, 5, haupt.TreeView1.Height - 5, 0)})
                   ' The device window must not have opened.
                   Assert.False(geraet.is_visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Info_shows_the_program_version()
        Dim haupt = Hauptfenster()
        ' Posted, because the About box is looked up with Fenster while it is open.
        Ui.Post(Sub() haupt.InfoToolStripMenuItem.PerformClick())
        Dim info = Fenster(Of AboutBox1)()
        Assert.Contains("1.12", info.LabelVersion.Text)
        Klick(info.OKButton)
        Assert.True(Warten(Function() Not info.Visible))
    End Sub

End Class
