' Shows a live oscilloscope-style trace of bytes read from a serial port, with an optional
' trigger, a hold switch, an adjustable time base and saving of the drawn image. On load, the port
' is opened at 9600 baud and the framed command "(02" is sent. The port is then reopened at 28800
' baud with DTR and RTS swapped to receive the data stream. SerialPort1_DataReceived runs on the
' port's thread: it fills myValues and queues paint_scope on the window's thread, and paint_scope
' keeps each frame in lastBitmap for saving. myValues is shared by both threads and is always
' accessed under SyncLock on itself.
Option Compare Text
Public Class dialog_scope
    Public Delegate Sub ValueList(ByVal text As String)
    ''' <summary>
    ''' This is in received-byte units and is drawn at y = 300 - value, so 150 sits at y 150. The
    ''' tooltip shows value / 10 volts, so 150 reads "15 V".
    ''' </summary>
    Dim triggerValue As Short = 150
    ''' <summary>
    ''' The number of samples kept before the trigger point. It is also the x position of the
    ''' vertical marker, triggerStartValue * zeitbasis, so 50 at time base 1 is x 50.
    ''' </summary>
    Dim triggerStartValue As Short = 50
    Dim moveeTriggerX As Boolean
    Dim moveTriggerY As Boolean
    Dim mytooltip As New ToolTip
    Public comPort As String
    Dim myValues As New LinkedList(Of Byte)
    Private Sub cb_Trigger_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_Trigger.CheckedChanged
        ' Turning the trigger on empties the trace so that a fresh capture of up to 1500 samples
        ' starts.
        If cb_Trigger.Checked Then
            SyncLock myValues
                myValues.Clear()
            End SyncLock
        End If
    End Sub
    Private Sub b_schliessen_Click(sender As System.Object, e As System.EventArgs) Handles b_schliessen.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    ''' <summary>
    ''' A rolling history of at most triggerStartValue recent bytes. It is copied into myValues when
    ''' the trigger fires and is only changed inside the myValues lock.
    ''' </summary>
    Private myTriggerValues As New LinkedList(Of Byte)
    ''' <summary>
    ''' The number of horizontal pixels per sample.
    ''' </summary>
    Dim zeitbasis As Short = 1
    Dim paintcounter As Short = 0
    Dim waitTrigger As Boolean = False
    Private Sub paint_scope()

        Dim pixMap As Bitmap = New Bitmap(panel_scope.Width, panel_scope.Height)

        Dim myGraphic As Graphics = Graphics.FromImage(pixMap)
        myGraphic.Clear(Color.Olive)
        Dim myPen As Pen = New Pen(Color.LightGray, 1)
        Dim i As Short
        ' Grid lines every 50 pixels; since y = 300 - value and volts = value / 10, each line is 5
        ' V apart.
        For i = 50 To 250 Step 50
            myGraphic.DrawLine(myPen, 0, i, 613, i)
        Next
        If cb_Trigger.Checked Then
            myPen.Width = 3
            myPen.Color = Color.Yellow
            myGraphic.DrawLine(myPen, 0, 300 - triggerValue, 613, 300 - triggerValue)
            myPen.Width = 1
            myGraphic.DrawLine(myPen, triggerStartValue * zeitbasis, 0, triggerStartValue * zeitbasis, panel_scope.Height)
        End If
        myPen.Color = Color.LightGreen
        myPen.Width = 2
        Dim aktwert As Byte
        Dim lastwert As Short
        Dim xpos As Short = 0
        ' Without the lock, the serial thread could add or remove nodes during this For Each, and
        ' changing a LinkedList while enumerating it throws.
        SyncLock myValues
        If myValues.Count > 0 Then
            ' The first segment starts at the first sample's own level, so no line jumps up from
            ' zero.
            lastwert = myValues.First.Value
        End If
        Dim Line As Byte
        For Each Line In myValues
            aktwert = Line
            myGraphic.DrawLine(myPen, xpos, 300 - lastwert, xpos + zeitbasis, 300 - aktwert)
            lastwert = aktwert
            xpos = xpos + zeitbasis
            ' Stops once the next segment would pass the panel's right edge, so samples beyond the
            ' width are not drawn.
            If xpos + zeitbasis > panel_scope.Width Then Exit For
        Next
        End SyncLock
        Dim myCon As Graphics = panel_scope.CreateGraphics()
        myCon.DrawImage(pixMap, 0, 0)
        myGraphic.Dispose()
        myPen.Dispose()
        ' The previous frame is disposed only after the new one has been drawn. lastBitmap always
        ' holds the latest frame, which b_speichern_Click saves.
        If lastBitmap IsNot Nothing Then lastBitmap.Dispose()
        lastBitmap = pixMap
        myCon.Dispose()

    End Sub

    Private Sub dialog_scope_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        b_schliessen.Text = set_string(2, "´Schließen")
        b_speichern.Text = set_string(17, "Speichern")
        l_zeitbasis.Text = set_string(1515, "Zeitbasis") + ":"
        cb_hold.Text = set_string(1514, "Halten")
        tb_zeitbasis.Value = zeitbasis
        Threading.Thread.Sleep(300)
        ' comPort has to be assigned by the caller before the dialog loads.
        SerialPort1.PortName = comPort
        SerialPort1.BaudRate = 9600
        SerialPort1.DtrEnable = False
        SerialPort1.RtsEnable = True
        Console.WriteLine("com port: " + SerialPort1.PortName)
        SerialPort1.Open()
        Empfang_starten(SerialPort1)

        SerialPort1.DiscardInBuffer()
        SerialPort1.WriteTimeout = 1000
        SerialPort1_senden("(02")
        SerialPort1.Close()
        Threading.Thread.Sleep(300)
        Try
            ' If reopening at the fast rate fails, the slow-rate line settings are restored and
            ' the dialog closes.
            SerialPort1.BaudRate = 28800
            SerialPort1.DtrEnable = True
            SerialPort1.RtsEnable = False
            SerialPort1.Open()
            Empfang_starten(SerialPort1)
        Catch ex As Exception
            SerialPort1.BaudRate = 9600
            SerialPort1.DtrEnable = False
            SerialPort1.RtsEnable = True
            MessageBox.Show("Can't open Scope")
            Me.Close()
        End Try
    End Sub

    Private Sub dialog_scope_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub

    Private Sub panal_scope_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panel_scope.MouseMove
        Dim ysoll As Short = e.Y

        If e.Button <> Windows.Forms.MouseButtons.Left Then

            ' With no left button pressed, hovering within 10 pixels of the trigger line or marker
            ' arms it for dragging and shows the hand cursor.
            If Math.Abs(300 - triggerValue - ysoll) < 10 Then
                Cursor = Cursors.Hand
                moveTriggerY = True
            Else
                moveTriggerY = False
            End If
            If Math.Abs((triggerStartValue * zeitbasis) - e.X) < 10 Then
                Cursor = Cursors.Hand
                moveeTriggerX = True
            Else
                moveeTriggerX = False
            End If
            If moveeTriggerX = False And moveTriggerY = False Then
                Cursor = Cursors.Default
            End If
        Else
            ' While dragging, a value changes only once the pointer is more than 10 pixels away,
            ' and it snaps to multiples of 10. For example, e.Y 123 gives Round(12.3) = 12, so
            ' triggerValue becomes 300 - 120 = 180.
            If Math.Abs(300 - triggerValue - e.Y) > 10 AndAlso moveTriggerY = True Then

                triggerValue = 300 - Math.Round((e.Y) / 10) * 10
            End If
            If Math.Abs((triggerStartValue * zeitbasis) - e.X) > 10 AndAlso moveeTriggerX = True Then
                ' For example, X 173 at time base 2 gives Round(8.65) = 9, so 90 samples of
                ' pretrigger and a marker at 180 pixels.
                triggerStartValue = Math.Round(e.X / zeitbasis / 10) * 10
            End If
        End If

        ' Near the trigger line the tooltip shows the trigger voltage. Near a grid line (y Mod 50
        ' < 5) it shows the rounded voltage, so y 102 gives Round(19.8) = 20 V. A tooltip is set
        ' only when none is showing.
        If Math.Abs(300 - triggerValue - ysoll) < 5 Then
            If mytooltip.GetToolTip(panel_scope).Length = 0 Then
                mytooltip.SetToolTip(panel_scope, triggerValue / 10 & " V")
            End If
        ElseIf ysoll Mod 50 < 5 Then
            If mytooltip.GetToolTip(panel_scope).Length = 0 Then
                mytooltip.SetToolTip(panel_scope, Math.Round((300 - ysoll) / 10) & " V")
            End If
        Else
            mytooltip.RemoveAll()
        End If
    End Sub

    Private Sub panal_scope_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panel_scope.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Cursor = Cursors.Hand Then
            End If
        End If

    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        Try
            SyncLock myValues
            ' Drains every pending byte. While hold is on, the bytes are still read but discarded,
            ' which freezes the trace.
            Do While SerialPort1.BytesToRead > 0 And SerialPort1.IsOpen = True
                Dim val As Byte = SerialPort1.ReadByte
                If cb_hold.Checked = False Then
                    If cb_Trigger.Checked Then
                        ' The trigger fires only once a full 1500-sample capture exists and a byte
                        ' is at or below triggerValue. The capture then restarts with the
                        ' pretrigger history.
                        If val <= triggerValue AndAlso myValues.Count >= 1500 Then

                            myValues.Clear()
                            For Each item As Byte In myTriggerValues
                                myValues.AddLast(item)
                            Next
                        End If

                        ' Adds the byte, then drops the oldest, so the history stays at
                        ' triggerStartValue bytes.
                        If myTriggerValues.Count <= triggerStartValue Then
                            myTriggerValues.AddLast(val)
                        End If
                        If myTriggerValues.Count > (triggerStartValue) Then
                            myTriggerValues.RemoveFirst()
                        End If
                        If myValues.Count < 1500 Then
                            myValues.AddLast(val)
                        End If
                    Else

                        ' Free-running mode keeps a rolling window of 620 \ zeitbasis samples
                        ' (integer division). For example, time base 3 keeps 206 samples, about
                        ' 618 pixels wide.
                        If myValues.Count >= (620 \ zeitbasis) Then
                            myValues.RemoveFirst()
                        End If
                        If myValues.Count < 620 \ zeitbasis Then
                            myValues.AddLast(val)
                        End If
                    End If
                End If
            Loop

            ' One repaint per batch of received bytes, on the window's thread.
            BeginInvoke(New MethodInvoker(AddressOf paint_scope))
            End SyncLock
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    Private Sub dialog_scope_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If SerialPort1.IsOpen Then
            ' Before closing, the port is switched back to 9600 baud and the framed command "(" is
            ' sent.
            SerialPort1.BaudRate = 9600
            SerialPort1_senden("(")
            SerialPort1.Close()
        End If
        ' Clearing hold also hides the save button through cb_hold_CheckedChanged.
        cb_hold.Checked = False
    End Sub
    Public Sub SerialPort1_senden(ByVal Protokoll As String)
        ' Nothing is sent or echoed while the port is closed. A failed write shows a message and
        ' returns.
        If SerialPort1.IsOpen Then
            form_main.OUTtoMonitor(Protokoll)
            Try
                ' Each command is framed by ChrW(1) before it and ChrW(4) after it.
                SerialPort1.Write(ChrW(1) & Protokoll & ChrW(4))
            Catch
                MessageBox.Show(set_string(428, "Übertragungsfehler"))
                form_main.Cursor = Cursors.Default
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub tb_zeitbasis_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_zeitbasis.Scroll
        ' The new time base affects the next paint and the rolling window size in
        ' SerialPort1_DataReceived.
        zeitbasis = tb_zeitbasis.Value


    End Sub

    Private Sub cb_hold_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cb_hold.CheckedChanged
        ' Saving is offered only while the trace is frozen, so the saved frame matches what is
        ' shown.
        b_speichern.Visible = cb_hold.Checked
    End Sub
    Dim lastBitmap As Bitmap

    Private Sub b_speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_speichern.Click
        Dim sd As New SaveFileDialog()
        sd.Filter = "JPeg Image|*.jpg|Bitmap Image|*.bmp|Gif Image|*.gif"
        sd.Title = "Save an Image File"
        sd.FileName = "ScopeImage"
        ' Nothing is written until at least one frame has been painted.
        If sd.ShowDialog() = DialogResult.OK AndAlso sd.FileName <> "" AndAlso lastBitmap IsNot Nothing Then
            Dim fs As System.IO.FileStream = CType(sd.OpenFile(), System.IO.FileStream)
            Try
            SyncLock myValues
            ' FilterIndex is 1-based and follows the order of the filter string: JPEG, BMP, GIF.
            Select Case sd.FilterIndex
                Case 1

                    lastBitmap.Save(fs, System.Drawing.Imaging.ImageFormat.Jpeg)


                    Exit Select
                Case 2

                    lastBitmap.Save(fs, System.Drawing.Imaging.ImageFormat.Bmp)


                    Exit Select
                Case 3

                    lastBitmap.Save(fs, System.Drawing.Imaging.ImageFormat.Gif)


                    Exit Select
            End Select
            End SyncLock
            Finally
            fs.Close()
            End Try
        End If
    End Sub
End Class
