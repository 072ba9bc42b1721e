' Stand-in for the bus interface (PC1-I, FBI1200, FBI1210) and for a set of devices on the
' two-wire bus, so that CymeLin can go online without the hardware. It is not part of the program.
' It opens a pseudo-terminal, links its slave where it is told, and answers every frame the program
' sends (Chr(1) payload Chr(4)) from its own state: one EEPROM image per device, kept in the
' program's .eep line format ("PPAA HH HH HH HH HH HH HH HH"), the class and the device and page
' selected, the checksum accumulator, programming mode, the voltmeter, the scope stream and the
' EEPROM socket of an FBI1210. One answer per request, in order, after a short delay. Every frame
' in and out is logged with its time.
'
'   mono Busgeraete.exe LINK GERAETE [BILDER [PROTOKOLL]]
'
' LINK: where the link to the pty goes; GERAETE: the device table (geraete.txt beside this file);
' BILDER: folder of the images (default: a temporary one); PROTOKOLL: log file (default: standard
' output). Commands on standard input: see Befehle.
Option Strict Off
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading

Module Busgeraete

    <DllImport("libc", SetLastError:=True)> Private Function posix_openpt(ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function grantpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function unlockpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function ptsname(ByVal fd As Integer) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function open(ByVal pfad As String, ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function tcgetattr(ByVal fd As Integer, ByVal termios As Byte()) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Sub cfmakeraw(ByVal termios As Byte())
    End Sub
    <DllImport("libc", SetLastError:=True)> Private Function tcsetattr(ByVal fd As Integer, ByVal wann As Integer, ByVal termios As Byte()) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function fcntl(ByVal fd As Integer, ByVal cmd As Integer, ByVal arg As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function read(ByVal fd As Integer, ByVal puffer As Byte(), ByVal anzahl As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function write(ByVal fd As Integer, ByVal puffer As Byte(), ByVal anzahl As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function symlink(ByVal ziel As String, ByVal link As String) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function rename(ByVal alt As String, ByVal neu As String) As Integer
    End Function

    Private Const O_RDWR As Integer = 2, O_NOCTTY As Integer = &H100, O_NONBLOCK As Integer = &H800, F_SETFL As Integer = 4

    Private Class Geraet
        Public Name As String
        Public Klasse As Char
        Public Kennung As String
        Public Sn As Integer
        Public Hw As String
        Public Fw As String
        Public Gesperrt As Boolean
        Public Seitenliste As New List(Of Integer)
        Public Vorlage As New Dictionary(Of Integer, Byte())
        Public Seiten As New Dictionary(Of Integer, Byte())
        Public Datei As String
    End Class

    Private ReadOnly zustand As New Object
    Private geraete As New List(Of Geraet)
    Private konfigordner As String
    Private bilder As String
    Private protokoll As TextWriter
    Private master As Integer
    Private link As String
    Private verzoegerung As Integer = 40

    ' Interface: serial (5 hex), firmware ("12" = 1.2), type (00 PC1-I, 01 FBI1200, 10 FBI1210),
    ' voltages in tenths of a volt.
    Private if_sn As String = "0A1B2"
    Private if_fw As String = "12"
    Private if_typ As String = "01"
    Private spannung As Integer = 240
    Private pspannung As Integer = 236

    Private klasse As Char = "0"c
    Private auswahl As Geraet
    Private seite As Integer = -1
    Private progmodus As Boolean
    Private stumm As Boolean
    Private scope As Boolean
    Private pruefsumme(3) As Byte
    Private sockel As New Dictionary(Of Integer, Byte())

    Private ReadOnly uhr As Stopwatch = Stopwatch.StartNew()
    Private ReadOnly ausgabe As New List(Of Tuple(Of Long, Long, String))
    Private folge As Long

    Sub Main(ByVal args As String())
        If args.Length < 2 Then
            Console.Error.WriteLine("mono Busgeraete.exe LINK GERAETE [BILDER [PROTOKOLL]]")
            Environment.Exit(2)
        End If
        link = Path.GetFullPath(args(0))
        konfigordner = Path.GetDirectoryName(Path.GetFullPath(args(1)))
        bilder = If(args.Length > 2, args(2), Path.Combine(Path.GetTempPath(), "busgeraete-" & Process.GetCurrentProcess().Id))
        Directory.CreateDirectory(bilder)
        protokoll = If(args.Length > 3, New StreamWriter(New FileStream(args(3), FileMode.Append, FileAccess.Write, FileShare.ReadWrite)) With {.AutoFlush = True}, Console.Out)

        For Each zeile In File.ReadAllLines(args(1))
            Zeile_lesen(zeile)
        Next
        Dim sockeldatei = Path.Combine(bilder, "FBI1210.eep")
        If File.Exists(sockeldatei) Then sockel = Bild_lesen(sockeldatei)

        master = posix_openpt(O_RDWR Or O_NOCTTY)
        If master < 0 OrElse grantpt(master) <> 0 OrElse unlockpt(master) <> 0 Then Throw New IOException("posix_openpt: " & Marshal.GetLastWin32Error())
        Dim slave = Marshal.PtrToStringAnsi(ptsname(master))
        ' The stand-in keeps its own slave open, so the program may close and reopen the port.
        Dim eigener = open(slave, O_RDWR Or O_NOCTTY)
        Dim termios(255) As Byte
        tcgetattr(eigener, termios)
        cfmakeraw(termios)
        tcsetattr(eigener, 0, termios)
        fcntl(master, F_SETFL, O_RDWR Or O_NONBLOCK)
        If File.Exists(link) OrElse Directory.Exists(link) OrElse symlink(slave, link) <> 0 Then
            File.Delete(link)
            If symlink(slave, link) <> 0 Then Throw New IOException("symlink " & link & ": " & Marshal.GetLastWin32Error())
        End If
        AddHandler Console.CancelKeyPress, Sub() Beenden()

        Starten(AddressOf Schreiber)
        Starten(AddressOf Befehle)
        Console.WriteLine("bereit " & link & " -> " & slave & ", Bilder in " & bilder)
        Leser()
    End Sub

    Private Sub Starten(ByVal arbeit As ThreadStart)
        Dim t As New Thread(arbeit)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub Beenden()
        File.Delete(link)
        Environment.Exit(0)
    End Sub

#Region "Gerätetabelle und Bilder"

    ' schnittstelle SERIENNR FIRMWARE TYP SPANNUNG
    ' NAME KLASSE KENNUNG SERIENNR HW FW SEITEN GESPERRT VORLAGE
    ' SEITEN: hex pages, e.g. "0", "0,F" or "0-2"; VORLAGE: .eep file (relative to the table) or "-".
    Private Sub Zeile_lesen(ByVal zeile As String)
        zeile = zeile.Trim()
        If zeile = "" OrElse zeile.StartsWith("#") Then Return
        Dim f = zeile.Split(New Char() {" "c, ControlChars.Tab}, 9, StringSplitOptions.RemoveEmptyEntries)
        If f(0) = "schnittstelle" Then
            if_sn = f(1) : if_fw = f(2) : if_typ = f(3) : spannung = CInt(f(4)) : pspannung = spannung - 4
            Return
        End If
        Dim g As New Geraet With {.Name = f(0), .Klasse = f(1)(0), .Kennung = f(2), .Sn = Convert.ToInt32(f(3), 16), .Hw = f(4), .Fw = f(5), .Gesperrt = f(7) = "1"}
        For Each teil In f(6).Split(","c)
            Dim grenzen = teil.Split("-"c)
            For s = Convert.ToInt32(grenzen(0), 16) To Convert.ToInt32(grenzen(grenzen.Length - 1), 16)
                g.Seitenliste.Add(s)
            Next
        Next
        Dim vorlage = f(8).Trim()
        Dim bild = If(vorlage = "-", New Dictionary(Of Integer, Byte()), Bild_lesen(Path.Combine(konfigordner, vorlage)))
        For Each s In g.Seitenliste
            g.Vorlage(s) = If(bild.ContainsKey(s), bild(s), Leer())
        Next
        g.Datei = Path.Combine(bilder, Hex5(g.Sn) & ".eep")
        If File.Exists(g.Datei) Then
            bild = Bild_lesen(g.Datei)
            For Each s In g.Seitenliste
                g.Seiten(s) = If(bild.ContainsKey(s), bild(s), g.Vorlage(s).Clone())
            Next
        Else
            Grundzustand(g)
        End If
        geraete.RemoveAll(Function(x) x.Sn = g.Sn)
        geraete.Add(g)
    End Sub

    Private Function Leer() As Byte()
        Dim seite(255) As Byte
        For i = 0 To 255
            seite(i) = &HFF
        Next
        Return seite
    End Function

    Private Sub Grundzustand(ByVal g As Geraet)
        For Each s In g.Seitenliste
            g.Seiten(s) = g.Vorlage(s).Clone()
        Next
        Bild_schreiben(g.Datei, g.Seiten)
    End Sub

    ' Lines of 28 characters: 4 hex digits of page and offset ("PPAA"; the program's own "AAAA:"
    ' files of up to 256 bytes are page 0), then 8 bytes in hex.
    Private Function Bild_lesen(ByVal datei As String) As Dictionary(Of Integer, Byte())
        Dim bild As New Dictionary(Of Integer, Byte())
        For Each zeile In File.ReadAllLines(datei)
            zeile = zeile.Trim()
            If zeile.Length <> 28 Then Continue For
            Dim adresse = Convert.ToInt32(zeile.Substring(0, 4), 16)
            If Not bild.ContainsKey(adresse >> 8) Then bild(adresse >> 8) = Leer()
            For i = 0 To 7
                bild(adresse >> 8)(((adresse And 255) + i) And 255) = Convert.ToByte(zeile.Substring(5 + 3 * i, 2), 16)
            Next
        Next
        Return bild
    End Function

    Private Sub Bild_schreiben(ByVal datei As String, ByVal bild As Dictionary(Of Integer, Byte()))
        Dim text As New StringBuilder
        For Each s In bild.Keys.OrderBy(Function(k) k)
            For a = 0 To 255 Step 8
                text.Append(Hex2(s) & Hex2(a))
                For i = 0 To 7
                    text.Append(" " & Hex2(bild(s)(a + i)))
                Next
                text.AppendLine()
            Next
        Next
        File.WriteAllText(datei & ".neu", text.ToString())
        rename(datei & ".neu", datei)
    End Sub

    Private Function Hex2(ByVal wert As Integer) As String
        Return wert.ToString("X2")
    End Function

    Private Function Hex5(ByVal wert As Integer) As String
        Return wert.ToString("X5")
    End Function

    Private Function Suchen(ByVal sn As String) As Geraet
        Return geraete.Find(Function(g) Hex5(g.Sn) = sn)
    End Function

#End Region

#Region "Ein- und Ausgabe"

    Private Sub Protokollieren(ByVal richtung As String, ByVal text As String)
        SyncLock protokoll
            protokoll.WriteLine(DateTime.Now.ToString("HH:mm:ss.fff") & " " & richtung & " [" & text & "]")
        End SyncLock
    End Sub

    ' Splits the input on Chr(4), keeping what follows the last Chr(1); bytes outside frames are
    ' ignored.
    Private Sub Leser()
        Dim puffer(4095) As Byte
        Dim rahmen As StringBuilder = Nothing
        Do
            Dim n = read(master, puffer, New IntPtr(puffer.Length)).ToInt32()
            If n <= 0 Then
                Thread.Sleep(2)
                Continue Do
            End If
            For i = 0 To n - 1
                Select Case puffer(i)
                    Case 1
                        rahmen = New StringBuilder
                    Case 4
                        If rahmen IsNot Nothing Then
                            Protokollieren("ein", rahmen.ToString())
                            SyncLock zustand
                                Bearbeiten(rahmen.ToString())
                            End SyncLock
                        End If
                        rahmen = Nothing
                    Case Else
                        If rahmen IsNot Nothing Then rahmen.Append(ChrW(puffer(i)))
                End Select
            Next
        Loop
    End Sub

    Private Sub Antwort(ByVal text As String, Optional ByVal nach As Integer = -1)
        SyncLock ausgabe
            folge += 1
            ausgabe.Add(Tuple.Create(uhr.ElapsedMilliseconds + If(nach < 0, verzoegerung, nach), folge, text))
        End SyncLock
    End Sub

    ' Sends the frames that are due, in order of time and of request.
    Private Sub Schreiber()
        Do
            Dim naechste As Tuple(Of Long, Long, String) = Nothing
            SyncLock ausgabe
                For Each a In ausgabe
                    If a.Item1 <= uhr.ElapsedMilliseconds AndAlso (naechste Is Nothing OrElse a.Item1 < naechste.Item1 OrElse (a.Item1 = naechste.Item1 AndAlso a.Item2 < naechste.Item2)) Then naechste = a
                Next
                If naechste IsNot Nothing Then ausgabe.Remove(naechste)
            End SyncLock
            If naechste Is Nothing Then
                Thread.Sleep(1)
            Else
                Schreiben(Encoding.ASCII.GetBytes(Chr(1) & naechste.Item3 & Chr(4)))
                Protokollieren("aus", naechste.Item3)
            End If
        Loop
    End Sub

    ' Never blocks: what the pty cannot take is dropped.
    Private Function Schreiben(ByVal daten As Byte()) As Boolean
        Return write(master, daten, New IntPtr(daten.Length)).ToInt32() = daten.Length
    End Function

    Private Sub Scope_senden()
        Thread.Sleep(500)
        Dim i = 0
        Do While scope
            Dim block(57) As Byte
            For k = 0 To block.Length - 1
                ' A wave between about 160 and 240 (16 V to 24 V) with a dip to 100 every 300 samples.
                block(k) = If(i Mod 300 < 20, 100, CByte(200 + 40 * Math.Sin(i / 15.0)))
                i += 1
            Next
            Schreiben(block)
            Thread.Sleep(20)
        Loop
    End Sub

#End Region

#Region "Antworten"

    Private Sub Bearbeiten(ByVal rahmen As String)
        If stumm Then Return
        Select Case True
            Case rahmen = "(01"
                Antwort("#")
            Case rahmen = ".3F"
                Antwort("." & if_sn & if_fw & if_typ)
            Case rahmen = ","
                Antwort(If(if_typ = "10", "," & spannung.ToString("000") & pspannung.ToString("000"), "," & Hex2(spannung)))
            Case rahmen = "(02"
                If Not scope Then
                    scope = True
                    Starten(AddressOf Scope_senden)
                End If
            Case rahmen = "("
                scope = False
            Case rahmen.StartsWith("-") AndAlso rahmen.Length = 25 AndAlso if_typ = "10"
                Sockel_bearbeiten(rahmen)
            Case rahmen.StartsWith(" ")
                Telegramm(rahmen.Substring(1))
        End Select
    End Sub

    Private Sub Telegramm(ByVal t As String)
        Dim g As Geraet
        Select Case True
            Case t.Length = 4 AndAlso t.StartsWith("580")
                klasse = t(3)
                auswahl = Nothing
                Antwort("%1")
            Case t = "5200"
                ' The devices of the selected class answer one after another.
                Dim n = 0
                For Each g In geraete.Where(Function(x) x.Klasse = klasse)
                    Antwort("$5" & Hex5(g.Sn) & "00", 40 + 80 * n)
                    n += 1
                Next
            Case t = "5100"
                auswahl = Nothing
                Array.Clear(pruefsumme, 0, 4)
            Case t = "5041"
                progmodus = True
            Case t = "5040"
                progmodus = False
            Case t.Length = 8 AndAlso t.StartsWith("5") AndAlso t.EndsWith("C0")
                g = Suchen(t.Substring(1, 5))
                If g IsNot Nothing Then Antwort("%" & g.Hw & g.Kennung & "D" & g.Fw)
            Case t.Length = 8 AndAlso t.StartsWith("81")
                ' Page nibble and serial select device and page; a page the device lacks gets no answer.
                g = Suchen(t.Substring(3, 5))
                If g Is Nothing Then Return
                auswahl = g
                seite = Convert.ToInt32(t.Substring(2, 1), 16)
                If Not g.Seiten.ContainsKey(seite) Then
                    seite = -1
                    Return
                End If
                Antwort(If(g.Gesperrt And Not progmodus, "%0", "%1"))
            Case t.Length = 4 AndAlso t.StartsWith("81")
                If auswahl IsNot Nothing AndAlso auswahl.Seiten.ContainsKey(Convert.ToInt32(t.Substring(2), 16)) Then
                    seite = Convert.ToInt32(t.Substring(2), 16)
                    Antwort("%1")
                End If
            Case t.Length = 8 AndAlso t.StartsWith("82")
                If auswahl Is Nothing OrElse seite < 0 Then Return
                Dim adresse = Convert.ToInt32(t.Substring(2, 2), 16)
                For i = 0 To 1
                    Dim wert = Convert.ToByte(t.Substring(4 + 2 * i, 2), 16)
                    auswahl.Seiten(seite)((adresse + i) And 255) = wert
                    pruefsumme((adresse And 2) + i) = pruefsumme((adresse And 2) + i) Xor wert
                Next
                Bild_schreiben(auswahl.Datei, auswahl.Seiten)
                Antwort("%1")
            Case t.Length = 4 AndAlso t.StartsWith("84")
                If auswahl Is Nothing OrElse seite < 0 Then Return
                Dim adresse = Convert.ToInt32(t.Substring(2, 2), 16)
                Dim daten = "%"
                For i = 0 To 3
                    daten &= Hex2(auswahl.Seiten(seite)((adresse + i) And 255))
                Next
                Antwort(daten)
            Case t = "88C0"
                If auswahl Is Nothing Then Return
                Antwort("%" & String.Concat(pruefsumme.Select(Function(b) Hex2(b))))
                Array.Clear(pruefsumme, 0, 4)
            Case t = "8800", t = "8880"
                ' Factory state: the default image, reported done after a while.
                If auswahl Is Nothing Then Return
                Grundzustand(auswahl)
                Antwort("$" & t.Substring(0, 3) & "1", 1000)
            Case t.Length = 8 AndAlso t.StartsWith("6")
                If Suchen(t.Substring(1, 5)) IsNot Nothing Then Antwort("%1")
        End Select
    End Sub

    ' FBI1210 socket: "-" operation, EEPROM code, "A0", page, offset, 8 bytes. The socket sits in
    ' the interface, so its answers take no bus time.
    Private Sub Sockel_bearbeiten(ByVal rahmen As String)
        Dim s = Convert.ToInt32(rahmen.Substring(5, 2), 16)
        Dim adresse = Convert.ToInt32(rahmen.Substring(7, 2), 16)
        If Not sockel.ContainsKey(s) Then sockel(s) = Leer()
        Select Case rahmen(1)
            Case "0"c
                Antwort("-00", 0)
            Case "1"c
                For i = 0 To 7
                    sockel(s)((adresse + i) And 255) = Convert.ToByte(rahmen.Substring(9 + 2 * i, 2), 16)
                Next
                Bild_schreiben(Path.Combine(bilder, "FBI1210.eep"), sockel)
                Antwort("-00", 0)
            Case "2"c
                Dim daten = "-"
                For i = 0 To 7
                    daten &= Hex2(sockel(s)((adresse + i) And 255))
                Next
                Antwort(daten, 0)
        End Select
    End Sub

#End Region

    ' Commands, one a line:
    '   senden RAHMEN          send a frame now (e.g. $00C35081, *0700000000, $3083)
    '   sperren SN 0|1         device needs programming mode (1) or not
    '   progmodus 0|1          programming mode of the bus
    '   stumm 0|1              interface not connected: no answers at all
    '   typ TT                 interface type (00, 01, 10)
    '   spannung U [P]         voltages in tenths of a volt
    '   scope an|aus           sample stream
    '   zeigen SN              print the image
    '   zuruecksetzen SN       default image
    '   dazu ZEILE             add a device (a line of the device table)
    '   weg SN                 remove a device
    '   ende
    Private Sub Befehle()
        Do
            Dim zeile = Console.ReadLine()
            ' Standard input closed: whoever started the stand-in is gone.
            If zeile Is Nothing Then Beenden()
            Dim f = zeile.Trim().Split(New Char() {" "c}, 2)
            Dim wert = If(f.Length > 1, f(1), "")
            Try
                SyncLock zustand
                    Select Case f(0)
                        Case "senden" : Antwort(wert, 0)
                        Case "sperren" : Suchen(wert.Split(" "c)(0)).Gesperrt = wert.EndsWith("1")
                        Case "progmodus" : progmodus = wert = "1"
                        Case "stumm" : stumm = wert = "1"
                        Case "typ" : if_typ = wert
                        Case "spannung"
                            spannung = CInt(wert.Split(" "c)(0))
                            pspannung = CInt(wert.Split(" "c).Last())
                        Case "scope"
                            If wert = "an" Then Bearbeiten("(02") Else scope = False
                        Case "zeigen" : Console.Write(File.ReadAllText(Suchen(wert).Datei))
                        Case "zuruecksetzen" : Grundzustand(Suchen(wert))
                        Case "dazu" : Zeile_lesen(wert)
                        Case "weg" : geraete.Remove(Suchen(wert))
                        Case "ende" : Beenden()
                    End Select
                End SyncLock
                Console.WriteLine("ok " & zeile)
            Catch ex As Exception
                Console.WriteLine("fehler " & zeile & ": " & ex.Message)
            End Try
        Loop
    End Sub

End Module
