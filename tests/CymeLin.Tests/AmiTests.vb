Imports CymeLin

''' <summary>The windows of the AMI family, the PES-Pro (W2), the ADX5 and the DCS263111.</summary>
Public Class AmiTests

    Private Shared nummer As Integer = 0

    ''' <summary>
    ''' Adds a device to a new project the way dialog_add_device does and opens its window as a
    ''' double-click in the tree does.
    ''' </summary>
    Private Shared Function Oeffnen(Of T As obdavio_device)(ByVal neu As Func(Of obdavio_device, T)) As T
        Dim haupt = ProjectTests.Hauptfenster()
        Return Ui.Run(Function()
                          nummer += 1
                          Dim projekt As New obdavio_project("AMI-Test " & nummer, "default")
                          haupt.o_projektliste.Add(projekt, projekt.s_name)
                          Dim geraet = neu(New obdavio_device)
                          projekt.geraeteliste.Add(geraet, CStr(4000 + nummer))
                          geraet.standard()
                          geraet.serialnumber = CStr(4000 + nummer)
                          geraet.o_stoarage.Status = "a"c
                          geraet.erkannt = True
                          haupt.UpdateTree(False)
                          geraet.display(projekt)
                          Return geraet
                      End Function)
    End Function

    ''' <summary>The device as it comes back from a saved project (same BinaryFormatter round trip).</summary>
    Private Shared Function Gespeichert(Of T As obdavio_device)(ByVal geraet As T) As T
        Dim kopie = CType(geraet.myprojekt.Clone(), obdavio_project)
        Return CType(kopie.geraeteliste(geraet.serialnumber), T)
    End Function

    Private Shared Sub Schliessen(ByVal geraet As obdavio_device)
        Ui.Run(Sub() geraet.myfenster.Close())
        Assert.False(geraet.is_visible)
    End Sub

    <Fact>
    Public Sub Ami11400_window_writes_the_as_address()
        Dim modul = Oeffnen(Function(d) New ami11400(d))
        Dim fenster = CType(modul.myfenster, dialog_ami11400)
        Ui.Run(Sub() fenster.cbox_as.SelectedIndex = 5)
        Assert.Equal(5, CInt(modul.o_stoarage.get_byte(0, "32")))
        Assert.Equal("e"c, modul.o_stoarage.Status)
        Assert.Equal(5, CInt(Gespeichert(modul).o_stoarage.get_byte(0, "32")))
        Schliessen(modul)
    End Sub

End Class
