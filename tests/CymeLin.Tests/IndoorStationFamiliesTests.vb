Imports CymeLin

''' <summary>
''' The indoor-station windows of the Ecoos, IMM, ISH3030 and ISW5x10 families: devices added
''' offline through dialog_add_device open their window, a change reaches the memory image and
''' survives saving and reopening the project (its BinaryFormatter copy).
''' </summary>
Public Class IndoorStationFamiliesTests

    ''' <summary>A new project as opening one adds it, with the given devices added offline.</summary>
    Private Shared Function Projekt(ByVal name As String, ByVal ParamArray geraete As String()) As obdavio_project
        ' The main window has to be shown in demo mode before any project is added, because the
        ' project goes into its project list and tree.
        Dim haupt = ProjectTests.Hauptfenster()
        Return Ui.Run(Function()
                          Dim p As New obdavio_project(name, "")
                          ' The project is registered under its name first, because each
                          ' dialog_add_device below picks its project from lb_projekt by that same
                          ' name.
                          haupt.o_projektliste.Add(p, name)
                          haupt.UpdateTree()
                          ' Serials follow the order of the models: the i-th model gets 1001 + i.
                          ' So in the ISW5x10 test "IVW511x", at index 1, becomes device 1002, and
                          ' the tests address each device by that number.
                          For i = 0 To geraete.Length - 1
                              Dim dialog As New dialog_add_device
                              dialog.Show()
                              dialog.lb_projekt.SelectedItem = name
                              ' The model text is added to ListBox2 and then selected, so the
                              ' dialog takes exactly this model whatever its own list offers.
                              dialog.ListBox2.Items.Add(geraete(i))
                              dialog.ListBox2.SelectedItem = geraete(i)
                              dialog.Seriennummer1.Text = CStr(1001 + i)
                              ' OK_Button does the adding the way a user's click does; the loop
                              ' goes on only after that click's handler has returned.
                              dialog.OK_Button.PerformClick()
                          Next
                          Return p
                      End Function)
    End Function

    ''' <summary>Opens the device's window and returns it.</summary>
    Private Shared Function Oeffnen(Of T As Form)(ByVal p As obdavio_project, ByVal sn As Integer) As T
        Return Ui.Run(Function()
                          ' geraeteliste is keyed by the serial as text, matching the CStr(1001 +
                          ' i) used when the device was added.
                          Dim geraet As obdavio_device = p.geraeteliste(CStr(sn))
                          geraet.display(p)
                          ' The model name is the failure message, so a model whose window did not
                          ' open is named in the test output.
                          Assert.True(geraet.is_visible, geraet.s_name)
                          ' The cast fails when the window is of another class, so each call also
                          ' checks which window class the model opens.
                          Return CType(geraet.myfenster, T)
                      End Function)
    End Function

    ''' <summary>
    ''' Reads one byte of the device's memory image on the UI thread. seite selects the image page
    ''' and defaults to 0; the IMM test reads module 1 from page 1.
    ''' </summary>
    Private Shared Function Byte_(ByVal p As obdavio_project, ByVal sn As Integer, ByVal adresse As Integer, Optional ByVal seite As Short = 0) As Byte
        Return Ui.Run(Function() CType(p.geraeteliste(CStr(sn)), obdavio_device).o_stoarage.get_byte(seite, adresse))
    End Function

    ''' <summary>
    ''' Clone gives the project as saving would write it and read it back, so a window opened on the
    ''' result shows only what reached the image.
    ''' </summary>
    Private Shared Function Wieder(ByVal p As obdavio_project) As obdavio_project
        Return Ui.Run(Function() CType(p.Clone(), obdavio_project))
    End Function

    ''' <summary>Clicks a drawn key as the mouse does.</summary>
    Private Shared Sub Taste_klicken(ByVal taste As Control)
        ' OnClick is protected, so it is called through reflection. The call is posted rather than
        ' run so the test thread does not wait on the handler and can then look for the editor it
        ' opens.
        Ui.Post(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(taste, {EventArgs.Empty}))
    End Sub

    ''' <summary>Sets the programmable key through dialog_ecoos_taste to a function with a serial number.</summary>
    Private Shared Sub Taste_belegen(ByVal taste As Control, ByVal funktion As Integer, ByVal sn As String)
        Taste_klicken(taste)
        ' Fenster waits for the editor window that the click opened, so the click must come first.
        Dim editor = Fenster(Of dialog_ecoos_taste)()
        Auf(editor, Sub()
                        editor.ComboBox1.SelectedIndex = funktion
                        editor.Seriennummer1.Text = sn
                    End Sub)
        Klick(editor.OK_Button)
        ' The test goes on only once the editor has closed after OK, so the image is read after
        ' the editor has written to it.
        Assert.True(Warten(Function() Not editor.Visible))
    End Sub

    <Fact>
    Public Sub Ecoos_key_editor_writes_the_function_and_it_survives_reopening()
        ' Four devices get serials 1001 to 1004; only 1001 is edited, the others are just opened.
        Dim p = Projekt("Ecoos", "IVW2210 (Ecoos)", "IVW2211 (Ecoos)", "IVW2212 (Ecoos)", "IVW2210-GFA (Ecoos)")
        For sn = 1002 To 1004
            ' The loop variable is copied so that the lambda captures this iteration's value.
            Dim nummer = sn
            Ui.Run(Sub() Oeffnen(Of dialog_ecoos)(p, nummer).Close())
        Next
        Dim fenster = Oeffnen(Of dialog_ecoos)(p, 1001)
        ' skytasten(1) is the key the printMe text below calls "Taste 1".
        Dim taste As dialog_ecoos.ecoostaste = Ui.Run(Function() fenster.skytasten(1))
        Taste_belegen(taste, 3, "4711")
        ' Internruf is index 3 of the 2-bit field at 13/5; the serial number fills 20 bits from 3/3.
        Assert.Equal(&H30, Byte_(p, 1001, 13))
        Assert.Equal("Taste 1: Internruf SN: 4711", Ui.Run(Function() taste.printMe()))
        Ui.Run(Sub() fenster.Close())
        ' The window is opened on the clone, so the key text is read back from the copied image
        ' and not from the first window's state.
        Dim zweites = Oeffnen(Of dialog_ecoos)(Wieder(p), 1001)
        Assert.Equal("Taste 1: Internruf SN: 4711", Ui.Run(Function() CType(zweites.skytasten(1), dialog_ecoos.ecoostaste).printMe()))
        Ui.Run(Sub() zweites.Close())
    End Sub

    <Fact>
    Public Sub Cai2000_key_takes_an_OSD_function()
        Dim p = Projekt("CAI2000", "CAI2000")
        Dim fenster = Oeffnen(Of dialog_cai2000)(p, 1001)
        Dim taste As dialog_cai2000.cai2000taste = Ui.Run(Function() fenster.skytasten(1))
        ' Function index 5 takes "0" as its serial.
        Taste_belegen(taste, 5, "0")
        ' All four upper bits of byte 13 are set for this function.
        Assert.Equal(&HF0, Byte_(p, 1001, 13))
        Assert.Equal("Taste 1: Internruf OSD Menü", Ui.Run(Function() taste.printMe()))
        Ui.Run(Sub() fenster.Close())
    End Sub

    <Fact>
    Public Sub Ish3030_family_opens_keeps_a_tone_and_teaches_sensors_only_online()
        ' Eight models get serials 1001 to 1008; 1002 to 1008 only have to open as dialog_ish3030.
        Dim p = Projekt("ISH3030", "ISH3030", "ISW3030", "ISH3230", "ISW3230", "ISH3130", "ISW3130", "ISW3330", "ISH3022")
        For nummer = 1002 To 1008
            Dim sn = nummer
            Ui.Run(Sub() Oeffnen(Of dialog_ish3030)(p, sn).Close())
        Next
        Dim fenster = Oeffnen(Of dialog_ish3030)(p, 1001)
        ' Index 12 is binary 1100, and the asserted &HC0 is that value in the upper four bits of
        ' byte 9 with the lower bits zero.
        Ui.Run(Sub() fenster.cbox_ertruf.SelectedIndex = 12)
        Assert.Equal(&HC0, Byte_(p, 1001, 9))
        Klick(fenster.Testmodus)
        ' Offline the test mode is refused with a message box; Antworten answers it with OK, and
        ' its text must carry the online-only notice.
        Assert.Contains("nur im Online-Modus", Antworten("OK"))
        Ui.Run(Sub() fenster.Close())
        Dim zweites = Oeffnen(Of dialog_ish3030)(Wieder(p), 1001)
        ' The reopened window on the clone must select index 12 again from byte 9.
        Assert.Equal(12, Ui.Run(Function() zweites.cbox_ertruf.SelectedIndex))
        Ui.Run(Sub() zweites.Close())
    End Sub

    <Fact>
    Public Sub Isw5x10_models_open_and_the_DSGVO_lock_reaches_the_image()
        Dim modelle = {"ISW5010", "IVW511x", "IVW521x", "ISW5020", "ISW5031 (ISW5030)", "ISW5033", "ISW6031", "ISW7010",
                       "IVW7510", "ISH7010", "IVH7510", "ISW6010", "IVW6511", "ISW7030", "ISW7020", "IVW7520"}
        ' Sixteen models take serials 1001 to 1016 in the order of modelle.
        Dim p = Projekt("ISW5x10", modelle)
        For nummer = 1001 To 1016
            Dim sn = nummer
            Ui.Run(Sub()
                       Dim fenster = Oeffnen(Of dialog_isw5x10)(p, sn)
                       ' Only the windows of 1002 and 1003, the IVW511x and IVW521x models, show
                       ' the DSGVO box.
                       Assert.Equal(sn = 1002 Or sn = 1003, fenster.cb_dsgvo.Visible)
                       fenster.Close()
                   End Sub)
        Next
        Dim ivw = Oeffnen(Of dialog_isw5x10)(p, 1002)
        Ui.Run(Sub()
                   ivw.cb_dsgvo.Checked = True
                   ivw.cbox_asruf.SelectedIndex = 2
                   ' The window is closed before byte 23 is read, so the check also covers changes
                   ' that are only written when the window closes.
                   ivw.Close()
               End Sub)
        ' Byte 23 of device 1002 is &H80: only its top bit is set.
        Assert.Equal(&H80, Byte_(p, 1002, 23))
        Dim zweites = Oeffnen(Of dialog_isw5x10)(Wieder(p), 1002)
        Ui.Run(Sub()
                   Assert.True(zweites.cb_dsgvo.Checked)
                   ' Both the DSGVO box and the ring tone index come back from the clone's image.
                   Assert.Equal(2, zweites.cbox_asruf.SelectedIndex)
                   zweites.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Imm_module_key_editor_writes_the_function_and_it_survives_reopening()
        Dim typen = {"IMM1000", "IMM1100", "IMM1110", "IMM1300", "IMM1310", "IMM1500", "IMM2100", "IMM2110", "IMM2300",
                     "IMM2310", "IMM2500", "ISW4100", "CAI1000", "CAI1100", "CAI1200", "CAI2100", "CAI2200"}
        ' Key modules 1 to 3 in each type's module code (sides).
        Dim modulzahl = {0, 1, 2, 0, 1, 0, 1, 2, 0, 1, 0, 0, 0, 1, 2, 0, 1}
        ' The seventeen types get serials 1001 to 1017, so modulzahl(sn - 1001) is the tab count
        ' expected for each serial.
        Dim p = Projekt("IMM", typen)
        For nummer = 1001 To 1017
            Dim sn = nummer
            Ui.Run(Sub()
                       Dim fenster = Oeffnen(Of dialog_imm)(p, sn)
                       ' Each key module is one tab page, so types without modules open with no
                       ' tab at all.
                       Assert.Equal(modulzahl(sn - 1001), fenster.TabControl1.TabPages.Count)
                       fenster.Close()
                   End Sub)
        Next
        Dim imm = Oeffnen(Of dialog_imm)(p, 1002)
        ' Control 2 of the first tab is the key that printMe later calls "Taste 3".
        Dim taste As dialog_imm.immtaste = Ui.Run(Function() imm.TabControl1.TabPages(0).Controls(2))
        ' After this click the editor is looked up with Fenster, which waits for it.
        Taste_klicken(taste)
        Dim editor = Fenster(Of dialog_imm_taste)()
        Auf(editor, Sub()
                        editor.cbox_funktion.SelectedIndex = 1
                        editor.sn_feld.Text = "4711"
                    End Sub)
        Klick(editor.OK_Button)
        Assert.True(Warten(Function() Not editor.Visible))
        ' Key 3 of module 1: slot at byte 16, function 0001 and serial number 4711 = 0x01267.
        Assert.Equal(&H10, Byte_(p, 1002, 16, 1))
        Assert.Equal(&H67, Byte_(p, 1002, 18, 1))
        Ui.Run(Sub() imm.Close())
        Dim zweites = Oeffnen(Of dialog_imm)(Wieder(p), 1002)
        ' The key text is rebuilt from the clone's image, so function and serial have to survive
        ' the copy.
        Assert.Equal("Taste 3: Kommunikation Innensprechstelle Seriennummer: 4711",
                     Ui.Run(Function() CType(zweites.TabControl1.TabPages(0).Controls(2), dialog_imm.immtaste).printMe()))
        Ui.Run(Sub() zweites.Close())
    End Sub

    <Fact>
    Public Sub Sky_and_Skyline_open_load_once_and_keep_a_tone()
        ' Serials 1001 and 1002 are the two Sky models, 1003 and 1004 the Skyline plus ones.
        Dim p = Projekt("Sky", "IVW2220 (Sky)", "IVW2221 (Sky)", "IVW3011 (Skyline plus)", "IVW3012 (Skyline plus)")
        For nummer = 1001 To 1004
            Dim sn = nummer
            ' The cast to dialog_sky has to succeed for the Skyline models too, which the test
            ' later opens as dialog_skyline.
            Dim fenster = Oeffnen(Of dialog_sky)(p, sn)
            Ui.Run(Sub()
                       ' A second run of the load would add a second "wie AS=0".
                       Assert.Equal(14, fenster.cbox_as2ruf.Items.Count)
                       ' Sky windows have 2 keys and Skyline windows 7.
                       Assert.Equal(If(sn < 1003, 2, 7), fenster.skytasten.Count)
                       Assert.Equal(sn > 1002, fenster.gb_led.Visible)
                       ' The image status "a" is asserted for each window opened this way.
                       Assert.Equal("a"c, fenster.myowner.o_stoarage.Status)
                       fenster.cbox_intruf.SelectedIndex = 5
                       fenster.cbox_as2ruf.SelectedIndex = 13
                       fenster.Close()
                   End Sub)
            ' Intercom index 5 is binary 0101, which shows as &H50 in the upper bits of byte 6;
            ' byte 12 holds the AS2 tone.
            Assert.Equal(&H50, Byte_(p, sn, 6))
            Assert.Equal(&HF0, Byte_(p, sn, 12))
        Next
        ' Device 1003 reopened on the clone checks the Skyline path of reading both tones back.
        Dim fenster2 = Oeffnen(Of dialog_skyline)(Wieder(p), 1003)
        Ui.Run(Sub()
                   Assert.Equal(5, fenster2.cbox_intruf.SelectedIndex)
                   Assert.Equal(13, fenster2.cbox_as2ruf.SelectedIndex)
                   fenster2.Close()
               End Sub)
    End Sub

End Class
