Imports System.Threading

''' <summary>
''' Drives the program's windows from a test. Windows live on a thread with a message loop, as in
''' the program; the test acts on them through Invoke/BeginInvoke and waits for results.
''' </summary>
Public Module Ui

    ''' <summary>The repository's folder, above the tests' build output.</summary>
    Public ReadOnly Wurzel As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))

    Private ui_thread As Thread
    Private marshal As Control

    ''' <summary>A thread with its own message loop for tests that create windows directly.</summary>
    Public Sub Run(ByVal action As Action)
        Starten()
        Dim fehler As Exception = Nothing
        marshal.Invoke(Sub()
                           Try
                               action()
                           Catch ex As Exception
                               fehler = ex
                           End Try
                       End Sub)
        If fehler IsNot Nothing Then Throw New Exception("on the UI thread", fehler)
    End Sub

    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Dim ergebnis As T
        Run(Sub() ergebnis = f())
        Return ergebnis
    End Function

    ''' <summary>Starts an action on the UI thread without waiting, for one that opens a modal window.</summary>
    Public Sub Post(ByVal action As Action)
        Starten()
        marshal.BeginInvoke(action)
    End Sub

    Private Sub Starten()
        If ui_thread IsNot Nothing Then Return
        Dim bereit As New ManualResetEvent(False)
        ui_thread = New Thread(Sub()
                                   marshal = New Control
                                   Dim h = marshal.Handle
                                   bereit.Set()
                                   Application.Run()
                               End Sub)
        ui_thread.SetApartmentState(ApartmentState.STA)
        ui_thread.IsBackground = True
        ui_thread.Start()
        bereit.WaitOne()
    End Sub

    ''' <summary>Waits until cond holds, up to the given time.</summary>
    Public Function Warten(ByVal cond As Func(Of Boolean), Optional ByVal sekunden As Integer = 15) As Boolean
        Dim ende = DateTime.Now.AddSeconds(sekunden)
        Do
            Try
                If cond() Then Return True
            Catch ex As InvalidOperationException
            End Try
            If DateTime.Now > ende Then Return False
            Thread.Sleep(100)
        Loop
    End Function

    Private Function Offen() As List(Of Form)
        For versuch = 1 To 10
            Try
                Return Application.OpenForms.Cast(Of Form).ToList()
            Catch ex As InvalidOperationException
                Thread.Sleep(20)
            End Try
        Next
        Return New List(Of Form)
    End Function

    ''' <summary>The first visible window of type T, waiting for it to open.</summary>
    Public Function Fenster(Of T As Form)(Optional ByVal sekunden As Integer = 15, Optional ByVal auf_thread As Thread = Nothing) As T
        Dim gefunden As T = Nothing
        Warten(Function()
                   gefunden = Offen().OfType(Of T).FirstOrDefault(Function(f) f.Visible AndAlso Geladen(f) AndAlso (auf_thread Is Nothing OrElse f.Invoke(Function() Thread.CurrentThread) Is auf_thread))
                   Return gefunden IsNot Nothing
               End Function, sekunden)
        Assert.True(gefunden IsNot Nothing, GetType(T).Name & " did not open")
        Return gefunden
    End Function

    ''' <summary>
    ''' Mono makes a window Visible before its Load runs, and maps its child windows in between in a
    ''' message loop of its own, where a test's Invoke may run first: the window counts as open once
    ''' Mono's private is_loaded is set.
    ''' </summary>
    Private Function Geladen(ByVal f As Form) As Boolean
        Dim feld = GetType(Form).GetField("is_loaded", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return feld Is Nothing OrElse CBool(feld.GetValue(f))
    End Function

    ''' <summary>Clicks a button of the window that owns it, without waiting for the click to end.</summary>
    Public Sub Klick(ByVal knopf As Button)
        knopf.BeginInvoke(New Action(AddressOf knopf.PerformClick))
    End Sub

    ''' <summary>Runs an action on the thread of the given window and waits for it.</summary>
    Public Sub Auf(ByVal fenster As Control, ByVal action As Action)
        fenster.Invoke(action)
    End Sub

    ''' <summary>
    ''' Answers the open message box with the button of the given text and returns the message.
    ''' </summary>
    Public Function Antworten(ByVal knopftext As String, Optional ByVal sekunden As Integer = 15) As String
        Dim box As Form = Nothing
        Assert.True(Warten(Function()
                               box = Offen().FirstOrDefault(Function(f) f.GetType.Name.Contains("MessageBox") And f.Visible)
                               Return box IsNot Nothing
                           End Function, sekunden), "no message box")
        Dim text As String = ""
        Dim knopf As Button = Nothing
        box.Invoke(Sub()
                       For Each c As Control In Alle(box)
                           If TypeOf c Is Button AndAlso c.Text = knopftext Then knopf = c
                           If TypeOf c Is Label Then text &= c.Text
                       Next
                       text &= box.Text
                   End Sub)
        ' Mono's message box draws its text itself; the form keeps it in a private field.
        Dim feld = box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If feld IsNot Nothing Then text = feld.GetValue(box) & text
        Assert.True(knopf IsNot Nothing, "no button " & knopftext & " in message box " & text)
        Klick(knopf)
        Warten(Function() Not box.Visible)
        Return text
    End Function

    Private Iterator Function Alle(ByVal c As Control) As IEnumerable(Of Control)
        For Each k As Control In c.Controls
            Yield k
            For Each kk In Alle(k)
                Yield kk
            Next
        Next
    End Function

    ''' <summary>
    ''' True in a test run of its own. Otherwise runs the calling test there, with the argument on
    ''' its command line and the library to preload, if any, and asserts that it passed: a test that
    ''' runs the whole program from its start has Windows Forms to itself, as in the program's own
    ''' process.
    ''' </summary>
    Public Function Eigener_Lauf(ByVal klasse As Type, Optional ByVal argument As String = "", Optional ByVal vorladen As String = Nothing, <Runtime.CompilerServices.CallerMemberName> Optional ByVal name As String = "") As Boolean
        If Environment.GetEnvironmentVariable("CYMELIN_PROGRAMMLAUF") = "1" Then Return True
        Dim start As New ProcessStartInfo("mono", "xunit.console.exe CymeLin.Tests.dll -noshadow -method " & klasse.FullName & "." & name & " " & argument) With {
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False,
            .RedirectStandardOutput = True, .RedirectStandardError = True}
        start.EnvironmentVariables("CYMELIN_PROGRAMMLAUF") = "1"
        If vorladen IsNot Nothing Then start.EnvironmentVariables("LD_PRELOAD") = vorladen
        Dim ausgabe As New Text.StringBuilder
        Using lauf = Process.Start(start)
            AddHandler lauf.OutputDataReceived, Sub(s, e) Anhaengen(ausgabe, e.Data)
            AddHandler lauf.ErrorDataReceived, Sub(s, e) Anhaengen(ausgabe, e.Data)
            lauf.BeginOutputReadLine()
            lauf.BeginErrorReadLine()
            ' After its summary a run may still wait in the program's closing question; it is ended.
            ' The results stand before "Finished:": the summary follows the unloading of the run's
            ' application domain, which can hang on the program's threads, and then is not awaited.
            Warten(Function() lauf.HasExited OrElse Text_von(ausgabe).Contains("Finished:"), 300)
            Warten(Function() lauf.HasExited OrElse Text_von(ausgabe).Contains("Total: "), 30)
            If Not lauf.WaitForExit(5000) Then lauf.Kill()
        End Using
        Dim ausgang = Text_von(ausgabe)
        Assert.True(If(ausgang.Contains("Total: "), ausgang.Contains("Total: 1, Errors: 0, Failed: 0"), ausgang.Contains("Finished:") AndAlso Not ausgang.Contains("[FAIL]")), ausgang)
        Return False
    End Function

    Private Function Text_von(ByVal puffer As Text.StringBuilder) As String
        SyncLock puffer
            Return puffer.ToString()
        End SyncLock
    End Function

    Private Sub Anhaengen(ByVal puffer As Text.StringBuilder, ByVal zeile As String)
        SyncLock puffer
            puffer.AppendLine(zeile)
        End SyncLock
    End Sub

    ''' <summary>Runs a program in the tests' folder and fails with its output unless it ends well.</summary>
    Public Sub Ausfuehren(ByVal programm As String, ByVal argumente As String)
        Dim start As New ProcessStartInfo(programm, argumente) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True,
                                                                     .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        Using lauf = Process.Start(start)
            Dim fehler = lauf.StandardError.ReadToEndAsync()
            Dim ausgabe = lauf.StandardOutput.ReadToEndAsync()
            If Not lauf.WaitForExit(180000) Then lauf.Kill()
            lauf.WaitForExit()
            Assert.True(lauf.ExitCode = 0, programm & " " & argumente & vbLf & ausgabe.Result & fehler.Result)
        End Using
    End Sub

    ''' <summary>
    ''' Runs an action with the recording opener of stubs/xdg-open first on PATH and returns the
    ''' addresses it was handed, once there are as many as asked for.
    ''' </summary>
    Public Function Geoeffnet(ByVal aktion As Action, Optional ByVal anzahl As Integer = 1) As String
        Dim protokoll = IO.Path.GetTempFileName()
        Dim pfad = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", IO.Path.Combine(Wurzel, "stubs", "xdg-open") & ":" & pfad)
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", protokoll)
        Try
            aktion()
            Warten(Function() IO.File.ReadAllText(protokoll).Split(ControlChars.Lf).Length > anzahl)
            Return IO.File.ReadAllText(protokoll)
        Finally
            Environment.SetEnvironmentVariable("PATH", pfad)
            Environment.SetEnvironmentVariable("XDG_OPEN_LOG", Nothing)
            IO.File.Delete(protokoll)
        End Try
    End Function

    ''' <summary>Starts the program as its Main does.</summary>
    Public Function Programmstart() As Thread
        Dim programm As New Thread(Sub() CymeLin.My.MyApplication.Main(New String() {}))
        programm.SetApartmentState(ApartmentState.STA)
        programm.IsBackground = True
        programm.Start()
        Return programm
    End Function

End Module
