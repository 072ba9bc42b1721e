Imports CymeLin

''' <summary>The windows of the AMI family, the PES-Pro (W2), the ADX5 and the DCS263111.</summary>
Public Class AmiTests

    ''' <summary>
    ''' Shared counter that keeps project names and serial numbers distinct between tests: Oeffnen
    ''' builds serials as 4000 + nummer, and Station_mit_Display gives its display module 6000 +
    ''' nummer.
    ''' </summary>
    Private Shared nummer As Integer = 0

    ''' <summary>
    ''' Adds a device to a new project the way dialog_add_device does and opens its window as a
    ''' double-click in the tree does.
    ''' </summary>
    Private Shared Function Oeffnen(Of T As obdavio_device)(ByVal neu As Func(Of obdavio_device, T), Optional ByVal projekt As obdavio_project = Nothing) As T
        ' The main window is fetched before Ui.Run. The lambda then uses haupt to hold the new
        ' project and to refresh the tree.
        Dim haupt = ProjectTests.Hauptfenster()
        Return Ui.Run(Function()
                          ' It is incremented inside the UI call, so the project name and the
                          ' device serial of one call share the same number. For example, the
                          ' third call gives "AMI-Test 3" and serial "4003".
                          nummer += 1
                          If projekt Is Nothing Then
                              projekt = New obdavio_project("AMI-Test " & nummer, "default")
                              haupt.o_projektliste.Add(projekt, projekt.s_name)
                          End If
                          ' The factory wraps a fresh obdavio_device and returns the typed module,
                          ' which is also the value the caller gets back.
                          Dim geraet = neu(New obdavio_device)
                          projekt.geraeteliste.Add(geraet, CStr(4000 + nummer))
                          geraet.standard()
                          geraet.serialnumber = CStr(4000 + nummer)
                          ' The status starts at 'a' so that a later change to 'e' after an edit
                          ' in the window can be seen.
                          geraet.o_stoarage.Status = "a"c
                          geraet.erkannt = True
                          haupt.UpdateTree(False)
                          ' display opens the device window and sets myfenster, which every test
                          ' then casts to its own dialog type.
                          geraet.display(projekt)
                          Return geraet
                      End Function)
    End Function

    ''' <summary>The device as it comes back from a saved project (same BinaryFormatter round trip).</summary>
    Private Shared Function Gespeichert(Of T As obdavio_device)(ByVal geraet As T) As T
        ' The copy is looked up by serial number, so assertions on the returned device show what
        ' survives saving, not the state of the live object.
        Dim kopie = CType(geraet.myprojekt.Clone(), obdavio_project)
        Return CType(kopie.geraeteliste(geraet.serialnumber), T)
    End Function

    Private Shared Sub Schliessen(ByVal geraet As obdavio_device)
        Ui.Run(Sub() geraet.myfenster.Close())
        ' Closing the window must leave is_visible False. The tests rely on this before they
        ' reopen a window or finish.
        Assert.False(geraet.is_visible)
    End Sub

    <Fact>
    Public Sub Ami11400_Ami1010x_and_Ami10410_windows_write_the_as_address()
        ' Each factory gets the fresh obdavio_device that Oeffnen passes in, and ami1010x is also
        ' given 1. The loop runs the same checks on all three, so each constructor has to open a
        ' dialog_ami11400.
        Dim neue As Func(Of obdavio_device, ami_modul)() = {Function(d) New ami11400(d), Function(d) New ami1010x(d, 1), Function(d) New ami10410(d)}
        For Each neu In neue
            Dim modul = Oeffnen(neu)
            Dim amifenster = CType(modul.myfenster, dialog_ami11400)
            ' Picking entry 5 of the address combo writes 5 into byte 32 of page 0 and moves the
            ' status from 'a' to 'e'.
            Ui.Run(Sub() amifenster.cbox_as.SelectedIndex = 5)
            Assert.Equal(5, CInt(modul.o_stoarage.get_byte(0, "32")))
            Assert.Equal("e"c, modul.o_stoarage.Status)
            Assert.Equal(5, CInt(Gespeichert(modul).o_stoarage.get_byte(0, "32")))
            Schliessen(modul)
            ' Opened again, the window shows the value of the image.
            Ui.Run(Sub() modul.display(modul.myprojekt))
            Assert.Equal(5, CType(modul.myfenster, dialog_ami11400).cbox_as.SelectedIndex)
            Schliessen(modul)
        Next
    End Sub
    ''' <summary>Adds a module to the station through dialog_add_amiModul, as the button does.</summary>
    Private Shared Sub Modul_hinzufuegen(ByVal amifenster As dialog_ami11110, ByVal typ As String, ByVal sn As String)
        ' Posted rather than run, so the test thread can go on and pick up the add dialog that the
        ' click opens. The module tab is selected first so the button is on the shown tab.
        Ui.Post(Sub()
                    amifenster.TabControl1.SelectedTab = amifenster.TabModule
                    amifenster.b_modul_hinzufuegen.PerformClick()
                End Sub)
        ' Fenster returns the dialog_add_amiModul that the posted click opened. Auf then runs the
        ' filling steps on it.
        Dim hinzu = Fenster(Of dialog_add_amiModul)()
        Auf(hinzu, Sub()
                       hinzu.ListBox2.SelectedItem = typ
                       hinzu.Seriennummer1.Text = sn
                       hinzu.Add_Button.PerformClick()
                   End Sub)
        Klick(hinzu.Close_Button)
        ' Close_Button only asks the dialog to close, so the test waits until it is hidden before
        ' going on.
        Assert.True(Warten(Function() Not hinzu.Visible))
    End Sub

    <Fact>
    Public Sub Ami11110_takes_a_bell_key_module_into_its_layout_and_assigns_a_key()
        Dim station = Oeffnen(Function(d) New Ami11110Module(d))
        Dim amifenster = CType(station.myfenster, dialog_ami11110)
        Ui.Run(Sub()
                   ' Column index 1 with row index 0 gives a layout two cells wide, so as_x_size
                   ' reads 2.
                   amifenster.cbox_spalten.SelectedIndex = 1
                   amifenster.cbox_zeilen.SelectedIndex = 0
               End Sub)
        Assert.Equal(2, CInt(station.as_x_size))
        Modul_hinzufuegen(amifenster, "AMI10912", "5001")
        ' The module shows up in mymoduls only after the add dialog's work has run on the UI
        ' thread, so the test polls for the key "5001".
        Assert.True(Warten(Function() Ui.Run(Function() station.mymoduls.Contains("5001"))))
        Dim item = CType(station.mymoduls("5001"), dialog_ami11110.modulitem)
        ' Two keys, drawn at places 2 and 3 of the cell, with their slots in the key database.
        Assert.True(item.iSide(2) >= 16 And item.iSide(3) >= 16)
        Assert.False(station.o_stoarage.get_bit(15, "0", 0))

        Dim zelle = Ui.Run(Function() amifenster.Panel1.Controls.OfType(Of AmiLayoutModul).First(Function(z) z.indexX = 2))
        Ui.Run(Sub() zelle.ComboBox1.SelectedItem = item)
        Assert.Equal(2, CInt(item.indexX))
        Dim taste = Ui.Run(Function() zelle.Panel1.Controls.OfType(Of AmiLayoutModul.klingeltaste).First())
        ' OnClick is protected, so it is invoked by reflection. It is posted because the click
        ' opens the dialog_ami2_klingeltaste editor, which the next line picks up.
        Ui.Post(Sub() taste.GetType.GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(taste, {EventArgs.Empty}))
        Dim editor = Fenster(Of dialog_ami2_klingeltaste)()
        Auf(editor, Sub()
                        editor.cbox_funktion1.SelectedIndex = 0
                        editor.tb_seriennr1.Text = "4711"
                        editor.OK_Button.PerformClick()
                    End Sub)
        ' The serial lies in the key's slot on page item.iSide(2), from byte item.iByte(2) + 5 on.
        ' Function index 0 with serial 4711 must read back as 4711 there.
        Assert.Equal(4711, Bin2Dec(station.o_stoarage.get_bits(item.iSide(2), item.iByte(2) + 5, 3, 20)))
        Assert.True(Gespeichert(station).mymoduls.Contains("5001"))

        ' An ASI31000 becomes a child whose 32 keys get slots after those of the AMI10912.
        Modul_hinzufuegen(amifenster, "ASI31000", "5002")
        ' The ASI31000 is kept in childs under its serial, not in mymoduls.
        Dim asi = CType(station.childs("5002"), asi31000)
        ' Its first key has address pair 16 and 32, and key 32 (index 31) ends past 16, so its
        ' addresses run after the slots already taken.
        Assert.True(asi.adressen(0, 0) = 16 And asi.adressen(0, 1) = 32)
        Assert.True(asi.adressen(31, 0) > 16)

        ' Removed again, the AMI10912 gives back its key slots.
        Ui.Run(Sub()
                   ' The item must be selected in ListBox1 before the delete button is clicked,
                   ' since the button acts on the selection.
                   amifenster.ListBox1.SelectedItem = item
                   amifenster.b_modul_loeschen.PerformClick()
               End Sub)
        Assert.False(station.mymoduls.Contains("5001"))
        Assert.True(station.o_stoarage.get_bit(15, "0", 0))
        Schliessen(station)
    End Sub
    ''' <summary>
    ''' Module serials stand in 16-byte slots from byte 16 of page 1. 66303 (01 02 FF) also reads from
    ''' byte 34 on once slot 32 holds 258 (00 01 02): it neither clears that slot nor counts as stored.
    ''' </summary>
    <Fact>
    Public Sub Ami11110_keeps_each_module_serial_in_its_own_slot()
        ' The station is built without a project or window; standard() gives it a default image,
        ' and the register calls work on that image directly.
        Dim station = Ui.Run(Function()
                                 Dim s As New Ami11110Module(New obdavio_device)
                                 s.standard()
                                 Return s
                             End Function)
        Ui.Run(Sub()
                   station.registerModul(66303)
                   station.registerModul(258)
                   station.deregisterModul(66303)
                   ' After 66303 is deregistered, 258 must still be read from its own slot at byte
                   ' 32 of page 1 on.
                   Assert.Equal(258, Bin2Dec(station.o_stoarage.get_bits(1, 33, 7, 24)))
                   station.registerModul(66303)
                   ' Registered again, 66303 reads back from the first slot at byte 16. This shows
                   ' it went into its own slot and not over 258.
                   Assert.Equal(66303, Bin2Dec(station.o_stoarage.get_bits(1, 17, 7, 24)))
               End Sub)
    End Sub
    ''' <summary>An AMI11110 with an AMI11603 display module, its entry tab shown.</summary>
    Private Shared Function Station_mit_Display(Optional ByVal projekt As obdavio_project = Nothing) As Ami11110Module
        ' Passing a project lets a second station join the same project, which the import test
        ' needs so the import dialog can offer the first station.
        Dim station = Oeffnen(Function(d) New Ami11110Module(d), projekt)
        Dim amifenster = CType(station.myfenster, dialog_ami11110)
        ' The counter is bumped again here, so the display serial 6000 + nummer does not repeat
        ' between stations.
        nummer += 1
        Modul_hinzufuegen(amifenster, "AMI11603", CStr(6000 + nummer))
        ' mydisplaymodul is set only once the AMI11603 has been taken in, so the test waits for it
        ' before it opens the entry tab.
        Assert.True(Warten(Function() Ui.Run(Function() station.mydisplaymodul IsNot Nothing)))
        Ui.Run(Sub() amifenster.TabControl1.SelectedTab = amifenster.TabDisplayDB)
        Return station
    End Function

    ''' <summary>Opens the entry dialog with the given button and fills it as a user does.</summary>
    Private Shared Sub Eintrag(ByVal knopf As Button, ByVal name As String, ByVal sn As String)
        ' Posted because the button opens dialog_eintrag_ami11110, which Fenster then returns.
        Ui.Post(Sub() knopf.PerformClick())
        Dim dialog = Fenster(Of dialog_eintrag_ami11110)()
        Auf(dialog, Sub()
                        dialog.tb_name.Text = name
                        ' Function index 1 and apartment 12 are filled the same way for every
                        ' entry; the tests only check the name and serial.
                        dialog.cbox_funktion1.SelectedIndex = 1
                        dialog.SerialNumberBox1.Text = sn
                        dialog.AppartmentNumberBox.Text = "12"
                        dialog.OK_Button.PerformClick()
                    End Sub)
        Assert.True(Warten(Function() Not dialog.Visible))
    End Sub

    <Fact>
    Public Sub Ami11110_display_entries_are_added_edited_imported_and_deleted()
        Dim station = Station_mit_Display()
        Dim amifenster = CType(station.myfenster, dialog_ami11110)
        Dim speicher = station.mydisplaymodul.o_stoarage
        Eintrag(amifenster.b_hinzufuegen, "Zeller", "4711")
        ' Entry 0 at 512: the directory names it first, its name and door call are in the image.
        Assert.Equal(0, CInt(speicher.get_byte(0, "128")))
        Assert.Equal(AscW("Z"c), CInt(speicher.get_byte(2, "0")))
        ' The door-call serial sits from byte 23 of page 2, in entry 0's part of the image.
        Assert.Equal(4711, Bin2Dec(speicher.get_bits(2, "23", 3, 20)))

        ' Row 0 is selected so that the edit button works on entry 0.
        Ui.Run(Sub() amifenster.gridview_display.Rows(0).Selected = True)
        Eintrag(amifenster.b_bearbeiten, "Adler", "4712")
        ' Editing replaces entry 0 in place. The count stays 1, and key "0" now holds the new
        ' name.
        Assert.Equal(1, amifenster.myeintraege.Count)
        Assert.Equal("Adler", CType(amifenster.myeintraege("0"), dialog_ami11110.displayeintrag).Name)

        ' A row without a name (it starts with a tab) is skipped, not shifted left.
        Ui.Run(Sub() Clipboard.SetText("Name" & vbTab & "x" & vbCrLf & "Berger" & vbTab & set_string(57, "Türruf") & vbTab & "815" & vbTab & "" & vbTab & "" & vbTab & "3" & vbCrLf &
                                       vbTab & set_string(57, "Türruf") & vbTab & "816" & vbTab & "" & vbTab & "" & vbTab & "4"))
        ' The clipboard holds a header row, a row for Berger with serial 815, and a row that
        ' starts with a tab. Only Berger may come in, so the count becomes 2.
        Ui.Post(Sub() amifenster.b_clipboard.PerformClick())
        Dim import = Fenster(Of dialog_clipboard_import)()
        ' Loading parses the clipboard into the import dialog. The second click adds all loaded
        ' rows and closes the dialog.
        Auf(import, Sub() import.b_laden.PerformClick())
        Auf(import, Sub() import.b_all_ds_add.PerformClick())
        Assert.True(Warten(Function() Not import.Visible))
        ' Sorted by name: Adler (slot 0) before Berger (slot 1).
        Assert.Equal(2, amifenster.myeintraege.Count)
        ' The second directory byte, 129, names slot 1, where Berger was stored after the sort.
        Assert.Equal(1, CInt(speicher.get_byte(0, "129")))
        Assert.Equal(815, CType(amifenster.myeintraege("1"), dialog_ami11110.displayeintrag).SN1)

        ' Selection is cleared first so that only row 0, Adler, is deleted.
        Ui.Run(Sub()
                   amifenster.gridview_display.ClearSelection()
                   amifenster.gridview_display.Rows(0).Selected = True
                   amifenster.b_Loeschen.PerformClick()
               End Sub)
        ' Once slot 0 is deleted, the directory moves Berger's slot 1 to its first byte, and byte
        ' 129 becomes 255.
        Assert.Equal(1, CInt(speicher.get_byte(0, "128")))
        Assert.Equal(255, CInt(speicher.get_byte(0, "129")))
        ' Berger's data stays in slot 1 of the image, its name from byte 32 of page 2, even in the
        ' saved copy. Only the directory changes.
        Assert.Equal(AscW("B"c), CInt(Gespeichert(station).mydisplaymodul.o_stoarage.get_byte(2, "32")))
        Schliessen(station)
    End Sub
    <Fact>
    Public Sub Ami11110_imports_entries_of_another_station_and_takes_a_start_screen()
        Dim quelle = Station_mit_Display()
        Eintrag(CType(quelle.myfenster, dialog_ami11110).b_hinzufuegen, "Quelle", "100")
        ' The target station is put in the source's project so the import dialog can list the
        ' source in its station combo.
        Dim ziel = Station_mit_Display(quelle.myprojekt)
        Dim zielfenster = CType(ziel.myfenster, dialog_ami11110)
        Ui.Post(Sub() zielfenster.b_import.PerformClick())
        Dim import = Fenster(Of dialog_import_ds)()
        Auf(import, Sub()
                        ' Selecting the source station and loading fills the dialog with its
                        ' entries. Adding all of them then copies "Quelle" into the target as
                        ' entry 0.
                        import.cbox_ami11110.SelectedItem = quelle
                        import.b_laden.PerformClick()
                        import.b_all_ds_add.PerformClick()
                    End Sub)
        Assert.True(Warten(Function() Not import.Visible))
        Assert.Equal("Quelle", CType(zielfenster.myeintraege("0"), dialog_ami11110.displayeintrag).Name)
        ' Byte 128 of the target's display image names slot 0 as the first entry.
        Assert.Equal(0, CInt(ziel.mydisplaymodul.o_stoarage.get_byte(0, "128")))

        ' The start-screen button is on the general display tab, so that tab is selected before
        ' the click is posted.
        Ui.Run(Sub() zielfenster.TabControl1.SelectedTab = zielfenster.TabDisplayAllg)
        Ui.Post(Sub() zielfenster.b_startbild.PerformClick())
        Dim bild = Fenster(Of dialog_startbildschirm)()
        Auf(bild, Sub()
                      ' A new 160 by 78 bitmap is given as the old picture. Transform converts it,
                      ' and OK stores the result in the display image.
                      bild.PictureBox_alt.Image = New Drawing.Bitmap(160, 78)
                      bild.b_transform.PerformClick()
                      bild.OK_Button.PerformClick()
                  End Sub)
        ' A black picture: row 1 starts at page 70 byte 44; its first pixel stays white.
        Assert.Equal(&H7F, CInt(ziel.mydisplaymodul.o_stoarage.get_byte(70, "44")))
        Schliessen(ziel)
        Schliessen(quelle)
    End Sub
    <Fact>
    Public Sub Ami11603_window_adds_a_display_entry_and_switches_the_start_screen()
        Dim display = Oeffnen(Function(d) New Ami11603Module(d))
        Dim amifenster = CType(display.myfenster, dialog_ami11603)
        Ui.Run(Sub()
                   ' Ticking the start-screen box sets bit 2 of byte 3 on page 0. The entries tab
                   ' is then selected so the add button is shown.
                   amifenster.cb_startbild.Checked = True
                   amifenster.TabControl1.SelectedTab = amifenster.TabEintraege
               End Sub)
        Assert.True(display.o_stoarage.get_bit(0, "3", 2))
        Ui.Post(Sub() amifenster.b_hinzufuegen.PerformClick())
        Dim dialog = Fenster(Of dialog_eintrag)()
        Auf(dialog, Sub()
                        dialog.tb_name.Text = "Huber"
                        dialog.SerialNumber1Box.Text = "815"
                        dialog.OK_Button.PerformClick()
                    End Sub)
        Assert.True(Warten(Function() Not dialog.Visible))
        ' The first entry of a bare AMI11603 uses the same layout as on the station: directory
        ' byte 128 names slot 0, and the serial is from byte 23 of page 2.
        Assert.Equal(0, CInt(display.o_stoarage.get_byte(0, "128")))
        Assert.Equal(815, Bin2Dec(display.o_stoarage.get_bits(2, "23", 3, 20)))
        Assert.Equal(AscW("H"c), CInt(Gespeichert(display).o_stoarage.get_byte(2, "0")))
        Schliessen(display)
    End Sub
    <Fact>
    Public Sub Ami1090x_key_gets_a_door_call_through_its_editor()
        Dim modul = Oeffnen(Function(d) New BellKeyModule(d, 2, 0))
        Dim amifenster = CType(modul.myfenster, dialog_ami1090x)
        Dim tasten = Ui.Run(Function() amifenster.Panel1.Controls.OfType(Of dialog_ami1090x.klingeltaste).ToList())
        Assert.Equal(2, tasten.Count)
        ' The second key is clicked through its protected OnClick, so the editor opens for key 2.
        Ui.Post(Sub() tasten(1).GetType.GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tasten(1), {EventArgs.Empty}))
        Dim editor = Fenster(Of dialog_ami_klingeltaste)()
        Auf(editor, Sub()
                        editor.cbox_funktion1.SelectedIndex = 0
                        editor.tb_seriennr1.Text = "4711"
                        editor.OK_Button.PerformClick()
                    End Sub)
        ' Key 2 is the slot at byte 14.
        Assert.Equal("0000", modul.o_stoarage.get_bits(0, "14", 7, 4))
        Assert.Equal(4711, Bin2Dec(Gespeichert(modul).o_stoarage.get_bits(0, "14", 3, 20)))
        Ui.Run(Sub() amifenster.cbox_as.SelectedIndex = 7)
        ' Address index 7 is stored as 7 in bits of byte 0 on page 0, which shows the address
        ' shares that byte with other data.
        Assert.Equal(7, Bin2Dec(modul.o_stoarage.get_bits(0, "0", 6, 7)))
        Schliessen(modul)
    End Sub
    <Fact>
    Public Sub Ami11200_code_slot_is_set()
        Dim modul = Oeffnen(Function(d) New Ami11200Module(d))
        Dim amifenster = CType(modul.myfenster, dialog_ami11200)
        Dim codes = Ui.Run(Function() amifenster.Panel1.Controls.OfType(Of UC_Ami11200).ToList())
        ' The window builds one UC_Ami11200 row for each of 20 code slots. Row 2 starts with
        ' function index 7.
        Assert.Equal(20, codes.Count)
        Assert.Equal(7, codes(2).cb_f.SelectedIndex)
        Ui.Run(Sub()
                   codes(2).code.Text = "1234"
                   codes(2).cb_f.SelectedIndex = 1
                   amifenster.cbox_as.SelectedIndex = 3
               End Sub)
        ' Code 3 is the slot at byte 48: function 1, then the code in four BCD bytes.
        Dim bild = Gespeichert(modul).o_stoarage
        ' The saved copy shows function 1 at the slot's first byte, 48. The code 1234 is packed
        ' two digits a byte as &H12 at byte 51 and &H34 at byte 52.
        Assert.Equal(1, CInt(bild.get_byte(0, "48")))
        Assert.Equal(&H12, CInt(bild.get_byte(0, "51")))
        Assert.Equal(&H34, CInt(bild.get_byte(0, "52")))
        ' Address index 3 from cbox_as lands in byte 192 of page 0.
        Assert.Equal(3, CInt(bild.get_byte(0, "192")))
        Schliessen(modul)
    End Sub
    <Fact>
    Public Sub Ami_station_shows_its_modules_at_their_places()
        Dim modul = Oeffnen(Function(d) New BellKeyModule(d, 1, 0))
        ' The module's own window is closed and its place is set to column 2, row 1. The station
        ' is sized 3 by 2 and added to the same project.
        Dim station = Ui.Run(Function()
                                 modul.myfenster.Close()
                                 modul.x_position = 2
                                 modul.y_position = 1
                                 Dim s As New ami_station(New obdavio_device, "AMI")
                                 s.spalten = 3
                                 s.zeilen = 2
                                 ' mymodule is cleared so that display builds the icon dictionary
                                 ' anew from the project's modules, keyed "column x row".
                                 s.mymodule = Nothing
                                 modul.myprojekt.geraeteliste.Add(s, "station")
                                 s.display(modul.myprojekt)
                                 Return s
                             End Function)
        Dim icon = CType(station.mymodule("2x1"), dialog_ami_station.amimodulicon)
        Assert.Same(modul, icon.myamimodul)
        ' The icon for "2x1" wraps the same module object and sits in the station window's Panel1.
        Assert.Same(CType(station.myfenster, dialog_ami_station).Panel1, Ui.Run(Function() icon.Parent))
        Schliessen(station)
        ' The icons outlive the window and stand in the next one.
        Ui.Run(Sub() station.display(station.myprojekt))
        ' After a close and reopen, the same icon object is put into the new window's Panel1, not
        ' rebuilt.
        Assert.Same(CType(station.myfenster, dialog_ami_station).Panel1, Ui.Run(Function() icon.Parent))
        Schliessen(station)
    End Sub
    <Fact>
    Public Sub Adx5_window_shows_the_entries_read_and_keeps_the_remark()
        ' PagedDevice opens a dialog_adx5 window. The remark is typed there, and the window is
        ' closed before loadSides is changed and the window reopened.
        Dim adx5 = Oeffnen(Function(d) New PagedDevice(d))
        Ui.Run(Sub()
                   CType(adx5.myfenster, dialog_adx5).tb_bemerkung.Text = "Eingang Nord"
                   adx5.myfenster.Close()
                   adx5.loadSides = 10
                   adx5.display(adx5.myprojekt)
               End Sub)
        ' With loadSides at 10, the entries label ends with ": 10", so the count is read when the
        ' window opens.
        Assert.EndsWith(": 10", CType(adx5.myfenster, dialog_adx5).l_eintraege.Text)
        ' The remark typed before closing is kept in bemerkung and survives the save round trip.
        Assert.Equal("Eingang Nord", Gespeichert(adx5).bemerkung)
        Schliessen(adx5)
    End Sub
    Private Shared Sub Klicken(ByVal taste As Control)
        ' Same reflection call of the protected OnClick as in the earlier tests, posted so the
        ' caller can then pick up the editor it opens.
        Ui.Post(Sub() taste.GetType.GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(taste, {EventArgs.Empty}))
    End Sub

    <Fact>
    Public Sub W2_key_is_assigned_and_an_extension_comes_in()
        Dim station = Oeffnen(Function(d) New W2StationConfig(d, 0))
        Dim amifenster = CType(station.myfenster, dialog_w2)
        ' Choosing 6 keys builds six klingeltaste controls in Panel1.
        Ui.Run(Sub() amifenster.cbox_tasten.SelectedItem = 6)
        Dim tasten = Ui.Run(Function() amifenster.Panel1.Controls.OfType(Of dialog_w2.klingeltaste).ToList())
        Assert.Equal(6, tasten.Count)
        Klicken(tasten(2))
        Dim editor = Fenster(Of dialog_ami2_klingeltaste)()
        Auf(editor, Sub()
                        editor.cbox_funktion1.SelectedIndex = 0
                        editor.tb_seriennr1.Text = "4711"
                        editor.OK_Button.PerformClick()
                    End Sub)
        ' Key 3 uses the third slot of page &H10: its function at byte 37.
        Assert.Equal(4711, Bin2Dec(Gespeichert(station).o_stoarage.get_bits(&H10, "37", 3, 20)))

        ' Choosing 8 for the extension creates a single pet2 child. Its key addresses continue
        ' after the station's 6 keys of 16 each, so key 2 starts at 96.
        Ui.Run(Sub() amifenster.cbox_erweiterung.SelectedItem = 8)
        Dim aea = station.childs.OfType(Of pet2).Single()
        Assert.Equal(6 * 16, aea.ringButtonAddresses(1, 0))
        Ui.Run(Sub() aea.display(station.myprojekt))
        ' The extension's own window shows one control per key, 8 in all.
        Assert.Equal(8, Ui.Run(Function() CType(aea.myfenster, dialog_pet2).Panel1.Controls.Count))
        Schliessen(station)
        ' Closing the station must also leave the extension's window hidden.
        Assert.False(aea.is_visible)
    End Sub
    <Fact>
    Public Sub Dcs263111_module_key_is_assigned()
        Dim dcs = Oeffnen(Function(d) New dcs263111(d))
        Dim amifenster = CType(dcs.myfenster, dialog_dcs263111)
        ' Choosing DCS263108 for place 2 stores 3 in mymodule(1). Panel1.Controls(1) is then that
        ' place, with two keys.
        Ui.Run(Sub() amifenster.cbox_modul2.SelectedItem = "DCS263108")
        Assert.Equal(3, CInt(dcs.mymodule(1)))
        Dim tasten = Ui.Run(Function() amifenster.Panel1.Controls(1).Controls.OfType(Of dialog_dcs263111.klingeltaste).ToList())
        Assert.Equal(2, tasten.Count)
        Klicken(tasten(1))
        Dim editor = Fenster(Of dialog_dcs_klingeltaste)()
        Auf(editor, Sub()
                        editor.cbox_funktion1.SelectedIndex = 0
                        editor.tb_seriennr1.Text = "4711"
                        editor.tb_bezeichnung.Text = "Praxis"
                        editor.OK_Button.PerformClick()
                    End Sub)
        ' Place 2, key 2: the slot at byte 8 + 5 * 6 = 38.
        Assert.Equal(4711, Bin2Dec(Gespeichert(dcs).o_stoarage.get_bits(0, "38", 3, 20)))
        ' The label typed in the editor is kept under the key "Modul 2 2", for place 2, key 2.
        Assert.Equal("Praxis", dcs.myklingeltastenbezeichnungen("Modul 2 2"))
        Schliessen(dcs)
    End Sub

End Class
