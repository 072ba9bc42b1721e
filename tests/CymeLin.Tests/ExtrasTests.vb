Imports System.IO
Imports System.Threading
Imports CymeLin

''' <summary>
''' The main window's remaining jobs: registration mail, links, update check, printing, expert
''' views, FBI61xx windows, copying a device between projects, closing, renaming and saving
''' projects. Jobs of the start window and jobs that end the program run the whole program from its
''' start in an application domain of its own (see StartTests).
''' </summary>
Public Class ExtrasTests

    Private Shared ReadOnly wurzel As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))

    ''' <summary>Runs the named steps in an application domain of their own.</summary>
    Private Shared Sub Programmlauf(ByVal schritte As String)
        Dim domain = AppDomain.CreateDomain("Programm", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            domain.SetData("schritte", schritte)
            domain.DoCallBack(AddressOf Ausfuehren)
        Finally
            AppDomain.Unload(domain)
        End Try
    End Sub

    ''' <summary>Assertion failures cannot cross application domains; their text can.</summary>
    Private Shared Sub Ausfuehren()
        Try
            GetType(ExtrasTests).GetMethod(CStr(AppDomain.CurrentDomain.GetData("schritte")), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing)
        Catch ex As Reflection.TargetInvocationException
            Throw New Exception(ex.InnerException.ToString)
        End Try
    End Sub

    ''' <summary>Starts the program as its Main does.</summary>
    Private Shared Function Programmstart() As Thread
        Dim programm As New Thread(Sub() CymeLin.My.MyApplication.Main(New String() {}))
        programm.SetApartmentState(ApartmentState.STA)
        programm.IsBackground = True
        programm.Start()
        Return programm
    End Function

    ''' <summary>The start window once it offers the demo (no key here).</summary>
    Private Shared Function Startfenster() As StartInfo
        Dim start = Fenster(Of StartInfo)(30)
        Assert.True(Warten(Function() start.b_demo.Visible))
        Return start
    End Function

    Private Shared Sub Abbrechen(ByVal start As StartInfo, ByVal programm As Thread)
        Klick(start.b_abbrechen)
        Assert.True(programm.Join(15000), "the program did not end")
    End Sub

    ''' <summary>
    ''' Demo › "Freischaltcode per E-Mail anfordern": an empty field shows its message; with all
    ''' fields filled the mail goes to the system's mail handler, here the recording xdg-open of
    ''' stubs/, and the form closes.
    ''' </summary>
    <Fact>
    Public Sub Registration_request_checks_the_fields_and_hands_the_mail_to_the_mail_handler()
        Dim protokoll = Path.GetTempFileName()
        Dim pfad = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", Path.Combine(wurzel, "stubs", "xdg-open") & ":" & pfad)
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", protokoll)
        Try
            Programmlauf(NameOf(Registrierung))
            Dim mail = File.ReadAllText(protokoll)
            Assert.StartsWith("mailto:activation@vendor.example?subject=Freischaltkey%20configo&body=Firma%3A%20Elektro%20Muster", mail)
            Assert.Contains("PSI%3A%204711", mail)
        Finally
            Environment.SetEnvironmentVariable("PATH", pfad)
            Environment.SetEnvironmentVariable("XDG_OPEN_LOG", Nothing)
            File.Delete(protokoll)
        End Try
    End Sub

    Private Shared Sub Registrierung()
        Dim programm = Programmstart()
        Dim start = Startfenster()
        Klick(start.b_demo)
        Dim info = Fenster(Of dialog_register_info)()
        Klick(info.b_register)
        Dim reg = Fenster(Of register)()
        Klick(reg.OK_Button)
        Assert.Contains("Bitte geben Sie ihre Firma ein", Antworten("OK"))
        Auf(reg, Sub()
                     reg.tb_firma.Text = "Elektro Muster"
                     reg.tb_vorname.Text = "Erika"
                     reg.tb_nachname.Text = "Muster"
                     reg.tb_strasse.Text = "Hauptstraße 1"
                     reg.PostalCodeTextBox.Text = "12345"
                     reg.CityTextBox.Text = "Musterstadt"
                     reg.PhoneTextBox.Text = "0301234"
                     reg.SerialTextBox.Text = "4711"
                 End Sub)
        Klick(reg.OK_Button)
        Assert.True(Warten(Function() Not reg.Visible))
        Assert.True(Warten(Function() File.ReadAllText(Environment.GetEnvironmentVariable("XDG_OPEN_LOG")).Contains(vbLf)))
        Klick(info.b_abbrechen)
        Assert.True(Warten(Function() Not info.Visible))
        Abbrechen(start, programm)
    End Sub

    ''' <summary>
    ''' "Registrieren und Seriennummer auslesen" without an interface asks whether to go on without
    ''' a serial number; Cancel keeps the start window. Hilfe › Hilfe hands the help address to
    ''' Process.Start, which Mono 6.8 hands to no opener: it fails with Win32Exception.
    ''' </summary>
    <Fact>
    Public Sub Registrieren_asks_without_an_interface_and_Hilfe_hands_its_address_to_the_system()
        Programmlauf(NameOf(Links))
    End Sub

    Private Shared Sub Links()
        Dim programm = Programmstart()
        Dim start = Startfenster()
        Klick(start.b_reg)
        Assert.Contains("Kein Interface gefunden", Antworten("Cancel"))
        Assert.True(start.Visible)

        Klick(start.b_demo)
        Klick(Fenster(Of dialog_register_info)().b_demo)
        Dim haupt = Fenster(Of form_main)()
        Dim fehler = Assert.ThrowsAny(Of Exception)(Sub() Auf(haupt, Sub() haupt.HilfelinkToolStripMenuItem.PerformClick()))
        Assert.IsType(Of ComponentModel.Win32Exception)(If(fehler.InnerException, fehler))
        haupt.BeginInvoke(New Action(AddressOf haupt.BeendenToolStripMenuItem.PerformClick))
        Assert.True(programm.Join(15000), "the program did not end")
    End Sub

    ''' <summary>
    ''' The update check at start reads the download page (the stand-in of stubs/UpdateServer,
    ''' reached through http_proxy), finds a newer setup file and shows dialog_updateinfo; "später"
    ''' goes on to the start window.
    ''' </summary>
    <Fact>
    Public Sub Update_check_offers_the_newer_setup_file_and_spaeter_goes_on()
        Dim ordner = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(ordner)
        File.WriteAllText(Path.Combine(ordner, "configo_setup1_13_0_0.exe"), "setup")
        Dim bau = Process.Start(New ProcessStartInfo("dotnet", "build -nologo -v q """ & Path.Combine(wurzel, "stubs", "UpdateServer", "UpdateServer.vbproj") & """") With {.UseShellExecute = False})
        bau.WaitForExit()
        Assert.Equal(0, bau.ExitCode)
        Dim frei As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        frei.Start()
        Dim port = CType(frei.LocalEndpoint, Net.IPEndPoint).Port
        frei.Stop()
        Dim server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(wurzel, "stubs", "UpdateServer", "bin", "Debug", "net48", "UpdateServer.exe") & """ " & port & " """ & ordner & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            Assert.StartsWith("Download-Seite", server.StandardOutput.ReadLine())
            Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port & "/")
            Programmlauf(NameOf(Aktualisierung))
        Finally
            Environment.SetEnvironmentVariable("http_proxy", Nothing)
            server.Kill()
            Directory.Delete(ordner, True)
        End Try
    End Sub

    Private Shared Sub Aktualisierung()
        Dim programm = Programmstart()
        Dim info = Fenster(Of dialog_updateinfo)(30)
        Assert.Equal("1.13.0.0", info.l_aktVersion.Text)
        Assert.Equal("1.12.0.0", info.l_instVersion.Text)
        Klick(info.b_spaeter)
        Abbrechen(Startfenster(), programm)
    End Sub

End Class
