Imports System.Threading
Imports CymeLin

Public Class StartTests

    ''' <summary>
    ''' Without a key StartInfo offers the demo; the demo opens the main window offline, and
    ''' Aktion › Beenden in the main window ends the program's message loop. The program runs in a
    ''' test run of its own, so it has Windows Forms to itself, as in its own process.
    ''' </summary>
    <Fact>
    Public Sub Demo_opens_the_main_window_offline_and_Beenden_ends_the_program()
        If Environment.GetEnvironmentVariable("CYMELIN_PROGRAMMLAUF") = "1" Then
            Programmlauf()
            Return
        End If
        Dim start As New ProcessStartInfo("mono", "xunit.console.exe CymeLin.Tests.dll -noshadow -appdomains denied -method CymeLin.Tests.StartTests.Demo_opens_the_main_window_offline_and_Beenden_ends_the_program") With {
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False, .RedirectStandardOutput = True}
        start.EnvironmentVariables("CYMELIN_PROGRAMMLAUF") = "1"
        Using lauf = Process.Start(start)
            Dim ausgabe = lauf.StandardOutput.ReadToEndAsync()
            If Not lauf.WaitForExit(120000) Then lauf.Kill()
            Assert.Contains("Total: 1, Errors: 0, Failed: 0", ausgabe.Result)
        End Using
    End Sub

    Private Shared Sub Programmlauf()
        Dim programm As New Thread(Sub() CymeLin.My.MyApplication.Main(New String() {}))
        programm.SetApartmentState(ApartmentState.STA)
        programm.IsBackground = True
        programm.Start()

        Dim start = Fenster(Of StartInfo)()
        Assert.True(Warten(Function() start.b_demo.Visible))
        Klick(start.b_demo)

        Dim info = Fenster(Of dialog_register_info)()
        Klick(info.b_demo)

        Dim haupt = Fenster(Of form_main)()
        Assert.True(Warten(Function() haupt.Text.Contains("Demoversion")))
        Assert.True(haupt.demo)
        Assert.False(haupt.OnlineToolStripMenuItem.Enabled)
        Assert.False(start.Visible)

        haupt.BeginInvoke(New Action(AddressOf haupt.BeendenToolStripMenuItem.PerformClick))
        Assert.True(programm.Join(15000), "the program did not end")
    End Sub

End Class
