Imports CymeLin

''' <summary>
''' The access-control windows (key readers, code locks), the windows of the function extensions
''' whose memory is not known, and the type choice for a device the bus search did not recognise.
''' </summary>
Public Class AccessTests

    ''' <summary>The test project; made on first use. Call on the UI thread.</summary>
    Private Shared Function Projekt() As obdavio_project
        Dim haupt = CymeLin.My.MyProject.Forms.form_main
        If Not haupt.o_projektliste.Contains("Zutritt") Then
            haupt.o_projektliste.Add(New obdavio_project("Zutritt", "default"), "Zutritt")
        End If
        Return haupt.o_projektliste("Zutritt")
    End Function

    ''' <summary>
    ''' Adds a device through "Gerät hinzufügen" as the user does: project, the category whose list
    ''' holds the type, the type, the serial number, OK. Returns the device the project then holds.
    ''' </summary>
    Private Shared Function Hinzufuegen(ByVal typ As String, ByVal sn As String) As obdavio_device
        Dim haupt = ProjectTests.Hauptfenster()
        Return Ui.Run(Function()
                          Projekt()
                          Dim dialog As New dialog_add_device
                          dialog.Show(haupt)
                          dialog.lb_projekt.SelectedItem = "Zutritt"
                          For Each kategorie In {dialog.rb_Innenstation, dialog.rb_aussenstation, dialog.rb_senakt, dialog.rb_bus, dialog.rb_zutritt}
                              kategorie.Checked = True
                              If dialog.ListBox2.Items.Contains(typ) Then Exit For
                          Next
                          dialog.ListBox2.SelectedItem = typ
                          dialog.Seriennummer1.Text = sn
                          dialog.OK_Button.PerformClick()
                          Return DirectCast(Projekt.geraeteliste(sn), obdavio_device)
                      End Function)
    End Function

    ''' <summary>Opens the device's window as a double click in the tree does.</summary>
    Private Shared Function Oeffnen(Of T As Form)(ByVal geraet As obdavio_device) As T
        Return Ui.Run(Function()
                          geraet.display(Projekt)
                          Return DirectCast(geraet.myfenster, T)
                      End Function)
    End Function

    <Theory>
    <InlineData("TRE2", "102", GetType(dialog_tre2))>
    <InlineData("FAA1250", "103", GetType(dialog_faa1250))>
    <InlineData("FVU1210", "104", GetType(dialog_vsw))>
    <InlineData("HBA30", "106", GetType(dialog_hba30))>
    Public Sub A_device_without_known_memory_opens_its_window_with_name_remark_and_version(ByVal typ As String, ByVal sn As String, ByVal fenster As Type)
        Dim geraet = Hinzufuegen(typ, sn)
        Dim dialog = Oeffnen(Of dialog_dummy)(geraet)
        Assert.IsType(fenster, dialog)
        Ui.Run(Sub()
                   Assert.True(dialog.Visible)
                   Assert.Equal("nicht ausgelesen", dialog.l_software.Text)
                   Assert.Equal("", dialog.l_text.Text)
                   dialog.tb_bemerkung.Text = "Keller"
                   dialog.Close()
               End Sub)
        Assert.Equal("Keller", geraet.bemerkung)
        Assert.False(geraet.is_visible)
    End Sub

    ''' <summary>
    ''' The first code slot (byte 32), deactivated, gets the door-opener function (its relay bit kept) and code 4711: a cPAKL keeps it
    ''' as six decimal digits, an A-Codelock as eight digits in four bytes.
    ''' </summary>
    <Theory>
    <InlineData("cPAKL", "201", GetType(dialog_cpak), New Byte() {0, 0, 4, 7, 1, 1})>
    <InlineData("A-Codelock", "202", GetType(dialog_cs_pes), New Byte() {0, 0, &H47, &H11})>
    Public Sub A_code_lock_shows_its_twelve_slots_and_writes_a_code_into_the_first(ByVal typ As String, ByVal sn As String, ByVal fenster As Type, ByVal code As Byte())
        Dim geraet = Hinzufuegen(typ, sn)
        Dim dialog = Oeffnen(Of dialog_cpak)(geraet)
        Assert.IsType(fenster, dialog)
        Ui.Run(Sub()
                   Dim plaetze = dialog.gb_codes.Controls.OfType(Of UC_Ami11200).ToList()
                   Assert.Equal(12, plaetze.Count)
                   Assert.Equal(192, CInt(geraet.o_stoarage.get_byte(0, "32")))
                   plaetze(0).code.Text = "4711"
                   plaetze(0).cb_f.SelectedIndex = 0
                   dialog.Close()
               End Sub)
        Assert.Equal(64, CInt(geraet.o_stoarage.get_byte(0, "32")))
        Assert.Equal(code, Enumerable.Range(33, code.Length).Select(Function(i) geraet.o_stoarage.get_byte(0, CStr(i))).ToArray())
    End Sub

    ''' <summary>
    ''' A key typed into "Schlüssel dem Projekt hinzufügen" joins the project's list; Einlernen gives it
    ''' the reader's first free slot (byte 32: function byte, then the key's six bytes from its end),
    ''' and the function chosen for it is written into the slot's first byte.
    ''' </summary>
    <Fact>
    Public Sub A_key_added_to_the_project_and_given_to_an_iPAKL_is_in_its_image()
        Dim leser = Hinzufuegen("iPAKL", "301")
        Dim dialog = Oeffnen(Of dialog_ipakl)(leser)
        Klick(dialog.b_neu)
        Dim eingabe = Fenster(Of dialog_key_add)()
        Auf(eingabe, Sub()
                         eingabe.tb_key.Text = "0123456789AB"
                         eingabe.tb_bezeichnung.Text = "Haustür"
                         eingabe.OK_Button.PerformClick()
                         ' Adding empties the field; OK again adds no all-zero key.
                         eingabe.OK_Button.PerformClick()
                         eingabe.Close()
                     End Sub)
        Ui.Run(Sub()
                   Dim key As AccessKey = Projekt.AC_Keylist("0123456789AB")
                   Assert.False(Projekt.AC_Keylist.Contains("000000000000"))
                   Assert.Same(key, dialog.lb_n_key.SelectedItem)
                   dialog.b_einlernen.PerformClick()
                   Assert.Equal({key}, dialog.lb_key.Items.Cast(Of Object).ToArray())
                   dialog.lb_key.SelectedItem = key
                   dialog.cb_funktion.SelectedIndex = 1
                   dialog.Close()
               End Sub)
        Assert.Equal({65, &HAB, &H89, &H67, &H45, &H23, &H1}, Enumerable.Range(32, 7).Select(Function(i) CInt(leser.o_stoarage.get_byte(0, CStr(i)))).ToArray())
        ' A reader deleted from the project frees its slot in every key (CleanUp).
        leser.CleanUp()
        Assert.False(DirectCast(Ui.Run(Function() Projekt.AC_Keylist("0123456789AB")), AccessKey).isactiv("301"))
    End Sub

    ''' <summary>
    ''' While "Schlüssel einlesen" is open, the reader's frames reach form_main as on the bus: "$A1",
    ''' its AS address and the first half of the transponder, then a 9-character frame with the
    ''' second half. The transponder (its byte pairs reversed) is taken into the project, and
    ''' Einlernen writes it into the reader's first slot (page 1, byte 0) with the chosen function.
    ''' </summary>
    <Fact>
    Public Sub A_transponder_handed_to_ToKeylist_lands_in_a_tLeser_M_list()
        Dim leser = Hinzufuegen("tLeser-M", "401")
        Dim dialog = Oeffnen(Of dialog_tLeser_M)(leser)
        Klick(dialog.b_neu)
        Dim einlesen = Fenster(Of dialog_read_keym)()
        Ui.Run(Sub()
                   Dim haupt = CymeLin.My.MyProject.Forms.form_main
                   Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                   GetType(form_main).GetMethod("auswerten", flags).Invoke(haupt, {"$A1051234"})
                   GetType(form_main).GetMethod("ToKeylist", flags).Invoke(haupt, {"%5678ABCD"})
                   Assert.Equal({"78563412: default"}, einlesen.lb_keys.Items.Cast(Of Object).Select(Function(k) k.ToString).ToArray())
                   einlesen.OK_Button.PerformClick()
                   Dim key As tkey_m = Projekt.AC_M_Keylist("78563412")
                   Assert.Equal({key}, dialog.lb_n_key.Items.Cast(Of Object).ToArray())
                   dialog.lb_n_key.SelectedItem = key
                   dialog.b_einlernen.PerformClick()
                   dialog.lb_key.SelectedItem = key
                   dialog.cb_funktion.SelectedIndex = 6
                   dialog.Close()
               End Sub)
        Assert.Equal({70, &HFF, &H78, &H56, &H34, &H12}, Enumerable.Range(0, 6).Select(Function(i) CInt(leser.o_stoarage.get_byte(1, CStr(i)))).ToArray())
    End Sub

    ''' <summary>
    ''' A device the search found but did not recognise (class "6", so among the function
    ''' extensions) opens the type choice instead of a window; the type chosen there takes its place
    ''' under the same serial number and keeps the version the bus told.
    ''' </summary>
    <Fact>
    Public Sub An_unrecognised_device_gets_a_type_through_dialog_device_selection()
        ProjectTests.Hauptfenster()
        Dim unbekannt = Ui.Run(Function()
                                   Dim gefunden As New obdavio_device("501", "0", "6")
                                   gefunden.sw_version = "1.2.3"
                                   Projekt.geraeteliste.Add(gefunden, "501")
                                   Return gefunden
                               End Function)
        Ui.Post(Sub() unbekannt.display(Projekt))
        Dim wahl = Fenster(Of dialog_device_selection)()
        Auf(wahl, Sub()
                      Assert.True(wahl.rb_senakt.Checked)
                      wahl.ListBox2.SelectedItem = "TRE2"
                      Assert.Equal("501", wahl.Seriennummer1.Text)
                  End Sub)
        Klick(wahl.OK_Button)
        Assert.True(Warten(Function() Not wahl.Visible))
        Dim geraet = Ui.Run(Function() DirectCast(Projekt.geraeteliste("501"), obdavio_device))
        Assert.IsType(Of Tre2Device)(geraet)
        Assert.Equal("TRE2:501", geraet.GetName())
        Assert.Equal("1.2.3", geraet.sw_version)
    End Sub

    ''' <summary>
    ''' "Schlüssel einlesen" at COM3: the key-reader stand-in (stubs/KeyReader) plays the reader on a
    ''' pseudo-terminal linked as COM3 in the working directory, where Mono opens that port name, and
    ''' the key it sends lands in the project's list. Mono opens a pseudo-terminal only with
    ''' stubs/bus/ptyshim.c preloaded; without it, the test runs itself again in a Mono that has it.
    ''' </summary>
    <Fact>
    Public Sub A_key_read_from_the_key_reader_lands_in_the_project_list()
        If Environment.GetEnvironmentVariable("CYMELIN_PROGRAMMLAUF") <> "1" Then
            Dim stubs = IO.Path.Combine(Wurzel, "stubs")
            Ausfuehren("dotnet", "build """ & IO.Path.Combine(stubs, "KeyReader", "KeyReader.vbproj") & """ -o KeyReader -nologo -v q")
            Eigener_Lauf(GetType(AccessTests), vorladen:=BusTests.Shim_gebaut())
            Return
        End If
        Dim leser = Hinzufuegen("iPAKL", "302")
        Dim dialog = Oeffnen(Of dialog_ipakl)(leser)
        Dim standin = Process.Start(New ProcessStartInfo("mono", "KeyReader/KeyReader.exe COM3") With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        Dim gelesen As String = Nothing
        Try
            Assert.Contains("COM3", standin.StandardOutput.ReadLine())
            Klick(dialog.b_neu)
            Dim eingabe = Fenster(Of dialog_key_add)()
            Auf(eingabe, Sub()
                             eingabe.cb_read_key.Checked = True
                             eingabe.cb_com.SelectedIndex = 2
                         End Sub)
            standin.StandardInput.WriteLine("00112233CAFE")
            Warten(Function() eingabe.Invoke(Function() eingabe.tb_key.Text) = "00112233CAFE")
            Auf(eingabe, Sub()
                             eingabe.tb_bezeichnung.Text = "Briefkasten"
                             eingabe.OK_Button.PerformClick()
                         End Sub)
            gelesen = Ui.Run(Function() CStr(dialog.lb_n_key.SelectedItem?.ToString()))
        Finally
            ' A window left open would keep the test runner from ending.
            Ui.Run(Sub()
                       For Each offen In Application.OpenForms.OfType(Of dialog_key_add).ToList()
                           offen.Close()
                       Next
                       dialog.Close()
                   End Sub)
            standin.StandardInput.Close()
            standin.WaitForExit(10000)
        End Try
        Assert.Equal("00112233CAFE: Briefkasten", gelesen)
    End Sub

    ''' <summary>No list of "Gerät hinzufügen" offers the VSW05; the bus search finds it (code 681).</summary>
    <Fact>
    Public Sub A_VSW05_found_on_the_bus_opens_its_window()
        ProjectTests.Hauptfenster()
        Dim geraet = Ui.Run(Function()
                                Dim gefunden As New obdavio_device("105", "0", "6")
                                Projekt.geraeteliste.Add(gefunden, "105")
                                Geraet_identifizieren("681", "6", gefunden, Projekt, "000")
                                Dim vsw05 As obdavio_device = Projekt.geraeteliste("105")
                                ' Offline, the default image stands in for the read from the device.
                                vsw05.standard()
                                Return vsw05
                            End Function)
        Dim dialog = Oeffnen(Of dialog_vsw05)(geraet)
        Ui.Run(Sub() dialog.Close())
    End Sub

End Class
