' Handles menu, printing and monitor actions of the main form for the device or project selected
' in TreeView1, and talks to the bus through SerialPort_senden. The EEPROM drop-down is rebuilt on
' every opening and wires its new items to the FBI1210 read, update and full-write handlers and to
' the EEPROM viewer. Printing keeps its position in form fields (printRow, deviceNumber,
' printChilds, deviceChildNumber) that BeginPrint resets and PrintPage advances through one
' device, a project's device list and their children. The monitor buttons send a start sequence
' and store the matching end sequence for the end button. Option Compare Text makes the string
' comparisons here case-insensitive.
Option Compare Text
Imports System.IO.Ports
Imports System.Threading
Imports System.Linq
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Management
Imports System.Runtime.InteropServices

Imports CymeLin.form_main

Partial Public Class form_main
    Inherits System.Windows.Forms.Form


    'drucken

    'Monitor Sprachen suchen

    'Wird vom Windows Form-Designer benötigt.

    Private Sub EEPROMSpeichernToolStripMenuItem1_DropDownOpened(sender As Object, e As EventArgs) Handles EEPROMSpeichernToolStripMenuItem1.DropDownOpened
        'Click auf dem Menüitem
        ' menü aufbauen
        Dim obdavioDevice As obdavio_device = TreeView1.SelectedNode.Tag


        ' Fresh items are built on every opening, but each is added only when no item with its
        ' Name is already present, so the Name acts as the key for ContainsKey and RemoveByKey.
        Dim FBI1210ReadEeprom As New ToolStripMenuItem
        FBI1210ReadEeprom.Text = "FBI1210 " + set_string(83, "auslesen")
        FBI1210ReadEeprom.Name = "FBI1210auslesen"

        Dim FBI1210WriteEeprom As New ToolStripMenuItem
        FBI1210WriteEeprom.Text = "FBI1210 " + set_string(81, "aktualisieren")
        FBI1210WriteEeprom.Name = "FBI1210aktualisieren"

        Dim FBI1210WriteAllEeprom As New ToolStripMenuItem
        FBI1210WriteAllEeprom.Text = "FBI1210 " + set_string(82, "vollständig übertragen")
        FBI1210WriteAllEeprom.Name = "FBI1210uebertragen"

        ' menü show EEprom
        Dim showEeprom As New ToolStripMenuItem
        showEeprom.Text = "Show EEPROM"
        showEeprom.Name = "showEeprom"

        'FBI1210 und class 2 Gerät
        If obdavioDevice.s_class = "2" And s_psiname = "FBI1210" Then
            ' menüs anzeigen
            If Not EEPROMSpeichernToolStripMenuItem1.DropDownItems.ContainsKey(FBI1210ReadEeprom.Name) Then
                'auslesen
                EEPROMSpeichernToolStripMenuItem1.DropDownItems.Add(FBI1210ReadEeprom)
                ' The handler is attached only on the branch that adds the item, so an item that
                ' is created but not added gets no handler.
                AddHandler FBI1210ReadEeprom.Click, AddressOf FBI1210auslesen_Click

                'aktualisieren
                EEPROMSpeichernToolStripMenuItem1.DropDownItems.Add(FBI1210WriteEeprom)
                AddHandler FBI1210WriteEeprom.Click, AddressOf FBI1210aktualisieren_Click

                ' vollständig Übertragen
                EEPROMSpeichernToolStripMenuItem1.DropDownItems.Add(FBI1210WriteAllEeprom)
                AddHandler FBI1210WriteAllEeprom.Click, AddressOf FBI1210schreiben_Click
            End If
        Else
            ' Only the read item's key is checked, and all three items are then removed by key,
            ' which relies on the three being added together above.
            If EEPROMSpeichernToolStripMenuItem1.DropDownItems.ContainsKey(FBI1210ReadEeprom.Name) Then
                EEPROMSpeichernToolStripMenuItem1.DropDownItems.RemoveByKey(FBI1210ReadEeprom.Name)
                EEPROMSpeichernToolStripMenuItem1.DropDownItems.RemoveByKey(FBI1210WriteEeprom.Name)
                EEPROMSpeichernToolStripMenuItem1.DropDownItems.RemoveByKey(FBI1210WriteAllEeprom.Name)
            End If
        End If

        'Experten Modus
        If iAmAnExpert Then
            ' The expert item is only added here; its Click goes to toEepFile.
            If Not EEPROMSpeichernToolStripMenuItem1.DropDownItems.ContainsKey(showEeprom.Name) Then
                EEPROMSpeichernToolStripMenuItem1.DropDownItems.Add(showEeprom)
                AddHandler showEeprom.Click, AddressOf toEepFile
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the EEPROM file dialog on the primary storage of the selected device, and only when
    ''' that storage is selected.
    ''' </summary>
    Private Sub toEepFile()
        Dim obdavioDevice As obdavio_device = TreeView1.SelectedNode.Tag
        If obdavioDevice.o_stoarage.selected Then
            Dim dto2erp As New dialob_toEepFile
            dto2erp.myEeprom = obdavioDevice.o_stoarage
            dto2erp.ShowDialog(Me)
        Else
            MessageBox.Show("not possible")
        End If

    End Sub
    'FBI1210 EEPROM Daten aus dem Gerät auslesen
    Private Sub FBI1210auslesen_Click(sender As Object, e As EventArgs)
        ' The flag is set only around the reused read handler, so that handler runs with it True
        ' and later reads run with it False.
        fbi1210direct = True
        AuslesenToolStripMenuItem_Click(sender, e)
        fbi1210direct = False

    End Sub
    ' FBI1210 aktualisieren
    Private Sub FBI1210aktualisieren_Click(sender As Object, e As EventArgs)
        ' Only nodes at tree depth 4 or 5 are accepted as devices here; other depths show the hint
        ' message.
        If TreeView1.SelectedNode.Level = 4 Or TreeView1.SelectedNode.Level = 5 Then
            Dim tcsdevice As obdavio_device = TreeView1.SelectedNode.Tag
            If tcsdevice.o_stoarage.selected Then
                tcsdevice.o_stoarage.restore2fbi1210()

            Else
                MessageBox.Show(set_string(467, "Speichern nicht möglich"))
            End If
            ' The second storage is written only when it exists and the erwtkisv setting is on.
            ' Its result does not depend on whether the first storage was written.
            If tcsdevice.o_stoarage2 IsNot Nothing And my.Settings.erwtkisv Then
                If tcsdevice.o_stoarage2.selected Then
                    tcsdevice.o_stoarage2.restore2fbi1210()

                Else
                    MessageBox.Show(set_string(467, "Speichern nicht möglich"))
                End If
            End If
        Else
            MessageBox.Show(set_string(468, "Bitte Gerät im Gerätebaum markieren"))
        End If

    End Sub
    ''' <summary>
    ''' Differs from the update handler: alles_geaendert runs before each restore2fbi1210, with True
    ''' for the first storage and False for the second. The second storage is handled only when the
    ''' first is selected, and the tree depth is not checked.
    ''' </summary>
    Private Sub FBI1210schreiben_Click(sender As Object, e As EventArgs)
        Dim tcsdevice As obdavio_device = TreeView1.SelectedNode.Tag
        If tcsdevice.o_stoarage.selected Then
            tcsdevice.o_stoarage.alles_geaendert(True)
            tcsdevice.o_stoarage.restore2fbi1210()

            If tcsdevice.o_stoarage2 IsNot Nothing And my.Settings.erwtkisv Then
                If tcsdevice.o_stoarage2.selected Then
                    tcsdevice.o_stoarage2.alles_geaendert(False)
                    tcsdevice.o_stoarage2.restore2fbi1210()

                Else
                    MessageBox.Show(set_string(467, "Speichern nicht möglich"))
                End If
            End If
        Else
            MessageBox.Show(set_string(467, "Speichern nicht möglich"))
        End If
    End Sub

    Private Sub VoltmeterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VoltmeterToolStripMenuItem.Click
        ' Nothing is sent while the status label reads OFFLINE.
        If Not l_com.Text = "OFFLINE" Then

            ' ShowDialog blocks, so for FBI1210 the closing command is sent only after the
            ' voltmeter dialog is closed, with a 100 ms pause on each side. Other devices get a
            ' single command and nothing after the dialog.
            If s_psiname = "FBI1210" Then
                SerialPort_senden("(0101")
                Thread.Sleep(100)
                dialog_voltmeter.ShowDialog()
                Thread.Sleep(100)
                SerialPort_senden("(0100")
            Else
                SerialPort_senden(",")
                dialog_voltmeter.ShowDialog()
            End If
        End If
    End Sub

    Private Sub HilfeLink_Click(sender As Object, e As EventArgs) Handles HilfelinkToolStripMenuItem.Click
        Adresse_oeffnen("http://support-forum.example/download/online-help/")

    End Sub
    Private Sub ItalienischToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItalienischToolStripMenuItem.Click
        ' The same pattern serves each language item: clicking the language that is already
        ' checked does nothing. Otherwise languser is cleared, lang is saved and the application
        ' restarts, so the new language takes effect at startup.
        If Not ItalienischToolStripMenuItem.Checked Then
            My.Settings.languser = False
            My.Settings.lang = "it"
            My.Settings.Save()
            Application.Restart()
        End If
    End Sub

    Private Sub PrintDocument1_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Runs at the start of each print run, so a preview and a later print from it both begin
        ' at the first row of list entry 1.
        printRow = 0
        deviceNumber = 1
    End Sub

    ''' <summary>
    ''' Called once per page. The first part draws up to 61 rows of the current device; the second
    ''' part picks the next device or child once the current one is finished.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim printFont As New Font("Courier New", 10)
        Dim project As obdavio_project
        Dim device As obdavio_device

        Dim nachfrage As Boolean = True
        If printAll Then
            project = printProject
            If printChilds Then
                ' In child mode the device comes from the parent's childs at deviceChildNumber;
                ' otherwise it comes from the 1-based list2Print at deviceNumber.
                device = parantdevice.childs(deviceChildNumber)
                ' A child whose serial number list2Print.Contains reports is not drawn, and its
                ' page is cancelled below.
                If list2Print.Contains(device.serialnumber) Then
                    nachfrage = False
                End If
            Else
                device = list2Print.Item(deviceNumber)
            End If

        Else
            device = TreeView1.SelectedNode.Tag
            ' A device node at depth 3 has its project two levels up, while deeper nodes have it
            ' three levels up.
            If TreeView1.SelectedNode.Level = 3 Then
                project = TreeView1.SelectedNode.Parent.Parent.Tag
            Else
                project = TreeView1.SelectedNode.Parent.Parent.Parent.Tag
            End If
        End If

        If nachfrage Then
            If printRow = 0 Then
                ' The text is built and split on vbLf only at the first row of a device, and
                ' printArray is reused for its later pages.
                printArray = device.printMe(project, Nothing).Split(vbLf)
            End If

            Dim i As Int16
            Dim printText As String = ""
            ' Example with 150 rows: page 1 prints rows 0 to 60 and leaves i at 61, page 2 prints
            ' rows 61 to 121 and leaves i at 122, and page 3 prints rows 122 to 149 and leaves i
            ' at 150, which ends the device.
            For i = printRow To Math.Min(printRow + 60, printArray.Length - 1)
                printText = printText + printArray(i) + vbLf
            Next
            e.Graphics.DrawString(printText, printFont, Brushes.Black, 80, 100)
            printRow = i

            ' Leaving here skips the navigation below, so the next page continues the same device
            ' from printRow.
            If i < printArray.Length Then
                e.HasMorePages = True
                Exit Sub
            Else
                e.HasMorePages = False
            End If
        Else
            e.Cancel = True
        End If


        'neue Bearbeitungssteuerung
        If printAll Then
            ' When a list device finishes and has at least one child, printing switches to its
            ' children, starting from index 0.
            If Not printChilds Then
                If Not device.childs Is Nothing Then
                    If device.childs.Count > 0 Then
                        printChilds = True
                        parantdevice = device
                        deviceChildNumber = 0
                    Else
                        printChilds = False
                    End If
                Else
                    printChilds = False
                End If
            End If

            ' Children are read from index 1 up to Count, because deviceChildNumber is incremented
            ' before the lookup. Only children whose haseeprom is False get a page, and the rest
            ' are passed over. Every child must cast to obdavio_erweiterung.
            If printChilds Then
                Do While deviceChildNumber < parantdevice.childs.Count
                    deviceChildNumber += 1
                    If Not CType(parantdevice.childs.Item(deviceChildNumber), obdavio_erweiterung).haseeprom Then
                        printRow = 0
                        e.HasMorePages = True
                        Exit Sub
                    End If
                Loop
                printChilds = False
            End If

            If Not printChilds Then
                ' Advances to the next list entry while one remains. When none is left,
                ' HasMorePages stays False and the job ends.
                If list2Print.Count > deviceNumber Then
                    deviceNumber += 1
                    printRow = 0
                    e.HasMorePages = True
                End If
            End If


        End If


    End Sub

    Private Sub DruckenToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles DruckenToolStripMenuItem.Click, DruckenToolStripMenuItem1.Click, DruckenToolStripMenuItem2.Click
        ' printAll False makes PrintPage print only the device of the selected node.
        printAll = False
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DocumentName = TreeView1.SelectedNode.Text
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    Private Sub ProjektDruckenToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles ProjektDruckenToolStripMenuItem.Click
        ' The selected node must be a project. Its devices are queued when their storage is
        ' selected, and dummy devices are queued as well.
        Dim project As obdavio_project = TreeView1.SelectedNode.Tag
        If project.geraeteliste.Count > 0 Then
            printProject = project
            printAll = True
            list2Print = New Collection
            For Each device As obdavio_device In project.geraeteliste
                If device.o_stoarage.selected Then
                    list2Print.Add(device)
                ElseIf TypeOf (device) Is dummy Then
                    list2Print.Add(device)
                End If
            Next

            ' AndAlso keeps the print dialog from opening when nothing was queued.
            If list2Print.Count > 0 AndAlso PrintDialog1.ShowDialog() = DialogResult.OK Then
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
                PrintDocument1.DocumentName = TreeView1.SelectedNode.Text
                PrintPreviewDialog1.Document = PrintDocument1
                PrintPreviewDialog1.ShowDialog()
            End If
        End If

    End Sub

    Private Sub setErrorCode(ErrorCode As String)
        ' Codes 04 to 06 share one message, and a code not listed leaves the label unchanged.
        Select Case ErrorCode
            Case "00"
                l_Error.Text = ""
            Case "01"
                l_Error.Text = set_string(1507, "a Fehler")
            Case "02"
                l_Error.Text = set_string(1508, "P Fehler")
            Case "03"
                l_Error.Text = set_string(1509, "a/P vertauscht, Kurzschluss")
            Case "04", "05", "06"
                l_Error.Text = set_string(1510, "Bus Fehler")
            Case "07"
                l_Error.Text = set_string(1511, "keine Quittung")
            Case "08"
                l_Error.Text = set_string(1512, "V1/V2 fehlt")
        End Select
    End Sub
    'scope
    Private Sub ScopeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ScopeToolStripMenuItem.Click
        If Not l_com.Text = "OFFLINE" Then
            ' The port name is handed to the scope dialog before offline() is called.
            ' online(False) runs 3 seconds after the dialog is closed.
            dialog_scope.comPort = Me.SP_Bus.PortName
            offline()
            dialog_scope.ShowDialog()
            Thread.Sleep(3000)
            online(False)


        End If
    End Sub

    Private Sub FranzösischToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FranzoesischToolStripMenuItem.Click
        If Not FranzoesischToolStripMenuItem.Checked Then
            My.Settings.languser = False
            My.Settings.lang = "fr"
            My.Settings.Save()
            Application.Restart()
        End If
    End Sub

    Private Sub NiederländischToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NiederländischToolStripMenuItem.Click
        If Not NiederländischToolStripMenuItem.Checked Then
            My.Settings.languser = False
            My.Settings.lang = "nl"
            My.Settings.Save()
            Application.Restart()
        End If
    End Sub

    Private Sub SlowakischToolStripMenuItem_MClick(sender As Object, e As EventArgs) Handles SlowakischToolStripMenuItem.Click
        If Not SlowakischToolStripMenuItem.Checked Then
            My.Settings.languser = False
            My.Settings.lang = "sk"
            My.Settings.Save()
            Application.Restart()
        End If
    End Sub


    ''' <summary>
    ''' Has an empty body, so clicking this item does nothing.
    ''' </summary>
    Private Sub GeräteSuchenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles GeräteSuchenToolStripMenuItem1.Click
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        UpdateTree(False)
    End Sub

    Private Sub DaenischToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DaenischToolStripMenuItem.Click
        If Not DaenischToolStripMenuItem.Checked Then
            My.Settings.languser = False
            My.Settings.lang = "dk"
            My.Settings.Save()
            Application.Restart()
        End If
    End Sub

    Private Sub SchwedischToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchwedischToolStripMenuItem.Click
        If Not SchwedischToolStripMenuItem.Checked Then
            My.Settings.languser = False
            My.Settings.lang = "se"
            My.Settings.Save()
            Application.Restart()
        End If
    End Sub

    Private Sub b_MonitorInhaltSpeichern_Click(sender As Object, e As EventArgs) Handles b_MonitorInhaltSpeichern.Click

        Dim speichern As New SaveFileDialog
        speichern.Filter = "txt(*.txt)| *.txt"
        If speichern.ShowDialog = DialogResult.OK Then
            ' Uses legacy file number 1, which FileClose releases. The file starts with the
            ' monitor start time and the save time in dd.MM.yyyy HH:mm:ss, followed by the monitor
            ' text.
            FileOpen(1, speichern.FileName, OpenMode.Output)
            PrintLine(1, "von" + vbTab + ":" + startMonitordate.ToString("dd.MM.yyyy HH:mm:ss"))
            PrintLine(1, "bis" + vbTab + ":" + Date.Now.ToString("dd.MM.yyyy HH:mm:ss"))
            PrintLine(1, tb_Monitor.Text)
            FileClose(1)
        End If

    End Sub

    Private Sub b_MonitorLicht_Click(sender As Object, e As EventArgs) Handles b_MonitorLicht.Click
        SerialPort_senden(" 61E271DA")
    End Sub

    Private Sub b_MonitorInnenstation_Click(sender As Object, e As EventArgs) Handles b_MonitorInnenstation.Click
        Try
            ' Any exception, for example from a missing activeDialogDevice, is swallowed, and the
            ' end sequence is then left unchanged.
            SerialPort_senden("(0504")
            Thread.Sleep(500)
            ' Hex(1000) gives "3E8". It is prefixed with "00000" before Modul_OBDAVIO.Right takes
            ' 5 characters, and the result is framed by " 0" and "7F".
            SerialPort_senden(" 0" + Modul_OBDAVIO.Right("00000" + Hex(activeDialogDevice.serialnumber), 5) + "7F")
            ' This end sequence is stored for b_MonitorSprechenEnde_Click. Right keeps only the
            ' last 5 hex digits of the serial number, so higher digits are dropped.
            sprechenendeProtokoll = " 3000"
            sprechenAnfang = True
        Catch ex As Exception
            'irgendwie auslesen fehlgeschlagen
        End Try
    End Sub

    Private Sub b_MonitorAussenstation_Click(sender As Object, e As EventArgs) Handles b_MonitorAussenstation.Click
        Try
            ' For a device that is not an Itcs_OutdoorStation, nothing is sent and the stored end
            ' sequence is unchanged.
            If TypeOf (activeDialogDevice) Is Itcs_OutdoorStation Then
                SerialPort_senden("(0105")
                Thread.Sleep(500)
                Dim as_device As Itcs_OutdoorStation = activeDialogDevice
                ' Example: AS_Address 5 gives 133, which is hex 85, so the command is " 30000185"
                ' and the stored end sequence is " 3085". Right("00001", 5) is always "00001", and
                ' for as_addr of 256 or more only the last two hex digits remain.
                Dim as_addr As Integer = 128 + as_device.AS_Address
                SerialPort_senden(" 3" + Modul_OBDAVIO.Right("00001", 5) + Modul_OBDAVIO.Right("00" + Hex(as_addr), 2))
                sprechenendeProtokoll = " 30" + Modul_OBDAVIO.Right("00" + Hex(as_addr), 2)
                sprechenAnfang = True
            End If
        Catch ex As Exception
            'irgendwie auslesen fehlgeschlagen
        End Try
    End Sub
    Private Sub b_MonitorSprechenEnde_Click(sender As Object, e As EventArgs) Handles b_MonitorSprechenEnde.Click
        ' Sends the stored end sequence 500 ms after the first command. That sequence comes from
        ' whichever monitor start button last set it.
        SerialPort_senden("(0101")
        Thread.Sleep(500)
        SerialPort_senden(sprechenendeProtokoll)
    End Sub

    Private Sub MonitorToolStripMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles MonitorToolStripMenuItem.CheckedChanged
        Try

            ' The state is saved to the settings and drives the panel visibility.
            My.Settings.monitor = MonitorToolStripMenuItem.Checked
            MonitorPanel.Visible = MonitorToolStripMenuItem.Checked
            monitor = MonitorToolStripMenuItem.Checked
            If monitor Then
                ' Starting clears the earlier protocol and text and records startMonitordate,
                ' which the save button writes as the start time.
                protocolListMonitor.Clear()
                tb_Monitor.Clear()
                startMonitordate = Date.Now
                monitorThread = New Thread(AddressOf startMonitorThread)
                monitorThread.Start()
                monitorThread.IsBackground = True
            Else
                ' If no thread was ever started, the exception from monitorThread is caught and
                ' ignored.
                If monitorThread.IsAlive Then
                    monitorThread.Abort()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub AlleRuftöneDeaktivierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleRuftöneDeaktivierenToolStripMenuItem.Click
        ' While the item is checked, the same command is sent at once and again on every timer
        ' tick. Unchecking stops the timer before the other command is sent, so no tick follows
        ' it.
        If AlleRuftöneDeaktivierenToolStripMenuItem.Checked Then
            SerialPort_senden(" 5C00")

            TimerRuftonDeaktivieren.Start()

        Else
            TimerRuftonDeaktivieren.Stop()
            SerialPort_senden(" 5100")
        End If
    End Sub

    Private Sub TimerRuftonDeaktivieren_Tick(sender As Object, e As EventArgs) Handles TimerRuftonDeaktivieren.Tick
        SerialPort_senden(" 5C00")
    End Sub

    Private Sub DatenschutzToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatenschutzToolStripMenuItem.Click
        ' The selected node must carry an obdavio_project in its Tag.
        Dim project As obdavio_project = TreeView1.SelectedNode.Tag
        dialog_datenschutz.myProjekt = project
        dialog_datenschutz.ShowDialog()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposes the designer's components container only on an explicit dispose, then hands off
        ' to the base form.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
