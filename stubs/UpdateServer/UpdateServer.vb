' Stand-in for the vendor's download page, a server: the program's update check (StartInfo_Load)
' reads the page, looks for a setup file newer than itself and downloads it. This server lists the
' files of a folder as links and serves them. The program's host name is pointed at it from outside
' the program, through the proxy setting Mono's web requests read:
'     mono UpdateServer.exe <port> <folder>
'     http_proxy=http://127.0.0.1:<port>/ MONO_IOMAP=all mono CymeLin.exe
' Every path ending in "/" gets the listing; any other path gets the file of that name, or 404.
Imports System.IO
Imports System.Net

Module UpdateServer

    Sub Main(ByVal args As String())
        Dim port As String = If(args.Length > 0, args(0), "8080")
        Dim ordner As String = If(args.Length > 1, args(1), Directory.GetCurrentDirectory)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        Console.WriteLine("Download-Seite auf Port " & port & ": " & ordner)
        Do
            Dim kontext As HttpListenerContext = listener.GetContext
            Dim pfad As String = kontext.Request.Url.AbsolutePath
            Dim antwort As HttpListenerResponse = kontext.Response
            Dim inhalt As Byte()
            Console.WriteLine(kontext.Request.HttpMethod & " " & kontext.Request.RawUrl)
            If pfad.EndsWith("/") Then
                Dim seite As New Text.StringBuilder("<html><body>" & vbLf)
                For Each datei As String In Directory.GetFiles(ordner)
                    Dim name As String = Path.GetFileName(datei)
                    seite.Append("<a href=""" & name & """>" & name & "</a><br>" & vbLf)
                Next
                seite.Append("</body></html>" & vbLf)
                inhalt = Text.Encoding.UTF8.GetBytes(seite.ToString)
                antwort.ContentType = "text/html; charset=utf-8"
            ElseIf File.Exists(Path.Combine(ordner, Path.GetFileName(pfad))) Then
                inhalt = File.ReadAllBytes(Path.Combine(ordner, Path.GetFileName(pfad)))
                antwort.ContentType = "application/octet-stream"
            Else
                inhalt = New Byte() {}
                antwort.StatusCode = 404
            End If
            antwort.ContentLength64 = inhalt.Length
            antwort.OutputStream.Write(inhalt, 0, inhalt.Length)
            antwort.Close()
        Loop
    End Sub

End Module
