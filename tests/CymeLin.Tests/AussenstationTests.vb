Imports System.Reflection
Imports CymeLin

''' <summary>
''' The outdoor-station windows (dialog_aussenstation and its stations), the bell-button editors
''' and the extensions that open through their station.
''' </summary>
Public Class AussenstationTests

    ''' <summary>A device added offline the way dialog_add_device adds it, in a new project.</summary>
    Private Shared Function Neu(Of T As obdavio_device)(ByVal bauen As Func(Of obdavio_device, T), Optional ByVal vorher As Action(Of T) = Nothing) As T
        ProjectTests.Hauptfenster()
        Return Ui.Run(Function()
                          Dim basis As New obdavio_device
                          basis.serialnumber = "4711"
                          Dim geraet As T = bauen(basis)
                          Dim projekt As New obdavio_project("Aussen", "")
                          projekt.geraeteliste.Add(geraet, "4711")
                          If vorher IsNot Nothing Then vorher(geraet)
                          geraet.standard()
                          geraet.erkannt = True
                          geraet.myprojekt = projekt
                          Return geraet
                      End Function)
    End Function

    Private Shared Function Oeffnen(Of F As Form)(ByVal geraet As obdavio_device) As F
        Ui.Run(Sub() geraet.display(geraet.myprojekt))
        Return Fenster(Of F)()
    End Function

    Private Shared Function Tasten(ByVal station As Form) As List(Of klingeltaste)
        Return Ui.Run(Function() station.Controls.Find("Panel1", True)(0).Controls.OfType(Of klingeltaste).ToList())
    End Function

    Private Shared Sub Schliessen(ByVal station As Form)
        Ui.Run(Sub() station.Close())
    End Sub

    ''' <summary>Clicks a bell button as the mouse does and returns its ed.</summary>
    Private Shared Function Tasteneditor(Of E As dialog_ami2_klingeltaste)(ByVal taste As klingeltaste) As E
        Ui.Post(Sub()
                    Dim art = If(TypeOf taste Is klingeltaste_pet, "OnMouseClick", "OnClick")
                    Dim argument As Object = If(art = "OnClick", EventArgs.Empty, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
                    taste.GetType.GetMethod(art, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(taste, {argument})
                End Sub)
        Return Fenster(Of E)()
    End Function

    <Fact>
    Public Sub A_PES_count_list_writes_the_mode_byte_that_show_me_reads_back()
        Dim pes = Neu(Function(b) New OutdoorStation(b))
        Dim w = Oeffnen(Of dialog_pes)(pes)
        Assert.Equal(4, Tasten(w).Count)
        Auf(w, Sub() w.cbox_tasten.SelectedIndex = 1)
        Assert.Equal(6, Tasten(w).Count)
        Assert.Equal({6, 170, 85}, Ui.Run(Function() {124, 126, 127}.Select(Function(a) CInt(pes.o_stoarage.get_byte(0, a))).ToArray()))
        ' 20 buttons: no marker, as in the default image.
        Auf(w, Sub() w.cbox_tasten.SelectedIndex = 8)
        Schliessen(w)
        Assert.False(pes.is_visible)
        w = Oeffnen(Of dialog_pes)(pes)
        Assert.Equal(20, Tasten(w).Count)
        Auf(w, Sub() w.cbox_as.SelectedIndex = 5)
        Assert.Equal(5, Ui.Run(Function() pes.AS_Address))
        Schliessen(w)
    End Sub

    <Fact>
    Public Sub A_bell_button_editor_writes_serials_and_label_into_the_image()
        Dim pes = Neu(Function(b) New VpesDevice(b))
        Dim w = Oeffnen(Of dialog_pes)(pes)
        Dim taste = Tasten(w)(2)
        Dim ed = Tasteneditor(Of dialog_pes_klingel)(taste)
        Auf(ed, Sub()
                        ed.tb_seriennr1.Text = "12345"
                        ed.cbox_funktion2.SelectedIndex = 0
                        ed.tb_seriennr2.Text = "54321"
                        ed.tb_bezeichnung.Text = "Meier"
                    End Sub)
        Klick(ed.OK_Button)
        Assert.True(Warten(Function() Not ProjectTests.Hauptfenster().tastendialog))
        Ui.Run(Sub()
                   Assert.Equal("0000", pes.o_stoarage.get_bits(0, 18, 7, 4))
                   Assert.Equal(12345, Bin2Dec(pes.o_stoarage.get_bits(0, 18, 3, 20)))
                   Assert.Equal(54321, Bin2Dec(pes.o_stoarage.get_bits(0, 21, 3, 20)))
                   Assert.Equal("Meier", pes.myklingeltastenbezeichnungen(taste.myname))
                   Assert.Contains("Meier", taste.printMe())
                   Assert.False(taste.isclicked)
               End Sub)
        Schliessen(w)
    End Sub

    ''' <summary>A light button keeps the door call chosen for its second assignment.</summary>
    <Fact>
    Public Sub A_bell_button_editor_keeps_the_second_assignment_of_a_light_button()
        Dim pes = Neu(Function(b) New VpesDevice(b))
        Dim w = Oeffnen(Of dialog_pes)(pes)
        Dim ed = Tasteneditor(Of dialog_pes_klingel)(Tasten(w)(2))
        Auf(ed, Sub()
                        ed.cbox_funktion1.SelectedIndex = 1
                        ed.cbox_funktion2.SelectedIndex = 0
                        ed.tb_seriennr2.Text = "54321"
                    End Sub)
        Klick(ed.OK_Button)
        Assert.True(Warten(Function() Not ProjectTests.Hauptfenster().tastendialog))
        Ui.Run(Sub()
                   Assert.Equal("0001", pes.o_stoarage.get_bits(0, 18, 7, 4))
                   Assert.Equal("0000", pes.o_stoarage.get_bits(0, 21, 7, 4))
                   Assert.Equal(54321, Bin2Dec(pes.o_stoarage.get_bits(0, 21, 3, 20)))
               End Sub)
        Schliessen(w)
    End Sub

    <Fact>
    Public Sub A_PDS_choosing_a_PES_mode_reopens_as_PES()
        Dim pds = Neu(Function(b) New PdsStation(b), Sub(p) p.fw_version = 2624)
        Dim w = Oeffnen(Of dialog_pds)(pds)
        Assert.Single(Tasten(w))
        Auf(w, Sub() w.cbox_tasten.SelectedIndex = 2)
        Assert.Equal(3, Tasten(w).Count)
        Assert.Equal(3, Ui.Run(Function() pds.o_stoarage.get_byte(0, 124)))
        Auf(w, Sub() w.cbox_tasten.SelectedIndex = 4)
        Dim pes = Fenster(Of dialog_pes)()
        Assert.Equal(6, Tasten(pes).Count)
        Assert.True(Warten(Function() w.IsDisposed))
        Assert.IsType(Of OutdoorStation)(Ui.Run(Function() pds.myprojekt.geraeteliste("4711")))
        Schliessen(pes)
    End Sub

    <Fact>
    Public Sub A_PAK_and_a_PUK_keep_their_count_less_one_in_byte_124()
        Dim pak = Neu(Function(b) New PakOutdoorStation(b, 0))
        Dim w = Oeffnen(Of dialog_pak)(pak)
        Assert.Equal(8, Tasten(w).Count)
        Auf(w, Sub() w.cbox_tasten.SelectedIndex = 3)
        Assert.Equal(4, Ui.Run(Function() pak.o_stoarage.get_byte(0, 124)))
        Schliessen(w)
        Ui.Run(Sub() pak.display(pak.myprojekt))
        Assert.Equal(3, pak.tasten)
        Schliessen(Fenster(Of dialog_pak)())

        Dim puk = Neu(Function(b) New AvuKeypadDevice(b))
        Dim pukfenster = Oeffnen(Of dialog_puk)(puk)
        Assert.Equal(10, Tasten(pukfenster).Count)
        Schliessen(pukfenster)
    End Sub

    <Fact>
    Public Sub Stations_with_a_fixed_count_show_their_buttons()
        Assert.Equal(3, Tasten(Oeffnen(Of dialog_asx1300x)(Neu(Function(b) New asx1300x(b, 3)))).Count)
        Assert.Equal(2, Tasten(Oeffnen(Of dialog_belsavex_as)(Neu(Function(b) New BelsavexAsDevice(b, "BELSAVEX AS 2-8", 1)))).Count)
        Assert.Single(Tasten(Oeffnen(Of dialog_tkasi)(Neu(Function(b) New tkasi(b, "TKASLS914W")))))
        Assert.Empty(Tasten(Oeffnen(Of dialog_afp10000)(Neu(Function(b) New afp10000(b)))))
        For Each f In {GetType(dialog_asx1300x), GetType(dialog_belsavex_as), GetType(dialog_tkasi), GetType(dialog_afp10000)}
            Ui.Run(Sub() Application.OpenForms.Cast(Of Form).First(Function(o) o.GetType Is f).Close())
        Next
    End Sub

    Private Shared Function Knoten(ByVal knoten_liste As TreeNodeCollection, ByVal geraet As obdavio_device) As TreeNode
        For Each k As TreeNode In knoten_liste
            If k.Tag Is geraet Then Return k
            Dim gefunden = Knoten(k.Nodes, geraet)
            If gefunden IsNot Nothing Then Return gefunden
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub PET_with_fourteen_buttons_writes_row_seven_left_at_its_own_slot()
        Dim pes = Neu(Function(b) New OutdoorStation(b))
        Dim pet As New PetExtension(pes)
        Ui.Run(Sub() pes.childs.Add(pet))
        Ui.Run(Sub() pet.display(pes.myprojekt))
        Dim w = Fenster(Of dialog_pet)()
        Auf(w, Sub() w.cbox_pet.SelectedIndex = 1)
        Dim taste = Tasten(w).First(Function(t) t.myname = "Klingeltaste Nr. 7 links")
        Dim ed = Tasteneditor(Of dialog_pes_klingel)(taste)
        Auf(ed, Sub() ed.tb_seriennr1.Text = "777")
        Klick(ed.OK_Button)
        Assert.True(Warten(Function() Not ProjectTests.Hauptfenster().tastendialog))
        Assert.Equal(777, Ui.Run(Function() Bin2Dec(pet.o_stoarage.get_bits(0, 42, 3, 20))))
        Schliessen(w)
        Schliessen(Fenster(Of dialog_pes)())
    End Sub

    <Fact>
    Public Sub Extensions_of_a_station_open_after_it_and_their_buttons_open_the_editors()
        Dim pes = Neu(Function(b) New OutdoorStation(b))
        Dim haupt = ProjectTests.Hauptfenster()
        ' As the device context menu "Erweiterung hinzufügen" does it, on the station's tree node.
        Ui.Run(Sub()
                   pes.myprojekt.s_name = "Erweiterungen"
                   haupt.o_projektliste.Add(pes.myprojekt, "Erweiterungen")
                   haupt.UpdateTree(False)
                   haupt.TreeView1.SelectedNode = Knoten(haupt.TreeView1.Nodes, pes)
                   For Each eintrag In {haupt.PETToolStripMenuItem, haupt.TCKEToolStripMenuItem, haupt.PDTToolStripMenuItem, haupt.PUKToolStripMenuItem}
                       eintrag.PerformClick()
                   Next
               End Sub)
        Dim pet As PetExtension = pes.childs(1), tcke As TckeExtension = pes.childs(2)
        ' "Auslesen" on an extension not read yet (as the bus scan finds one) opens it, after its
        ' station, in its project.
        Ui.Run(Sub()
                   pet.o_stoarage.b_selected = False
                   haupt.TreeView1.SelectedNode = Knoten(haupt.TreeView1.Nodes, pet)
                   haupt.AuslesenToolStripMenuItem.PerformClick()
                   pet.o_stoarage.b_selected = True
               End Sub)
        Assert.True(pet.is_visible And pet.myprojekt Is pes.myprojekt)
        For Each erw As obdavio_device In pes.childs
            Ui.Run(Sub() erw.display(pes.myprojekt))
        Next
        Dim station = Fenster(Of dialog_pes)()
        Fenster(Of dialog_pdt)()
        Fenster(Of dialog_pukerw)()
        Dim petfenster = Fenster(Of dialog_pet)()
        Dim ed = Tasteneditor(Of dialog_pes_klingel)(Tasten(petfenster)(0))
        Auf(ed, Sub() ed.tb_seriennr1.Text = "777")
        Klick(ed.OK_Button)
        Assert.True(Warten(Function() Not ProjectTests.Hauptfenster().tastendialog))
        Assert.Equal(777, Ui.Run(Function() Bin2Dec(pet.o_stoarage.get_bits(0, 0, 3, 20))))

        ' A TCKE slot is 3 bytes: its ed leaves the next button's byte alone.
        Dim tckefenster = Fenster(Of dialog_tcke)()
        Ui.Run(Sub() tcke.o_stoarage.set_byte(0, 75, &H1F))
        Dim tckeeditor = Tasteneditor(Of dialog_pak_klingel)(Tasten(tckefenster)(0))
        Assert.False(tckeeditor.cbox_funktion2.Enabled)
        Auf(tckeeditor, Sub() tckeeditor.tb_seriennr1.Text = "99")
        Klick(tckeeditor.OK_Button)
        Assert.True(Warten(Function() Not ProjectTests.Hauptfenster().tastendialog))
        Assert.Equal(99, Ui.Run(Function() Bin2Dec(tcke.o_stoarage.get_bits(0, 72, 3, 20))))
        Assert.Equal(&H1F, CInt(Ui.Run(Function() tcke.o_stoarage.get_byte(0, 75))))
        ' A PET/04 has its own serial; attached to the station it opens the same way.
        Dim pet04 = Neu(Function(b) New Pet04Device(pes, b))
        Ui.Run(Sub() pet04.display(pes.myprojekt))
        Dim pet04editor = Tasteneditor(Of dialog_pes_klingel)(Tasten(Fenster(Of dialog_pet04)())(0))
        Klick(pet04editor.Cancel_Button)
        Assert.True(Warten(Function() Not ProjectTests.Hauptfenster().tastendialog))
        Schliessen(station)
        For Each f In Ui.Run(Function() Application.OpenForms.Cast(Of Form).Where(Function(o) o.MdiParent IsNot Nothing).ToList())
            Schliessen(f)
        Next
    End Sub

End Class
