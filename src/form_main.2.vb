Option Compare Text

Imports System.Threading
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.IO.Ports
Imports System.Management

Partial Public Class form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every form_main instance; when True, SP_Bus_DataReceived still parses incoming
    ''' frames but stops copying them into protocolListMonitor, so the monitor view shows nothing
    ''' during that time.
    ''' </summary>
    Public Shared fbi1210direct As Boolean = False
    ''' <summary>
    ''' Queue of received frames, each with its arrival time. SP_Bus_DataReceived appends on the
    ''' serial event thread and startMonitorThread reads and removes on its own thread, so every
    ''' access locks the list itself.
    ''' </summary>
    Public Shared protocolListMonitor As List(Of protocolWithDate) = New List(Of protocolWithDate)
    Public Shared datatransfer As Boolean = False
#Region "rs232"

#End Region

    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        AboutBox1.ShowDialog(Me)
    End Sub

#Region "com port"

    ''' <summary>
    ''' Frames a command as Chr(1), a space, the payload and Chr(4), the same start and end bytes
    ''' that SP_Bus_DataReceived uses to split incoming frames. The unframed text goes to the
    ''' monitor before it is written.
    ''' </summary>
    Private Sub write_sp(protokoll As String)
        OUTtoMonitor(protokoll)
        SP_Bus.Write(Chr(1) & " " & protokoll & Chr(4))

    End Sub

    ''' <summary>
    ''' In demo mode the port is never opened. Outside demo mode online(False) shows the failure
    ''' message if no interface answers.
    ''' </summary>
    Public Sub form_main_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If demo = False Then
            online(False)
        Else
            l_com.Visible = False
            Me.offline()
            OnlineToolStripMenuItem.Enabled = False
            Me.Text = Me.Text + set_string(451, " Demoversion")
        End If


    End Sub
    ''' <summary>
    ''' Builds one comma-separated string of USB serial device names, for example "USB Serial Device
    ''' (COM3), ". online only tests it with Contains("(" &amp; port &amp; ")"), so the port name
    ''' inside the parentheses is all that matters.
    ''' </summary>
    Private Function GetUSBPortName() As String
        ' Mono has no WMI: there the USB serial devices among the port names stand for them, each
        ' in parentheses like the port in a WMI name ("... (COM3)").
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            Return String.Concat(SerialPort.GetPortNames().Where(Function(p) p.Contains("ttyUSB") Or p.Contains("ttyACM")).Select(Function(p) "(" & p & "), "))
        End If
        Try

            ' Kept as Object so the WMI property values can be concatenated without explicit
            ' casts; the Return turns it back into a String.
            Dim usbPort As Object = ""
            Dim searcher = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_PnPEntity")

            ' Keeps only entries whose Caption holds "(COM" and whose Name holds "USB", so
            ' built-in or Bluetooth COM ports that do not mention USB are never probed.
            For Each baseObject As ManagementObject In searcher.Get()
                If InStr(baseObject("Caption"), "(COM") > 0 AndAlso InStr(baseObject("Name"), "USB") > 0 Then
                    usbPort = usbPort & baseObject("Name").ToString & ", "
                End If
            Next
            Return usbPort
        Catch e As ManagementException
            ' A WMI failure yields an empty string, so online finds no candidate port and goes
            ' offline.
            MsgBox(e.Message)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Opens the interface either on the fixed port or by probing each USB serial port. It sends
    ''' "(01" and accepts the port only if SP_Bus_DataReceived has stored a "#" reply within 400 ms.
    ''' On success it enables the bus menus and asks for the interface type. notext = True
    ''' suppresses the failure message box.
    ''' </summary>
    Public Sub online(Optional notext As Boolean = False)
        Me.Cursor = Cursors.WaitCursor
        l_com.Image = Ampel_image.Images(1)
        Dim status As Int16
        Dim error_connect As Boolean = False
        ' Clears the reply flag and buffer before probing, so a reply left from an earlier port or
        ' session cannot pass the "#" test below.
        b_RecOk = False
        s_RecBuf = ""
        If (fixcomport <> "") Then

            Try
                SP_Bus.PortName = fixcomport
                SP_Bus.Open()
                Empfang_starten(SP_Bus)

                SP_Bus.DiscardInBuffer()
                SP_Bus.WriteTimeout = 1000
                SerialPort_senden("(01")
                Thread.Sleep(400)
                ' b_RecOk and s_RecBuf are set on the serial event thread (SerialPort raises
                ' DataReceived off the UI thread). The sleep above is the only wait, so a reply
                ' later than 400 ms counts as no interface.
                If b_RecOk And (s_RecBuf = "#") Then
                    error_connect = False
                Else
                    error_connect = True
                    SP_Bus.Close()
                End If
            Catch ex As Exception
                error_connect = True
            End Try
        Else
            Dim fn As String
            Dim portNamesUsb As String = GetUSBPortName()
            ' Tries ports in GetPortNames order and stops at the first that answers "#". A port
            ' that is skipped or fails sets error_connect again, so only an Exit For leaves it
            ' False.
            For Each fn In SerialPort.GetPortNames()
                If portNamesUsb.Contains("(" & fn & ")") Then
                    Try
                        SP_Bus.PortName = fn
                        Console.WriteLine("com port: " & SP_Bus.PortName)
                        SP_Bus.Open()
                        Empfang_starten(SP_Bus)

                        SP_Bus.DiscardInBuffer()
                        SP_Bus.WriteTimeout = 1000
                        SerialPort_senden("(01")
                        ' Restores the unlimited write timeout once the probe command has gone
                        ' out, so later long writes on this port do not time out after 1 second.
                        SP_Bus.WriteTimeout = SerialPort.InfiniteTimeout
                        Thread.Sleep(400)
                        If b_RecOk And (s_RecBuf = "#") Then
                            error_connect = False
                            Exit For
                        Else
                            error_connect = True
                            SP_Bus.Close()
                        End If
                    Catch ex As Exception
                        status = 255
                        If status = 255 Then
                            error_connect = True
                        End If
                    End Try
                Else
                    error_connect = True
                End If
            Next
        End If

        If error_connect Then
            If notext = False Then
                MessageBox.Show(set_string(456, "Kein Interface vorhanden oder belegt, Offline-Modus"))
            End If
            ' On failure offline closes any port still open and disables the bus functions.
            Me.offline()
        Else
            EEPROMSpeichernToolStripMenuItem.Enabled = True
            GeraeteSuchenToolStripMenuItem.Enabled = True
            GeräteSuchenToolStripMenuItem.Enabled = True
            EEPROMSpeichernToolStripMenuItem1.Enabled = True
            DatenschutzToolStripMenuItem.Enabled = True
            SuchenToolStripMenuItem.Enabled = True
            OfflineToolStripMenuItem.Enabled = True
            OnlineToolStripMenuItem.Enabled = False

            AlleGeräteEEPROMsAktualisierenToolStripMenuItem.Enabled = True
            AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem.Enabled = True
            AlleGeräteEEPROMsAuslesenToolStripMenuItem.Enabled = True

            ' Requests the interface identity. Its reply is a 10-character frame starting with "."
            ' that SP_Bus_DataReceived decodes into s_psiname. The 100 ms sleep gives that reply
            ' time to arrive before the PC1-I check below; a slower reply leaves the previous
            ' s_psiname in place.
            SerialPort_senden(".3F")
            l_com.Text = "ONLINE:" & SP_Bus.PortName
            l_com.Image = Ampel_image.Images(2)
            monitor = True
            KurzmitteilungenToolStripMenuItem.Enabled = True
            Thread.Sleep(100)
            ' Voltmeter stays disabled only when the interface reported itself as "PC1-I".
            If s_psiname = "PC1-I" Then
                VoltmeterToolStripMenuItem.Enabled = False
            Else
                VoltmeterToolStripMenuItem.Enabled = True
            End If
            ScopeToolStripMenuItem.Enabled = True
            l_Error.Text = ""


        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Closes the port if it is open, disables the bus-dependent menus and clears monitor, so
    ''' frames arriving before the close are no longer queued.
    ''' </summary>
    Public Sub offline()
        If SP_Bus.IsOpen = True Then
            SP_Bus.Close()
        End If
        EEPROMSpeichernToolStripMenuItem.Enabled = False
        GeraeteSuchenToolStripMenuItem.Enabled = False
        GeräteSuchenToolStripMenuItem.Enabled = False
        EEPROMSpeichernToolStripMenuItem1.Enabled = True
        SuchenToolStripMenuItem.Enabled = False
        OfflineToolStripMenuItem.Enabled = False
        OnlineToolStripMenuItem.Enabled = True
        AlleGeräteEEPROMsAktualisierenToolStripMenuItem.Enabled = False
        AlleGeräteEEPROMsVollständigÜbertragenToolStripMenuItem.Enabled = False
        AlleGeräteEEPROMsAuslesenToolStripMenuItem.Enabled = False
        KurzmitteilungenToolStripMenuItem.Enabled = False
        VoltmeterToolStripMenuItem.Enabled = False
        ScopeToolStripMenuItem.Enabled = False
        DatenschutzToolStripMenuItem.Enabled = False
        l_com.Text = "OFFLINE"
        l_com.Image = Ampel_image.Images(0)
        monitor = False
        l_Error.Text = ""
    End Sub

    ''' <summary>
    ''' Reads byte by byte and assembles frames. Chr(1) clears the buffer, bytes from space to "F"
    ''' (32 to 70: digits, upper-case A–F and punctuation) are appended, and Chr(4) dispatches the
    ''' frame by its first character. Any other byte, including lower-case letters, is dropped.
    ''' </summary>
    Private Sub SP_Bus_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SP_Bus.DataReceived
        Dim c As Byte
        While SP_Bus.IsOpen AndAlso SP_Bus.BytesToRead > 0
            c = SP_Bus.ReadByte()

            Select Case c
                Case Asc(Chr(1))
                    s_RecDmy = ""
                Case Asc(" ") To Asc(Chr(70))
                    s_RecDmy = s_RecDmy + Chr(c)
                Case Asc(Chr(4))
                    ' An empty frame (Chr(1) directly followed by Chr(4)) skips decoding but is
                    ' still queued for the monitor below.
                    If (Len(s_RecDmy) >= 1) Then
                        ' "$" and "&" frames go to the trace buffer and to auswerten, which
                        ' handles the "$" variants. A "," frame only fills the trace buffer.
                        If (Strings.Left(s_RecDmy, 1) = "$") Or (Strings.Left(s_RecDmy, 1) = "&") Then
                            s_TraceBuf = s_RecDmy
                            b_TraceOk = True
                            auswerten(s_RecDmy)
                        ElseIf (Strings.Left(s_RecDmy, 1) = ",") Then
                            s_TraceBuf = s_RecDmy
                            b_TraceOk = True
                        ElseIf (Strings.Left(s_RecDmy, 1) = "%") Or (Strings.Left(s_RecDmy, 1) = "'") Or (Strings.Left(s_RecDmy, 1) = "#") Or (Strings.Left(s_RecDmy, 1) = "-") Then
                            s_QBuf = s_RecDmy
                            b_QOk = True
                            ' A 9-character "D" reply is a device identity. For "#2A3FD1A4":
                            ' hw_version = 2, kennung "A3F", sw_version "1.10.4" (one hex digit
                            ' per part) and fw_version = &H1A4 = 420. A device is identified only
                            ' once, while erkannt is still False.
                            If s_QBuf.Length = 9 Then

                                If (s_QBuf.Substring(5, 1) = "D") And kennungsabfrage Then
                                    Console.WriteLine(set_string(458, "Kennung: ") & s_QBuf.Substring(2, 3))
                                    akt_device.hw_version = CInt("&H" & s_QBuf.Substring(1, 1))
                                    akt_device.sw_version = CInt("&H" & s_QBuf.Substring(6, 1)) & "." & CInt("&H" & s_QBuf.Substring(7, 1)) & "." & CInt("&H" & s_QBuf.Substring(8, 1))
                                    akt_device.fw_version = CInt("&H" & s_QBuf.Substring(6, 3))
                                    If akt_device.erkannt = False Then
                                        Geraet_identifizieren(s_QBuf.Substring(2, 3), akt_device.s_class, akt_device, akt_project, s_QBuf.Substring(6, 3))
                                    End If
                                    WaitForKennung = False
                                End If
                                ' A key frame is stored only when auswerten has already taken a
                                ' 4-character lastkey from a "$A" frame.
                                If receivekey And lastkey.Length = 4 Then
                                    ToKeylist(s_QBuf)
                                End If
                            End If
                            ' Every "%", "'", "#" and "-" frame, of any length, becomes the latest
                            ' reply; this is what online's "#" handshake test reads.
                            s_RecBuf = s_RecDmy
                            b_RecOk = True
                        ElseIf (Strings.Left(s_RecDmy, 1) = ".") And (Len(s_RecDmy) = 10) Then
                            If Mid(s_RecDmy, 9, 2) = "00" Then
                                s_psiname = "PC1-I"
                            ElseIf Mid(s_RecDmy, 9, 2) = "01" Then
                                s_psiname = "FBI1200"
                            ElseIf Mid(s_RecDmy, 9, 2) = "10" Then
                                s_psiname = "FBI1210"
                            End If

                            s_psisn = CInt(CLng("&H" & Mid(s_RecDmy, 2, 5)))
                            s_psisw = s_RecDmy(6) & "." & s_RecDmy(7)
                        ElseIf (Strings.Left(s_RecDmy, 1) = "*") And s_RecDmy.Length = 11 Then

                            ' The error code is characters 1–2 of an 11-character "*" frame. It is
                            ' marshalled to the UI thread with Invoke because this handler runs on
                            ' the serial thread.
                            Dim myText As New SetTextCallback(AddressOf setErrorCode)
                            Me.Invoke(myText, New Object() {s_RecDmy.Substring(1, 2)})
                        End If

                    End If
                    ' Every completed frame is queued, decoded or not, unless monitoring is off or
                    ' a data transfer is running.
                    If monitor = True Then
                        If datatransfer = False Then
                            Dim protocol1 As protocolWithDate = New protocolWithDate
                            protocol1.text = s_RecDmy
                            protocol1.time = DateTime.Now
                            SyncLock protocolListMonitor
                                protocolListMonitor.Add(protocol1)
                            End SyncLock
                        End If
                    End If


                    ' Clearing after Chr(4) keeps bytes that arrive before the next Chr(1) from
                    ' being added to the frame just handled.
                    s_RecDmy = ""

            End Select
        End While
    End Sub
    ''' <summary>
    ''' Endless consumer loop for protocolListMonitor. It polls every 500 ms while the queue is
    ''' empty, reads the head entry under the lock but converts it outside the lock, and removes it
    ''' only afterwards. Text collects until the queue runs empty, so a burst of frames reaches
    ''' INtoMonitor in a single call.
    ''' </summary>
    Private Sub startMonitorThread()
        Dim monitortext As String = ""
        While True
            Dim isEmpty As Boolean
            SyncLock protocolListMonitor
                isEmpty = (protocolListMonitor.Count = 0)
            End SyncLock
            If isEmpty Then
                Thread.Sleep(500)
                Continue While
            End If
            'anfang der umrechnung bus_protokoll zu monitor 
            Dim entry As protocolWithDate
            SyncLock protocolListMonitor
                ' Peeking rather than removing is possible because the shown code removes entries
                ' only in this loop; the producer only appends at the end.
                entry = protocolListMonitor(0)
            End SyncLock
            Dim protokoll As String = entry.text
            If protokoll.Length > 0 Then
                ' "--!" lines are shown verbatim. Interface identity, trace and "#" reply frames
                ' are left out of the monitor. All other frames are converted to readable text by
                ' busprotocol using their arrival time.
                If protokoll.StartsWith("--!") Then
                    monitortext = monitortext & protokoll & vbCrLf
                ElseIf ((protokoll.Substring(0, 1) = ".") Or (protokoll.Substring(0, 1) = ",") Or (protokoll.Substring(0, 1) = "#")) Then

                Else
                    Dim prot64 As New busprotocol(protokoll, entry.time)
                    monitortext = monitortext & prot64.discription
                End If
            End If
            'ende der umrechnung


            'ausgabe des monitortextes
            SyncLock protocolListMonitor
                protocolListMonitor.RemoveAt(0)
                isEmpty = (protocolListMonitor.Count = 0)
            End SyncLock
            ' Output is flushed only when the queue is empty, so under constant traffic the text
            ' keeps growing until a pause.
            If isEmpty Then
                INtoMonitor(monitortext)
                monitortext = ""
            End If

        End While
    End Sub
    ''' <summary>
    ''' Decodes "$" and "&amp;" frames passed from SP_Bus_DataReceived. It feeds key capture, device
    ''' search, door calls and the start of speech. An "&amp;" frame matches none of the branches
    ''' and changes nothing.
    ''' </summary>
    Private Sub auswerten(ByVal protokoll As String)
        Dim sn As String
        Dim sc As String = ""

        If protokoll.StartsWith("%") Then

        ElseIf protokoll.StartsWith("$A") Then
            If receivekey Then
                ' Key frames: characters 3–4 become leseras and everything from index 5 on becomes
                ' lastkey. SP_Bus_DataReceived later stores a key only if lastkey has exactly 4
                ' characters.
                lastkey = protokoll.Substring(5)
                leseras = protokoll.Substring(3, 2)
            End If
        ElseIf protokoll.StartsWith("$5") And protokoll.Length = 9 Then
            If SearchOut Then
                sn = Convert.ToInt64((protokoll.Substring(2)).Remove(5), 16).ToString
                sc = protokoll.Substring(8, 1)

                ' geraeteliste is keyed by the decimal serial string, so a device that answers
                ' repeatedly is added once. searchForm counts it as new the first time and as seen
                ' on every later reply.
                If Not akt_project.geraeteliste.Contains(sn) Then
                    Dim myDev As obdavio_device = New obdavio_device(sn, sc, s_geraeteart)
                    akt_project.geraeteliste.Add(myDev, sn)
                    If searchForm IsNot Nothing Then searchForm.increment_new(sn)
                Else
                    If searchForm IsNot Nothing Then searchForm.increment_all(sn)
                End If
                i_letzte_sn = Convert.ToInt64((protokoll.Substring(2)).Remove(5), 16)
                ' i_letzte_sn and lastdevicetime record the most recent search reply, whether the
                ' device was new or already known.
                lastdevicetime = Now
            End If


        ElseIf protokoll.StartsWith("$") And Not protokoll.StartsWith("$5") Then
            If protokoll.StartsWith("$0") Then
                tuerruf = protokoll
            End If

            If protokoll.StartsWith("$3") And protokoll.Length = 5 Then
                ' sprechenAnfang is cleared before "(0101" is sent, so only the first "$3" frame
                ' of length 5 after it is set sends the command. Invoke runs the send on the UI
                ' thread.
                If sprechenAnfang Then
                    sprechenAnfang = False
                    Dim myText As New SetTextCallback(AddressOf SerialPort_senden)
                    Me.Invoke(myText, New Object() {"(0101"})
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the device tree from o_projektliste and tries to restore the selection by its child
    ''' indices. With no selection, or a selection above level 3, the first Try fails or Level stays
    ''' 0, so nothing is reselected. If the tree shape changed, the indices may point to a different
    ''' node, or the restore fails silently.
    ''' </summary>
    Public Sub UpdateTree(Optional withkennung As Boolean = False)

        Dim projnr As Integer
        Dim bausnr As Integer
        Dim geraetnr As Integer
        Dim featurenr As Integer
        Dim Level As Integer
        Dim myproj As obdavio_project
        Try
            Level = TreeView1.SelectedNode.Level
            Select Case Level
                Case 3
                    'ps selected
                    geraetnr = TreeView1.SelectedNode.Index
                    bausnr = TreeView1.SelectedNode.Parent.Index
                    projnr = TreeView1.SelectedNode.Parent.Parent.Index
                Case 4
                    'gerät selected
                    featurenr = TreeView1.SelectedNode.Index
                    geraetnr = TreeView1.SelectedNode.Parent.Index
                    bausnr = TreeView1.SelectedNode.Parent.Parent.Index
                    projnr = TreeView1.SelectedNode.Parent.Parent.Parent.Index
            End Select

        Catch ex As Exception
        End Try

        TreeView1.Nodes(0).Nodes.Clear()
        If withkennung Then
            ' The optional identity query runs after the old nodes are cleared and before the tree
            ' is rebuilt.
            geraetkennung_ermitteln()
        End If
        For Each myproj In o_projektliste
            Dim tnode As TreeNode = New TreeNode
            tnode.Text = myproj.s_name
            tnode.Tag = myproj
            TreeView1.Nodes(0).Nodes.Add(tnode)
            ' Each project node receives the project's own mytree node as its child, so the levels
            ' below the project come from that object.
            TreeView1.Nodes(0).LastNode.Nodes.Add(myproj.mytree)
        Next
        TreeView1.ExpandAll()
        Try
            Select Case Level
                Case 3
                    TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(projnr).Nodes(bausnr).Nodes(geraetnr)
                Case 4
                    TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(projnr).Nodes(bausnr).Nodes(geraetnr).Nodes(featurenr)
            End Select
        Catch ex As Exception

        End Try

        ' Resets the cursor that online or other callers may have set to wait.
        Me.Cursor = Cursors.Default
    End Sub


#Region "Geräte suchen"
    ''' <summary>
    ''' Each timer tick sends another search for the current device type; the replies come back
    ''' through auswerten.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        geraete_suchen(s_geraeteart)
    End Sub

#End Region


#End Region

    Private Sub AlleSchließenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ChildForm As Form
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next

    End Sub

    ''' <summary>
    ''' Wraps at 4095. When the stored value is already 4095, the next assignment stores 0 and
    ''' ignores the value given, so smsid = smsid + 1 runs 4094, 4095, 0, 1.
    ''' </summary>
    Public Property smsid As Integer
        Get
            Return mysmsid
        End Get
        Set(value As Integer)
            If mysmsid = 4095 Then
                mysmsid = 0
                Return
            End If
            mysmsid = value
        End Set
    End Property
    ''' <summary>
    ''' Cycles the same way with 3 as its limit: after 3 any assignment stores 0 instead of the
    ''' given value.
    ''' </summary>
    Public Property smsstat As Integer
        Get
            Return mysmsstat
        End Get
        Set(value As Integer)
            If mysmsstat = 3 Then
                mysmsstat = 0
                Return
            End If
            mysmsstat = value
        End Set
    End Property
#Region "kontext menü"
    ''' <summary>
    ''' Adding a device is allowed only on a level 1 node, and deleting or choosing a device only on
    ''' a level 2 node. SelectedNode must not be Nothing.
    ''' </summary>
    Private Sub menuanpassen()
        If TreeView1.SelectedNode.Level = 1 Then
            MenuGeraetHinzufuegen.Enabled = True
        Else
            MenuGeraetHinzufuegen.Enabled = False
        End If
        If TreeView1.SelectedNode.Level = 2 Then
            MenuLoeschen.Enabled = True
            AusgewähltesGerätToolStripMenuItem.Enabled = True
        Else
            MenuLoeschen.Enabled = False
            AusgewähltesGerätToolStripMenuItem.Enabled = False
        End If

    End Sub

    Private Sub MenuAusgewähltesGerätSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktualisierenToolStripMenuItem.Click
        ' Writes the selected device's stored configuration back to the bus. Tags of level 4 and 5
        ' nodes are taken as obdavio_device. For an Ami11110Module, its display module is written
        ' too. The second storage is written only when it exists and the erwtkisv setting is on.
        If TreeView1.SelectedNode.Level = 4 Or TreeView1.SelectedNode.Level = 5 Then
            Dim myDevice As obdavio_device = TreeView1.SelectedNode.Tag

            If myDevice.o_stoarage.selected Then
                myDevice.o_stoarage.restore2bus()
                If myDevice.GetType Is GetType(Ami11110Module) Then
                    If (CType(myDevice, Ami11110Module).mydisplaymodul IsNot Nothing) Then
                        CType(myDevice, Ami11110Module).mydisplaymodul.o_stoarage.restore2bus()
                    End If
                End If
            Else
                MessageBox.Show(set_string(467, "Speichern nicht möglich"))
            End If
            If myDevice.o_stoarage2 IsNot Nothing And My.Settings.erwtkisv Then
                If myDevice.o_stoarage2.selected Then
                    myDevice.o_stoarage2.restore2bus()

                Else
                    MessageBox.Show(set_string(467, "Speichern nicht möglich"))
                End If
            End If



        Else
            MessageBox.Show(set_string(468, "Bitte Gerät im Gerätebaum markieren"))
        End If


    End Sub

#End Region

#Region "projekt"
    Private Sub MenuProjeteOeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuProjeteOeffnen.Click, ProjektÖffnenToolStripMenuItem.Click
        Dim ofd As New OpenFileDialog
        Dim myFileName As Object

        ofd.Filter = set_string(469, "OBDAVIO Projekte (*.obdavio)|*.obdavio")

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            myFileName = ofd.FileName
            ' Reads a project with BinaryFormatter through obdavio_project_binder. The Finally
            ' closes the file even when deserialization throws, and that exception leaves the
            ' handler.
            Dim myBinaryformatter As New BinaryFormatter With {.Binder = New obdavio_project_binder}
            Dim TempProj As obdavio_project
            Dim TempStream As New FileStream(myFileName, FileMode.Open)
            Try
                TempProj = myBinaryformatter.Deserialize(TempStream)
            Finally
                TempStream.Close()
            End Try
            ' Projects without a configoversion get the running application's major, minor and
            ' build number; ReDim(2) makes the three slots 0 to 2.
            If TempProj.configoversion Is Nothing Then
                ReDim TempProj.configoversion(2)

                TempProj.configoversion(0) = My.Application.Info.Version.Major
                TempProj.configoversion(1) = My.Application.Info.Version.Minor
                TempProj.configoversion(2) = My.Application.Info.Version.Build
            End If


            TempStream.Close()
            ' Project names are the collection keys, so a project with the same name as an open
            ' one is refused.
            If o_projektliste.Contains(TempProj.s_name) Then
                MessageBox.Show(set_string(470, "Gleichnamiges Projekt bereits geöffnet"))
            Else
                ' Missing key collections are replaced with empty ones, so later code can add keys
                ' without checking for Nothing.
                If TempProj.AC_Keylist Is Nothing Then TempProj.AC_Keylist = New Collection
                If TempProj.AC_M_Keylist Is Nothing Then TempProj.AC_M_Keylist = New Collection
                o_projektliste.Add(TempProj, TempProj.s_name)
                UpdateTree()
                TempProj.datei = myFileName
            End If


        End If
    End Sub

    Private Sub MenuProjekteSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuProjekteSpeichern.Click, SpeichernToolStripMenuItem.Click
        projekt_speichern()
    End Sub
    ''' <summary>
    ''' Saves one project: the only open project, or the selected level 1 project node. It returns
    ''' Cancel if the save dialog is dismissed, OK after writing. It also returns OK when the file
    ''' already had a path. The early Exit Function paths return the default DialogResult, None.
    ''' </summary>
    Private Function projekt_speichern() As DialogResult
        Dim TempProj As obdavio_project
        Dim cloneProj As New obdavio_project("", "")
        If o_projektliste.Count = 0 Then
            MessageBox.Show(set_string(471, "Kein Projekt geöffnet"))
            Exit Function
        End If

        If o_projektliste.Count = 1 Then
            TempProj = TreeView1.Nodes(0).Nodes(0).Tag
        ElseIf TreeView1.SelectedNode.Level = 1 Then
            TempProj = TreeView1.SelectedNode.Tag
        Else
            MessageBox.Show(set_string(472, "Bitte ein Projekt markieren"))
            Exit Function

        End If


        ' A project without a file path asks for one first. The path goes into the live project
        ' before cloning, so the clone carries it and later saves skip the dialog.
        If TempProj.datei = "" Then
            Dim sd As New SaveFileDialog
            sd.FileName = TempProj.s_name
            sd.Filter = set_string(469, "OBDAVIO Projekte (*.obdavio)|*.obdavio")
            If sd.ShowDialog = Windows.Forms.DialogResult.OK Then
                TempProj.datei = sd.FileName
                cloneProj = CType(TempProj.Clone, obdavio_project)
                ' prepare2store runs on the clone, not on the project shown in the tree, before
                ' the clone is serialized with FileMode.Create, which overwrites any existing
                ' file.
                cloneProj.prepare2store()
                Dim myStream As New FileStream(cloneProj.datei, FileMode.Create)
                Dim myBinary As New BinaryFormatter
                Try
                    myBinary.Serialize(myStream, cloneProj)
                Finally
                    myStream.Close()
                End Try
            Else
                Return DialogResult.Cancel
            End If
        Else
            cloneProj = CType(TempProj.Clone, obdavio_project)
            cloneProj.prepare2store()
            Dim myStream As New FileStream(cloneProj.datei, FileMode.Create)
            Dim myBinary As New BinaryFormatter
            Try
                myBinary.Serialize(myStream, cloneProj)
            Finally
                myStream.Close()
            End Try
        End If


        Return DialogResult.OK
    End Function
    Private Sub MenuProjekteNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuProjekteNeu.Click, NeuesProjektAnlegenToolStripMenuItem.Click

        OBDAVIOInputBox.LabelText.Text = set_string(473, "Bitte einen Projektnamen eingeben")
        OBDAVIOInputBox.Text = set_string(86, "Neues Projekt anlegen")

        If OBDAVIOInputBox.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim myname As String
            ' The name is trimmed, then rejected if it is already a collection key, is empty or
            ' contains "."; a valid name becomes both the project name and its key.
            myname = OBDAVIOInputBox.TextBox1.Text
            myname = myname.Trim()
            If o_projektliste.Contains(myname) Then
                MessageBox.Show(set_string(474, "Projektname bereits vergeben"))
                Exit Sub
            End If
            If (myname = "") Or myname.Contains(".") Then
                MessageBox.Show(set_string(475, "Ungültiger Projektname"))
                Exit Sub
            End If
            Dim tempproj As New obdavio_project(myname, "default")
            o_projektliste.Add(tempproj, myname)
            UpdateTree()
        End If


    End Sub

#End Region
#Region "bausteine"
    ''' <summary>
    ''' Opens the add-device dialog without blocking. If a level 3 node is selected, the parent
    ''' node's Tag is read as the project, and the node's index 0–4 picks the preselected device
    ''' category. Other indices leave the choice unchanged.
    ''' </summary>
    Private Sub MenuGeraetHinzufuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuGeraetHinzufuegen.Click, HinzufügenToolStripMenuItem.Click
        If o_projektliste.Count = 0 Then
            MessageBox.Show(set_string(477, "Bitte zunächst ein Projekt anlegen"))
            Exit Sub
        End If
        dialog_add_device.Show(Me)
        If TreeView1.SelectedNode.Level = 3 Then
            Dim projecte As obdavio_project = TreeView1.SelectedNode.Parent.Tag
            dialog_add_device.lb_projekt.SelectedItem = projecte.s_name
            Select Case TreeView1.SelectedNode.Index
                Case 0
                    dialog_add_device.rb_Innenstation.Checked = True
                Case 1
                    dialog_add_device.rb_aussenstation.Checked = True
                Case 2
                    dialog_add_device.rb_senakt.Checked = True
                Case 3
                    dialog_add_device.rb_bus.Checked = True
                Case 4
                    dialog_add_device.rb_zutritt.Checked = True
            End Select
        End If


    End Sub


#End Region


End Class
