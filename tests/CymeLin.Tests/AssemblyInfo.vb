' Windows share one display and the program's default instances; tests run one after another.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
' The test thread with a message loop (Ui) makes the first control of the run, before any test:
' Mono hands every WindowsFormsSynchronizationContext post (the camera frames of the MJPEG decoder)
' to the thread of the process's first control. A run of its own (Eigener_Lauf) leaves that to
' the program it starts.
<Assembly: Xunit.TestFramework("CymeLin.Tests.Testrahmen", "CymeLin.Tests")>

Public Class Testrahmen
    Inherits Xunit.Sdk.XunitTestFramework

    Public Sub New(ByVal sink As Xunit.Abstractions.IMessageSink)
        MyBase.New(sink)
        If Environment.GetEnvironmentVariable("CYMELIN_PROGRAMMLAUF") <> "1" Then Ui.Run(Sub() Application.DoEvents())
    End Sub

End Class
