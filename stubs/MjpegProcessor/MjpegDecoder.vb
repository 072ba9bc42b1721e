' Stand-in for the MjpegProcessor library (outside code that no package registry serves).
' It reads the multipart MJPEG stream of a camera over HTTP, cuts out each JPEG frame (from the
' start marker FF D8 to the end marker FF D9) and raises FrameReady with the frame's Bitmap on the
' thread that created the decoder (the window's UI thread).
Imports System.IO
Imports System.Net
Imports System.Threading

Namespace Global.MjpegProcessor

    Public Class FrameReadyEventArgs
        Inherits EventArgs
        Public Property Bitmap As System.Drawing.Bitmap
    End Class

    Public Class MjpegDecoder
        Public Event FrameReady As EventHandler(Of FrameReadyEventArgs)

        Private ReadOnly kontext As SynchronizationContext
        Private antwort As WebResponse
        Private laeuft As Boolean

        Public Sub New()
            kontext = If(SynchronizationContext.Current, New SynchronizationContext())
        End Sub

        Public Sub ParseStream(ByVal uri As Uri)
            StopStream()
            laeuft = True
            Dim leser As New Thread(Sub() Lesen(uri))
            leser.IsBackground = True
            leser.Start()
        End Sub

        Public Sub StopStream()
            laeuft = False
            Try
                ' Closing the response ends a read that is waiting for the camera.
                If antwort IsNot Nothing Then antwort.Close()
            Catch ex As Exception
            End Try
        End Sub

        Private Sub Lesen(ByVal uri As Uri)
            Try
                antwort = WebRequest.Create(uri).GetResponse()
                Dim strom As New BufferedStream(antwort.GetResponseStream())
                Dim puffer As New MemoryStream
                Dim vorher As Integer = -1
                Dim imBild As Boolean = False
                Do While laeuft
                    Dim b As Integer = strom.ReadByte()
                    If b < 0 Then Exit Do
                    If Not imBild Then
                        If vorher = &HFF AndAlso b = &HD8 Then
                            imBild = True
                            puffer.SetLength(0)
                            puffer.WriteByte(&HFF)
                            puffer.WriteByte(&HD8)
                        End If
                    Else
                        puffer.WriteByte(CByte(b))
                        If vorher = &HFF AndAlso b = &HD9 Then
                            imBild = False
                            Melden(puffer.ToArray())
                        End If
                    End If
                    vorher = b
                Loop
            Catch ex As Exception
                ' The camera is gone or the stream was stopped: no more frames.
            End Try
        End Sub

        Private Sub Melden(ByVal jpeg As Byte())
            Dim bild As System.Drawing.Bitmap
            Try
                Using ms As New MemoryStream(jpeg)
                    bild = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(ms))
                End Using
            Catch ex As ArgumentException
                Return ' a damaged frame is skipped
            End Try
            kontext.Post(Sub(s) If laeuft Then RaiseEvent FrameReady(Me, New FrameReadyEventArgs With {.Bitmap = bild}), Nothing)
        End Sub
    End Class

End Namespace
