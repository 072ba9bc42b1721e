Imports System.Reflection
Imports CymeLin

''' <summary>
''' Indoor-station windows: each device is added offline as dialog_add_device does, opened through
''' its own display, changed in its window, and the change checked in the image of the project
''' copy that saving writes.
''' </summary>
Public Class IndoorStationTests

    ''' <summary>
    ''' Builds a project with only this device, under serial "4711". The random six-character suffix
    ''' keeps project names from clashing between tests. The project is not put into the main
    ''' window's project list.
    ''' </summary>
    Private Shared Function Hinzu(ByVal geraet As obdavio_device) As obdavio_project
        ' Called only so the main window exists and is shown before any device window opens.
        ProjectTests.Hauptfenster()
        Dim projekt As New obdavio_project("Innen" & Guid.NewGuid.ToString("N").Substring(0, 6), "default")
        ' The key "4711" is also what Gespeichert looks the device up by.
        projekt.geraeteliste.Add(geraet, "4711")
        geraet.standard()
        ' Serial, image status and the recognised flag are set after standard(), so whatever
        ' standard() does to these fields, the window sees these values.
        geraet.serialnumber = "4711"
        geraet.o_stoarage.Status = "a"
        geraet.erkannt = True
        Return projekt
    End Function

    Private Shared Function Oeffnen(Of T As Form)(ByVal geraet As obdavio_device, ByVal projekt As obdavio_project) As T
        Ui.Run(Sub() geraet.display(projekt))
        ' display ran synchronously on the UI thread, so myfenster is already set when it is read
        ' here.
        Return DirectCast(geraet.myfenster, T)
    End Function

    ''' <summary>The project as saving stores it (BinaryFormatter), read back.</summary>
    Private Shared Function Gespeichert(ByVal projekt As obdavio_project) As obdavio_device
        ' Only the copy is read, so a value that exists only in the live window or device fails
        ' the test.
        Return DirectCast(projekt.Clone(), obdavio_project).geraeteliste("4711")
    End Function

    Private Shared Sub Klicke(ByVal taste As Control)
        ' The method is looked up on the key's own type; it is run synchronously, so the click
        ' handler has returned before Fenster looks for the editor.
        Ui.Run(Sub() taste.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(taste, New Object() {EventArgs.Empty}))
    End Sub

    Private Shared Function Taste(ByVal panel As Panel, ByVal name As String) As Control
        ' Matches on the public field myname of each control. Each control checked before the
        ' match must have that field, or GetValue is called on Nothing; no match makes First
        ' throw.
        Return Ui.Run(Function() panel.Controls.Cast(Of Control).First(Function(c) CStr(c.GetType().GetField("myname").GetValue(c)) = name))
    End Function

    <Fact>
    Public Sub TC20P_key_editor_writes_the_internal_call_of_the_first_left_key()
        Dim tc As New tc20x(New obdavio_device)
        ' The trailing colon of s_name does not appear in the type label asserted next.
        tc.s_name = "TC20P:"
        Dim projekt = Hinzu(tc)
        Dim w = Oeffnen(Of dialog_tc20x)(tc, projekt)
        Assert.Equal("TC20P", Ui.Run(Function() w.l_typ.Text))

        ' The key is found by its myname, not by its position in Panel1.
        Klicke(Taste(w.Panel1, "1. Taste links"))
        Dim editor = Fenster(Of dialog_tc_taste)()
        Auf(editor, Sub()
                        editor.ComboBox1.SelectedIndex = 3
                        editor.Seriennummer1.Text = "4711"
                    End Sub)
        Klick(editor.OK_Button)
        Assert.True(Warten(Function() Not editor.Visible))

        Dim kopie = Gespeichert(projekt)
        ' Index 3 is binary 11: the 2-bit field read from bit 5 of byte 13 downwards.
        Assert.Equal("11", kopie.o_stoarage.get_bits(0, 13, 5, 2))
        ' The serial is 20 bits starting at bit 3 of byte 3, read back as a bit string and
        ' converted with Bin2Dec.
        Assert.Equal(4711, Bin2Dec(kopie.o_stoarage.get_bits(0, 3, 3, 20)))
        ' The main window's tastendialog flag has to be false again once the editor is closed.
        Assert.False(Ui.Run(Function() ProjectTests.Hauptfenster().tastendialog))
        Ui.Run(Sub() w.Close())
    End Sub

    ''' <summary>Text that is no number in a parallel serial box leaves the stored serial as it was.</summary>
    <Theory>
    <InlineData("TC20P", "sn_parallel", 9)>
    <InlineData("TC20L", "sn_parallel_1", 3)>
    <InlineData("ISH1030", "sn_parallel", 9)>
    <InlineData("IVH3222", "sn_parallel", 9)>
    Public Sub Parallel_serial_box_ignores_text_that_is_no_number(ByVal modell As String, ByVal feld As String, ByVal adresse As Integer)
        ' adresse is the byte where the 20-bit serial of each model's parallel box starts, always
        ' at bit 3.
        Dim geraet As obdavio_device = Nothing
        Select Case modell
            Case "TC20P" : geraet = New tc20x(New obdavio_device) : geraet.s_name = "TC20P:"
            Case "TC20L" : geraet = New Tc20lDevice(New obdavio_device)
            Case "ISH1030" : geraet = New IshDeviceConfig(New obdavio_device, 0)
            Case "IVH3222" : geraet = New IvhDevice(New obdavio_device, 0)
        End Select
        Dim projekt = Hinzu(geraet)
        ' Opened as a plain Form because the window class differs per model; the box is then found
        ' by name.
        Dim w = Oeffnen(Of Form)(geraet, projekt)
        Ui.Run(Sub()
                   Dim box = DirectCast(w.Controls.Find(feld, True)(0), TextBox)
                   Dim verlassen = box.GetType().GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance)
                   ' OnLeave is protected and is called through reflection. A valid "4711" is
                   ' stored first, so that the invalid "12a" has a known value to leave untouched.
                   box.Text = "4711"
                   verlassen.Invoke(box, New Object() {EventArgs.Empty})
                   box.Text = "12a"
                   verlassen.Invoke(box, New Object() {EventArgs.Empty})
               End Sub)
        ' The copy must still hold 4711 after the second leave.
        Assert.Equal(4711, Bin2Dec(Gespeichert(projekt).o_stoarage.get_bits(0, adresse, 3, 20)))
        Ui.Run(Sub() w.Close())
    End Sub

    <Fact>
    Public Sub ISW42x0_shows_no_video_tabs_and_its_key_editor_writes_the_function()
        Dim isw As New EepromDevice(New obdavio_device)
        Dim projekt = Hinzu(isw)
        Dim w = Oeffnen(Of dialog_e60)(isw, projekt)
        ' One tab page means no video tabs for this model.
        Assert.Equal(1, Ui.Run(Function() w.TabControl1.TabPages.Count))
        ' Index 5 is binary 0101, read back as the 4-bit field from bit 7 of byte 3.
        Ui.Run(Sub() w.cbox_asruf.SelectedIndex = 5)

        Klicke(Taste(w.Panel1, "1. Taste links"))
        Dim editor = Fenster(Of dialog_e60_taste)()
        Auf(editor, Sub()
                        editor.ComboBox1.SelectedIndex = 4
                        editor.Seriennummer1.Text = "815"
                    End Sub)
        Klick(editor.OK_Button)
        Assert.True(Warten(Function() Not editor.Visible))

        Dim kopie = Gespeichert(projekt)
        Assert.Equal("0101", kopie.o_stoarage.get_bits(0, 3, 7, 4))
        Assert.Equal("11", kopie.o_stoarage.get_bits(0, 13, 5, 2))
        ' The serial 815 shares the 20-bit field at byte 3, bit 3 with the other key editors.
        Assert.Equal(815, Bin2Dec(kopie.o_stoarage.get_bits(0, 3, 3, 20)))
        Ui.Run(Sub() w.Close())
    End Sub

    ''' <summary>
    ''' The TKISV window is dialog_belsavex_is on the controls of dialog_e60; its video
    ''' configuration lives in the second image; byte 17 counts its internal calls.
    ''' </summary>
    <Fact>
    Public Sub TKISV_opens_through_its_base_window_and_edits_the_video_configuration()
        ' The second argument 2 gives the TKISV window; in the theory below, 1 gives TKIS.
        Dim tkisv As New VideoConfigDevice(New obdavio_device, 2)
        Dim projekt = Hinzu(tkisv)
        Dim w = Oeffnen(Of dialog_belsavex_is)(tkisv, projekt)
        Assert.Equal(6, Ui.Run(Function() w.TabControl1.TabPages.Count))
        Assert.Equal(16, Ui.Run(Function() w.cbox_as2ruf.Items.Count))

        Ui.Run(Sub()
                   w.cbox_as2ruf.SelectedIndex = 15
                   w.TabControl1.SelectedTab = w.Tab_Internrufe
                   ' Index 2 of the internal-call count makes field 2 visible and puts 2 into byte
                   ' 17 of the second image.
                   w.cbox_internruf_anzahl.SelectedIndex = 2
               End Sub)
        Assert.True(Ui.Run(Function() w.Tab_Internrufe.Controls("TkisV_Internruf_data_field2").Visible))

        Dim kopie = Gespeichert(projekt)
        ' Index 15 is binary 1111 in the 4-bit field from bit 7 of byte 12.
        Assert.Equal("1111", kopie.o_stoarage.get_bits(0, 12, 7, 4))
        Assert.Equal(2, kopie.o_stoarage2.get_byte(0, 17))
        Ui.Run(Sub() w.Close())
    End Sub

    ''' <summary>
    ''' Factory state asked for while only the video image is unselected loads that image alone;
    ''' the selected first image keeps what the user set.
    ''' </summary>
    <Fact>
    Public Sub TKISV_factory_state_of_the_video_image_keeps_the_first_image()
        Dim tkisv As New VideoConfigDevice(New obdavio_device, 2)
        Dim projekt = Hinzu(tkisv)
        ' A marker value in the first image shows afterwards whether loading the factory state
        ' touched it.
        tkisv.o_stoarage.set_byte(0, 12, &HF0)
        tkisv.o_stoarage2.b_selected = False
        ' The factory-state flag stays set only while the window opens, and is cleared before the
        ' asserts so later tests don't load factory state.
        Ui.Run(Sub() ProjectTests.Hauptfenster().werkszustand_laden = True)
        Dim w = Oeffnen(Of dialog_belsavex_is)(tkisv, projekt)
        Ui.Run(Sub() ProjectTests.Hauptfenster().werkszustand_laden = False)
        Assert.Equal(&HF0, CInt(tkisv.o_stoarage.get_byte(0, 12)))
        ' Loading the factory state of the second image leaves it selected again.
        Assert.True(tkisv.o_stoarage2.selected)
        Ui.Run(Sub() w.Close())
    End Sub

    ''' <summary>
    ''' A TKISV name line that grows too wide hands its last character to the front of the next
    ''' line, which keeps its text; internal call 1 stores the name from byte 744 of the second image.
    ''' </summary>
    <Fact>
    Public Sub TKISV_name_wrapping_into_the_next_line_keeps_that_line()
        Dim tkisv As New VideoConfigDevice(New obdavio_device, 2)
        Dim projekt = Hinzu(tkisv)
        Dim w = Oeffnen(Of dialog_belsavex_is)(tkisv, projekt)
        Dim feld = Ui.Run(Function()
                              w.TabControl1.SelectedTab = w.Tab_Internrufe
                              ' Index 1 makes field 1 visible; its name lines are the two TextBox
                              ' controls of TkisV_data_field1.
                              w.cbox_internruf_anzahl.SelectedIndex = 1
                              Return CType(w.Tab_Internrufe.Controls("TkisV_Internruf_data_field1"), TKISV_Internruf_data_field).TkisV_data_field1
                          End Function)
        Dim erste = Ui.Run(Function()
                               feld.TextBox2.Text = "Tor"
                               ' Typed one character at a time until the first line wraps.
                               For i = 1 To 20
                                   ' The loop stops as soon as the second line changes, which is
                                   ' when the first line has wrapped; 20 characters are the limit.
                                   If feld.TextBox2.Text <> "Tor" Then Exit For
                                   feld.TextBox1.Text &= "W"
                               Next
                               feld.restore_text()
                               Return feld.TextBox1.Text
                           End Function)
        ' The last W of the first line moved in front of "Tor".
        Assert.Equal("WTor", Ui.Run(Function() feld.TextBox2.Text))
        ' Reads the first line, one separator and the four characters of "WTor" from byte 744
        ' onwards: a first line of 4 characters reads 9 bytes, 744 to 752.
        Dim name = String.Concat(Enumerable.Range(744, erste.Length + 5).Select(Function(i) ChrW(tkisv.o_stoarage2.get_byte(0, i))))
        Assert.Equal(erste & vbLf & "WTor", name)
        Ui.Run(Sub() w.Close())
    End Sub

    ''' <summary>The other windows of the family: each opens and stores the AS ring tone.</summary>
    <Theory>
    <InlineData("TC20L")>
    <InlineData("ISH1030")>
    <InlineData("IVH3222")>
    <InlineData("FIL1101")>
    <InlineData("TKLW")>
    <InlineData("TKIS")>
    <InlineData("VTC40")>
    <InlineData("VMF")>
    Public Sub Window_opens_and_stores_the_ring_tone(ByVal modell As String)
        ' All models are built on a fresh base device; the Select maps each model name to its
        ' device class and argument.
        Dim basis As New obdavio_device
        Dim geraet As obdavio_device = Nothing
        Select Case modell
            Case "TC20L" : geraet = New Tc20lDevice(basis)
            Case "ISH1030" : geraet = New IshDeviceConfig(basis, 0)
            Case "IVH3222" : geraet = New IvhDevice(basis, 0)
            Case "FIL1101" : geraet = New DeviceConfig(basis)
            Case "TKLW" : geraet = New TKLW(basis)
            Case "TKIS" : geraet = New VideoConfigDevice(basis, 1)
            Case "VTC40" : geraet = New tc40(basis, True)
            Case "VMF" : geraet = New vmx(basis, 2)
        End Select
        Dim projekt = Hinzu(geraet)
        Dim w = Oeffnen(Of Form)(geraet, projekt)
        ' Controls.Find searches nested containers, because the tone box lies on a tab or panel in
        ' some windows.
        Ui.Run(Sub() DirectCast(w.Controls.Find("cbox_asruf", True)(0), ComboBox).SelectedIndex = 2)
        ' Index 2 is binary 0010 in the 4-bit field from bit 7 of byte 3, in every model of the
        ' theory.
        Assert.Equal("0010", Gespeichert(projekt).o_stoarage.get_bits(0, 3, 7, 4))
        Ui.Run(Sub() w.Close())
    End Sub

    ''' <summary>
    ''' FIL1101: the ring tone profile and a blink mode are written into the bit fields the window
    ''' reads them from, keeping the other bits of their bytes.
    ''' </summary>
    <Fact>
    Public Sub FIL1101_profile_and_blink_mode_keep_the_other_bits_of_their_bytes()
        Dim fil As New DeviceConfig(New obdavio_device)
        Dim projekt = Hinzu(fil)
        ' &HA0 in bytes 14 and 48 marks the upper bits, which the writes below must keep.
        fil.o_stoarage.set_byte(0, 14, &HA0)
        fil.o_stoarage.set_byte(0, 48, &HA0)
        Dim w = Oeffnen(Of dialog_fil)(fil, projekt)
        Ui.Run(Sub()
                   w.comb_ringtone_profile.SelectedIndex = 1
                   w.cb_blinkmode_1.SelectedIndex = 3
               End Sub)
        ' The profile index 1 lands in the low bits of byte 14 and the A nibble stays: &HA0
        ' becomes &HA1.
        Assert.Equal(&HA1, CInt(fil.o_stoarage.get_byte(0, 14)))
        ' Blink mode 3 does the same in byte 48: &HA0 becomes &HA3.
        Assert.Equal(&HA3, CInt(fil.o_stoarage.get_byte(0, 48)))
        Ui.Run(Sub() w.Close())
    End Sub

End Class
