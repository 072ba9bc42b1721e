' Stand-in for the vendor's download page, a server: the program's update check (StartInfo_Load)
' reads the page over HTTPS, looks for a setup file newer than itself and downloads it. This
' server lists the files of a folder as links and serves them. The program's host name is pointed
' at it from outside the program, through the proxy setting Mono's web requests read: the program
' asks the proxy to connect to the host (CONNECT), and this server then answers as that host over
' TLS, with the certificate of a PKCS#12 file (no password), which the program must trust:
'     mono UpdateServer.exe <port> <folder> <certificate.pfx>
'     http_proxy=http://127.0.0.1:<port>/ MONO_IOMAP=all mono CymeLin.exe
' Every path ending in "/" gets the listing; any other path gets the file of that name, or 404.
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates

Module UpdateServer

    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8080)
        Dim ordner As String = If(args.Length > 1, args(1), Directory.GetCurrentDirectory)
        Dim zertifikat As New X509Certificate2(args(2), "")
        Dim listener As New TcpListener(IPAddress.Any, port)
        listener.Start()
        Console.WriteLine("Download-Seite auf Port " & port & ": " & ordner)
        Do
            Using verbindung As TcpClient = listener.AcceptTcpClient
                Try
                    Bedienen(verbindung.GetStream, ordner, zertifikat)
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

    ' One connection: the CONNECT to the host, then one request over TLS.
    Private Sub Bedienen(ByVal netz As Stream, ByVal ordner As String, ByVal zertifikat As X509Certificate2)
        If Not Kopf_lesen(netz).StartsWith("CONNECT ") Then
            Antworten(netz, "405 Method Not Allowed", "text/plain", New Byte() {})
            Return
        End If
        Dim ok As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
        netz.Write(ok, 0, ok.Length)
        Using tls As New SslStream(netz)
            tls.AuthenticateAsServer(zertifikat)
            Dim zeile As String = Kopf_lesen(tls).Split(CChar(vbCr))(0)
            Console.WriteLine(zeile)
            Dim pfad As String = Uri.UnescapeDataString(zeile.Split(" "c)(1))
            If pfad.EndsWith("/") Then
                Dim seite As New Text.StringBuilder("<html><body>" & vbLf)
                For Each datei As String In Directory.GetFiles(ordner)
                    Dim name As String = Path.GetFileName(datei)
                    seite.Append("<a href=""" & name & """>" & name & "</a><br>" & vbLf)
                Next
                seite.Append("</body></html>" & vbLf)
                Antworten(tls, "200 OK", "text/html; charset=utf-8", Text.Encoding.UTF8.GetBytes(seite.ToString))
            ElseIf File.Exists(Path.Combine(ordner, Path.GetFileName(pfad))) Then
                Antworten(tls, "200 OK", "application/octet-stream", File.ReadAllBytes(Path.Combine(ordner, Path.GetFileName(pfad))))
            Else
                Antworten(tls, "404 Not Found", "text/plain", New Byte() {})
            End If
        End Using
    End Sub

    ' A request's head, up to the empty line.
    Private Function Kopf_lesen(ByVal strom As Stream) As String
        Dim kopf As New Text.StringBuilder
        Do Until kopf.ToString.EndsWith(vbCrLf & vbCrLf)
            Dim b As Integer = strom.ReadByte
            If b < 0 Then Exit Do
            kopf.Append(ChrW(b))
        Loop
        Return kopf.ToString
    End Function

    Private Sub Antworten(ByVal strom As Stream, ByVal status As String, ByVal art As String, ByVal inhalt As Byte())
        Dim kopf As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: " & art & vbCrLf &
            "Content-Length: " & inhalt.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        strom.Write(kopf, 0, kopf.Length)
        strom.Write(inhalt, 0, inhalt.Length)
        strom.Flush()
    End Sub

End Module
