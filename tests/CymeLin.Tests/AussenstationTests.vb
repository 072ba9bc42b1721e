Imports CymeLin

''' <summary>Windows of the TCU, TCU3/TCU4 and IRIS outdoor stations and their TCKE3 modules.</summary>
Public Class AussenstationTests

    ''' <summary>A project in the main window with one device, added the way dialog_add_device does.</summary>
    Private Shared Function Geraet(Of T As obdavio_device)(ByVal neu As Func(Of obdavio_device, T)) As T
        Dim haupt = ProjectTests.Hauptfenster()
        Return Ui.Run(Function()
                          Dim name = "Test" & haupt.o_projektliste.Count
                          Dim projekt As New obdavio_project(name, "")
                          haupt.o_projektliste.Add(projekt, name)
                          Dim basis As New obdavio_device
                          basis.serialnumber = "4660"
                          Dim g = neu(basis)
                          projekt.geraeteliste.Add(g, basis.serialnumber)
                          g.standard()
                          g.erkannt = True
                          haupt.UpdateTree(False)
                          g.display(projekt)
                          Return g
                      End Function)
    End Function

    Private Shared Sub Schliessen(ByVal g As obdavio_device)
        Ui.Run(Sub() g.myfenster.Close())
        Assert.False(g.is_visible)
    End Sub

    <Fact>
    Public Sub ASI11000_sets_its_module_count_and_a_module_opens_its_window()
        Dim asi = Geraet(Function(d) New TcuDevice(d, False, False))
        Dim dialog = Fenster(Of dialog_tcu3)()
        Assert.True(dialog.cbox_module.Enabled)
        Ui.Run(Sub() dialog.cbox_module.SelectedIndex = 2)
        Assert.Equal(2, asi.childs.Count)
        Assert.Equal(2S, asi.o_stoarage.sides)

        Dim modul As tcke3 = Ui.Run(Function() asi.childs(2))
        Ui.Run(Sub() modul.display(asi.myprojekt))
        Dim tcke = Fenster(Of dialog_tcke3)()
        Assert.Equal(32, tcke.klingeltasten.Count)
        Assert.True(tcke.b_tcu2uebernehmen.Visible)
        Schliessen(modul)
        Schliessen(asi)
    End Sub

End Class
