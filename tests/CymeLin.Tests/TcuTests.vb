Imports CymeLin

''' <summary>Windows of the TCU, TCU3/TCU4 and IRIS outdoor stations and their TCKE3 modules.</summary>
Public Class TcuTests

    ''' <summary>A project in the main window with one device, added the way dialog_add_device does.</summary>
    Private Shared Function Geraet(Of T As obdavio_device)(ByVal neu As Func(Of obdavio_device, T), Optional ByVal vorher As Action(Of T) = Nothing) As T
        ' Each call adds a new project named "Test" plus the current project count, with one
        ' device of serial 4660.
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
                          ' vorher runs after standard(), so its changes come after the defaults
                          ' and before display opens the window on the image.
                          If vorher IsNot Nothing Then vorher(g)
                          ' The tree is rebuilt before display, so the new device has its node
                          ' when its window opens.
                          haupt.UpdateTree(False)
                          g.display(projekt)
                          Return g
                      End Function)
    End Function

    Private Shared Sub Schliessen(ByVal g As obdavio_device)
        Ui.Run(Sub() g.myfenster.Close())
        ' Closing the window must clear is_visible, or later display calls would see the device as
        ' open.
        Assert.False(g.is_visible)
    End Sub

    ''' <summary>Runs the camera stand-in of stubs/camera on a free local port while the test acts.</summary>
    Private Shared Sub MitKamera(ByVal test As Action(Of Integer))
        ' Port 0 makes the system pick a free port; the listener is stopped again so the camera
        ' program can bind that port.
        Dim frei As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        frei.Start()
        Dim port = CType(frei.LocalEndpoint, Net.IPEndPoint).Port
        frei.Stop()
        Dim ordner = IO.Path.Combine(Wurzel, "stubs", "camera")
        ' The camera program in stubs/camera is built first and waited for, so the next line
        ' starts an existing camera.exe.
        Process.Start(New ProcessStartInfo("dotnet", "build """ & ordner & """ -nologo -v q") With {.UseShellExecute = False}).WaitForExit()
        ' Started with mono, taking the port and 60 as arguments; its output is redirected so the
        ' test can wait for its first line.
        Dim prozess = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(ordner, "bin", "Debug", "net48", "camera.exe") & """ " & port & " 60") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' The first output line means the camera is ready; Nothing would mean the program
            ' ended before writing one.
            Assert.NotNull(prozess.StandardOutput.ReadLine())
            test(port)
        Finally
            ' The camera process is killed even when the test action fails, so it does not keep
            ' the port.
            If Not prozess.HasExited Then prozess.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub The_decoder_raises_each_camera_frame_as_a_bitmap()
        MitKamera(Sub(port)
                    Dim decoder As New MjpegProcessor.MjpegDecoder
                    Dim bilder As New List(Of Drawing.Bitmap)
                    ' Frames may come in on another thread than the test's, so the list is locked
                    ' for each add.
                    AddHandler decoder.FrameReady, Sub(s, e)
                                                       SyncLock bilder
                                                           bilder.Add(e.Bitmap)
                                                       End SyncLock
                                                   End Sub
                    decoder.ParseStream(New Uri("http://127.0.0.1:" & port & "/stream"))
                    ' Two frames are waited for, with a limit of 60, so two different frames can
                    ' be compared.
                    Assert.True(Warten(Function() bilder.Count >= 2, 60))
                    decoder.StopStream()
                    ' The first frame is 320 pixels wide.
                    Assert.Equal(320, bilder(0).Width)
                    ' The stand-in changes the colour with every frame.
                    Assert.NotEqual(bilder(0).GetPixel(2, 2), bilder(1).GetPixel(2, 2))
                  End Sub)
    End Sub

    <Fact>
    Public Sub FBI4500_camera_preset_window_shows_the_camera_stream()
        MitKamera(Sub(port)
                    Dim fbi = Geraet(Function(d) New Fbi4500Device(d))
                    ' dialog_fbi4500 opens it only online; the stream itself comes over IP.
                    Dim preset = Ui.Run(Function() New dialog_preset With {.myowner = fbi})
                    ' ShowDialog blocks, so it is posted, and the test waits until the window is
                    ' visible.
                    Ui.Post(Sub() preset.ShowDialog())
                    Assert.True(Warten(Function() preset.Visible))
                    Auf(preset, Sub()
                                    preset.FbiToggleButton.PerformClick()
                                    preset.IpOctet1Box.Text = "127"
                                    preset.IpOctet2Box.Text = "0"
                                    preset.IpOctet3Box.Text = "0"
                                    preset.IpOctet4Box.Text = "1"
                                    preset.tb_port.Text = port
                                    preset.b_videostreamer_laden.PerformClick()
                                End Sub)
                    ' PictureBox1 is read through Invoke on the window's thread, until the stream
                    ' has set a background image.
                    Assert.True(Warten(Function() preset.Invoke(Function() preset.PictureBox1.BackgroundImage IsNot Nothing), 60))
                    Auf(preset, Sub() preset.Close())
                    Schliessen(fbi)
                  End Sub)
    End Sub

    <Fact>
    Public Sub FBI4500_camera_preset_window_stays_open_when_a_port_above_65535_is_loaded()
        Dim fbi = Geraet(Function(d) New Fbi4500Device(d))
        Dim preset = Ui.Run(Function() New dialog_preset With {.myowner = fbi})
        Ui.Post(Sub() preset.ShowDialog())
        Assert.True(Warten(Function() preset.Visible))
        Auf(preset, Sub()
                        preset.FbiToggleButton.PerformClick()
                        ' 70000 is above the largest TCP port, 65535.
                        preset.tb_port.Text = "70000"
                        preset.b_videostreamer_laden.PerformClick()
                    End Sub)
        ' The window must still be open after trying to load that port.
        Assert.True(preset.Invoke(Function() preset.Visible))
        Auf(preset, Sub() preset.Close())
        Schliessen(fbi)
    End Sub

    <Fact>
    Public Sub CAE2002_opens_the_IRIS_preset_window_which_shows_the_camera_stream()
        MitKamera(Sub(port)
                    Dim cae = Geraet(Function(d) New iris(d, "CAE2002"))
                    ' After standard() the IRIS CAE2002 image holds 1 in byte 7.
                    Assert.Equal(1, cae.o_stoarage.get_byte(0, 7))
                    Dim dialog = Fenster(Of dialog_iris)()
                    Klick(dialog.b_preset)
                    Dim preset = Fenster(Of dialog_iris_preset)()
                    ' The window waits seven seconds for the camera before it can be used.
                    Assert.True(Warten(Function() Not preset.Invoke(Function() preset.SplitContainer1.Enabled)))
                    Assert.True(Warten(Function() preset.Invoke(Function() preset.SplitContainer1.Enabled)))
                    Auf(preset, Sub()
                                    preset.B_fbi6110.PerformClick()
                                    preset.tb_ip1.Text = "127"
                                    preset.tb_ip4.Text = "1"
                                    preset.tb_port.Text = port
                                    preset.b_videostreamer_laden.PerformClick()
                                End Sub)
                    Assert.True(Warten(Function() preset.Invoke(Function() preset.PictureBox1.BackgroundImage IsNot Nothing), 60))
                    Auf(preset, Sub() preset.Close())
                    Schliessen(cae)
                  End Sub)
    End Sub

    <Fact>
    Public Sub TCU2_shows_its_buttons_from_the_image_and_its_TCKE_extension_opens()
        ' Door call to serial 12345 in the slot of button <1;5>, bytes 72..74.
        Dim tcu = Geraet(Function(d) New tcu(d), Sub(t)
                                                      t.o_stoarage.set_byte(0, 73, &H30)
                                                      t.o_stoarage.set_byte(0, 74, &H39)
                                                  End Sub)
        Dim dialog = Fenster(Of dialog_tcu)()
        Dim tasten = Ui.Run(Function() dialog.Panel1.Controls.OfType(Of klingeltaste).ToList())
        ' The TCU2 window draws 32 bell keys.
        Assert.Equal(32, tasten.Count)
        ' The key whose myname ends in "<1;5>" reads its serial from bytes 72 to 74.
        Dim erste = Ui.Run(Function() tasten.First(Function(t) t.myname.EndsWith("<1;5>")).printMe())
        Assert.Contains("12345", erste)

        ' The extension is added to the TCU's childs before it is displayed in the TCU's project.
        Dim tcke As New TckeExtension(tcu)
        tcu.childs.Add(tcke)
        Ui.Run(Sub() tcke.display(tcu.myprojekt))
        Fenster(Of dialog_tcke)()
        Schliessen(tcke)
        Schliessen(tcu)
    End Sub

    <Fact>
    Public Sub FVU1401_camera_order_steps_list_the_cameras_by_name_and_store_the_choice()
        Dim fvu = Geraet(Function(d) New FvuUnit(d))
        Dim dialog = Fenster(Of dialog_fvu1401)()
        ' 64 plus 256 step controls, 320 in all.
        Assert.Equal(64 + 256, dialog.stepcontrols.Count)
        Dim schritt2 As CameraSelector = dialog.stepcontrols(2)
        Ui.Run(Sub()
                   fvu.kameranames(5, 1) = "Eingang Hof"
                   ' reset reloads the camera list, so the new name set just before shows up in
                   ' the box.
                   schritt2.reset()
                   schritt2.cb_kamera.SelectedIndex = 5
               End Sub)
        Assert.Equal("Eingang Hof", Ui.Run(Function() schritt2.cb_kamera.Text))
        ' Step 2 of the global order is byte 81; the last entry empties the step.
        Assert.Equal(5, fvu.o_stoarage.get_byte(0, 81))
        Ui.Run(Sub() schritt2.cb_kamera.SelectedIndex = 64)
        ' Index 64 writes &HFF.
        Assert.Equal(&HFF, fvu.o_stoarage.get_byte(0, 81))
        Schliessen(fvu)
    End Sub

    <Fact>
    Public Sub ASI12000_module_window_starts_the_button_test_through_the_station_window()
        Dim asi = Geraet(Function(d) New Tcu4OutdoorStation(d, False))
        Dim dialog = Fenster(Of dialog_tcu4)()
        ' Choosing module index 1 gives the station one module, read next as childs(1).
        Ui.Run(Sub() dialog.cbox_module.SelectedIndex = 1)
        Dim modul As tcke3 = Ui.Run(Function() asi.childs(1))
        Ui.Run(Sub() modul.display(asi.myprojekt))
        Dim tcke = Fenster(Of dialog_tcke3)()
        ' The button that takes over a TCU2's image is hidden in the ASI12000 module.
        Assert.False(tcke.b_tcu2uebernehmen.Visible)
        ' Offline the station window refuses the test mode.
        Klick(tcke.Testmodus)
        Assert.Contains("Online-Modus", Antworten("OK"))
        Schliessen(modul)
        Schliessen(asi)
    End Sub

    <Fact>
    Public Sub ASI11000_sets_its_module_count_and_a_module_opens_its_window()
        Dim asi = Geraet(Function(d) New TcuDevice(d, False, False))
        Dim dialog = Fenster(Of dialog_tcu3)()
        Assert.True(dialog.cbox_module.Enabled)
        ' Index 2 gives two modules, and the image's sides follow with 2.
        Ui.Run(Sub() dialog.cbox_module.SelectedIndex = 2)
        Assert.Equal(2, asi.childs.Count)
        Assert.Equal(2S, asi.o_stoarage.sides)

        ' childs has a count of 2 and childs(2) is read here, so childs is counted from 1.
        Dim modul As tcke3 = Ui.Run(Function() asi.childs(2))
        Ui.Run(Sub() modul.display(asi.myprojekt))
        Dim tcke = Fenster(Of dialog_tcke3)()
        ' The module window has 32 bell keys, like the TCU2 it can take over.
        Assert.Equal(32, tcke.klingeltasten.Count)
        Assert.True(tcke.b_tcu2uebernehmen.Visible)
        ' Taking over a TCU2's image reads it from the bus; offline nothing is written.
        Klick(tcke.b_tcu2uebernehmen)
        Assert.Contains("Online-Modus", Antworten("OK"))
        ' Byte 3 of image page 2 stays 0, so the refused takeover wrote nothing into the module's
        ' page.
        Assert.Equal(0, asi.o_stoarage.get_byte(2, 3))
        Schliessen(modul)
        Schliessen(asi)
    End Sub

End Class
