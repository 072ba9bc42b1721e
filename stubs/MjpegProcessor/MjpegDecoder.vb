' Stand-in for the MjpegProcessor library (outside code that no package registry serves).
Namespace Global.MjpegProcessor

    Public Class FrameReadyEventArgs
        Inherits EventArgs
        Public Property Bitmap As System.Drawing.Bitmap
    End Class

    Public Class MjpegDecoder
        Public Event FrameReady As EventHandler(Of FrameReadyEventArgs)
        Public Sub ParseStream(ByVal uri As Uri)
        End Sub
        Public Sub StopStream()
        End Sub
    End Class

End Namespace
