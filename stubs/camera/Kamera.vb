' Camera stand-in (not part of the program): serves an MJPEG stream of generated frames on
' http://127.0.0.1:<port>/stream, the way an IP camera gateway does, for tries and tests of the
' preset windows. Start: mono camera.exe [port] [seconds]; it stops by itself after the given
' seconds (default 600).
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Kamera

    Private ende As DateTime

    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8080)
        Dim sekunden As Integer = If(args.Length > 1, CInt(args(1)), 600)
        ende = DateTime.Now.AddSeconds(sekunden)
        Dim server As New TcpListener(IPAddress.Loopback, port)
        server.Start()
        Console.WriteLine("camera on http://127.0.0.1:" & port & "/stream")
        Do While DateTime.Now < ende
            If server.Pending() Then
                Dim client = server.AcceptTcpClient()
                Dim t As New Thread(Sub() Senden(client))
                t.IsBackground = True
                t.Start()
            Else
                Thread.Sleep(50)
            End If
        Loop
        server.Stop()
    End Sub

    Private Sub Senden(ByVal client As TcpClient)
        Try
            Using client
                Dim strom = client.GetStream()
                Dim leser As New StreamReader(strom, Encoding.ASCII)
                Dim zeile As String = leser.ReadLine()
                Do While Not String.IsNullOrEmpty(leser.ReadLine())
                Loop
                If zeile Is Nothing OrElse Not zeile.Contains(" /stream") Then
                    Schreiben(strom, "HTTP/1.0 404 Not Found" & vbCrLf & vbCrLf)
                    Return
                End If
                Schreiben(strom, "HTTP/1.0 200 OK" & vbCrLf & "Content-Type: multipart/x-mixed-replace; boundary=frame" & vbCrLf & vbCrLf)
                Dim nummer As Integer = 0
                Do While DateTime.Now < ende
                    Dim jpeg = Bild(nummer)
                    Schreiben(strom, "--frame" & vbCrLf & "Content-Type: image/jpeg" & vbCrLf & "Content-Length: " & jpeg.Length & vbCrLf & vbCrLf)
                    strom.Write(jpeg, 0, jpeg.Length)
                    Schreiben(strom, vbCrLf)
                    nummer += 1
                    Thread.Sleep(200)
                Loop
            End Using
        Catch ex As IOException
            ' the viewer closed the stream
        End Try
    End Sub

    Private Sub Schreiben(ByVal strom As Stream, ByVal text As String)
        Dim b = Encoding.ASCII.GetBytes(text)
        strom.Write(b, 0, b.Length)
    End Sub

    ''' <summary>A 320 x 240 test picture: a colour that changes with each frame and its number.</summary>
    Private Function Bild(ByVal nummer As Integer) As Byte()
        Using bmp As New Bitmap(320, 240)
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.FromArgb(40, (nummer * 16) Mod 256, 160))
                g.FillEllipse(Brushes.Orange, 20 + (nummer * 10) Mod 240, 80, 60, 60)
                g.DrawString("Kamera " & nummer, New Font(FontFamily.GenericSansSerif, 16), Brushes.White, 10, 10)
            End Using
            Using ms As New MemoryStream
                bmp.Save(ms, ImageFormat.Jpeg)
                Return ms.ToArray()
            End Using
        End Using
    End Function

End Module
