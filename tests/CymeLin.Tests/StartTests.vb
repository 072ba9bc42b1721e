Imports System.Threading
Imports CymeLin

Public Class StartTests

    ''' <summary>
    ''' Without a key StartInfo offers the demo; the demo opens the main window offline, and closing
    ''' the main window ends the program's message loop.
    ''' </summary>
    <Fact>
    Public Sub Demo_opens_the_main_window_offline_and_closing_it_ends_the_program()
        ' Windows Forms starts up once per process; the test thread's message loop does that first.
        Ui.Run(Sub() Application.DoEvents())
        Dim programm As New Thread(Sub() CymeLin.My.MyApplication.Main(New String() {}))
        programm.SetApartmentState(ApartmentState.STA)
        programm.IsBackground = True
        programm.Start()

        Dim start = Fenster(Of StartInfo)(auf_thread:=programm)
        Assert.True(Warten(Function() start.b_demo.Visible))
        Klick(start.b_demo)

        Dim info = Fenster(Of dialog_register_info)(auf_thread:=programm)
        Klick(info.b_demo)

        Dim haupt = Fenster(Of form_main)(auf_thread:=programm)
        Assert.True(Warten(Function() haupt.Text.Contains("Demoversion")))
        Assert.True(haupt.demo)
        Assert.False(haupt.OnlineToolStripMenuItem.Enabled)
        Assert.False(start.Visible)

        Auf(haupt, Sub() haupt.Close())
        Assert.True(programm.Join(15000), "the program did not end")
    End Sub

End Class
