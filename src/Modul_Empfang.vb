''' <summary>
''' Mono never raises SerialPort.DataReceived. After the program opens a port, Empfang_starten
''' watches it and raises the event itself while bytes wait, so the program's own handlers run
''' there as well, one call at a time on a worker thread, as .NET does. On .NET it does nothing.
''' </summary>
Module Modul_Empfang

    Public Sub Empfang_starten(ByVal port As System.IO.Ports.SerialPort)
        Dim ausloesen = GetType(System.IO.Ports.SerialPort).GetMethod("OnDataReceived", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(System.IO.Ports.SerialDataReceivedEventArgs)}, Nothing)
        If Type.GetType("Mono.Runtime") Is Nothing OrElse ausloesen Is Nothing Then Return
        Dim beobachter As New Threading.Thread(Sub()
                                                   Try
                                                       Do While port.IsOpen
                                                           If port.BytesToRead > 0 Then
                                                               Try
                                                                   ausloesen.Invoke(port, {Nothing})
                                                               Catch ex As Reflection.TargetInvocationException
                                                                   ' As with the real event, a failing handler does not stop the port.
                                                               End Try
                                                           End If
                                                           Threading.Thread.Sleep(5)
                                                       Loop
                                                   Catch ex As Exception
                                                       ' The port was closed while it was watched.
                                                   End Try
                                               End Sub)
        beobachter.IsBackground = True
        beobachter.Start()
    End Sub

End Module
