Imports CymeLin

Public Class StartTests

    ''' <summary>
    ''' Without a key StartInfo offers the demo; the demo opens the main window offline, and
    ''' Aktion › Beenden in the main window ends the program's message loop. The program runs in a
    ''' test run of its own (Eigener_Lauf).
    ''' </summary>
    <Fact>
    Public Sub Demo_opens_the_main_window_offline_and_Beenden_ends_the_program()
        If Not Eigener_Lauf(GetType(StartTests)) Then Return
        Dim programm = Programmstart()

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
