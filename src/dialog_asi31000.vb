' Shows a configuration dialog for an asi31000 device. It draws a terminal and matrix diagram on
' Panel1, places up to 32 clickable key controls on the diagram, and edits the owner's designation
' and remark. Each key reads its function from the owner's storage and opens its own editor when
' clicked. Key-test mode hands the serial port to a test dialog and then restores the bus
' connection. It then opens the key named in the returned protocol, either on this device or on a
' matching child of an Ami11110Module owner. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Public Class dialog_asi31000

    Dim progmod As Boolean = False
    ''' <summary>
    ''' Shadows the form's Scale member. Every drawing coordinate below is in grid units multiplied
    ''' by this factor, so the 68 by 35 unit panel is about 510 by 262 pixels.
    ''' </summary>
    Public Shadows Scale As Single = 7.5
    Public mypen As New Pen(Brushes.Gray, 1)
    ''' <summary>
    ''' Keys are added under string keys built from port and key, e.g. "13" for port 1 key D.
    ''' ShowTastenDialog reads them back by 1-based position.
    ''' </summary>
    Public klingeltasten As New Collection
    Public myowner As asi31000

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        ' The designation is stored only when the box loses focus, and the tree is then refreshed
        ' so the new text appears there.
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub dialog_asi31000_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        l_pes.Text = set_string(223, "Klicken Sie auf den zu programmierenden Matrixpunkt!")
        Label1.Text = set_string(761, "Bezeichnung: ")   'set bezeichnung
        Label2.Text = set_string(717, "Bemerkung: ")   'set bemerkung
        Label9.Text = set_string(943, "ermöglicht die Bestimmung: an welchen Klemmpunkten ist die Klingeltaste angeschlossen?")   'T8000 tastenprüfmodustext
        Testmodus.Text = set_string(857, "Tastenprüfmodus starten") 'tastenprüfmodus

        ' The unchanged Status value is written back while resistent is True, so the property
        ' setter runs with the storage writable. resistent is cleared again straight afterwards.
        Dim pp = myowner.myowner.o_stoarage.Status 'get actual eep status
        myowner.myowner.o_stoarage.resistent = True 'make eep writable
        myowner.myowner.o_stoarage.Status = pp 'reload eep
        myowner.myowner.o_stoarage.resistent = False ' make eep unresistent

        tb_bemerkung.Text = myowner.bemerkung
        tb_bezeichnung.Text = myowner.bezeichung

        draw_tcke3()

    End Sub

    Private Sub dialog_asi31000_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        myowner.is_visible = False
    End Sub


    ''' <summary>
    ''' Redraws the whole panel through CreateGraphics and is called from Load, Paint and Scroll, so
    ''' it runs many times. Key controls are created only on the first runs, because creation stops
    ''' once 32 exist.
    ''' </summary>
    Private Sub draw_tcke3()
        Panel1.Height = Scale * 35
        Panel1.Width = Scale * 68

        Dim thegrath = Panel1.CreateGraphics()
        thegrath.Clear(Color.White)

        Dim backgrundbrush As Brush = Brushes.DarkGray
        thegrath.FillRectangle(backgrundbrush, 0, 0, Scale * 68, Scale * 35)

        backgrundbrush = Brushes.LightGray
        thegrath.FillRectangle(backgrundbrush, Scale * 1, Scale * 27, Scale * 40, Scale * 7)
        thegrath.FillRectangle(backgrundbrush, Scale * 45, Scale * 27, Scale * 20, Scale * 7)

        Dim i_a, i_p As Int16
        Dim textbrush As Brush
        ' Twelve terminals are drawn. Indices 0 to 7 are lettered A to H at x = 2 + 5·i_p units.
        ' Indices 8 to 11 are numbered 1 to 4 and shifted 4 units right to sit on the second
        ' strip, e.g. i_p 8 is at x = 46 with label 1.
        For i_p = 0 To 11
            textbrush = Brushes.White
            If i_p <= 7 Then
                thegrath.DrawString(Chr(65 + i_p), Font, textbrush, Scale * (2 + i_p * 5), Scale * 23)
                mypen.Color = Color.Gray
                thegrath.DrawEllipse(mypen, Scale * (2 + i_p * 5), Scale * (2 + 27), Scale * 3, Scale * 3)
                thegrath.DrawPie(mypen, Scale * (2 + i_p * 5), Scale * (2 + 27), Scale * 3, Scale * 3, -30, 180)
                mypen.Color = Color.White
                thegrath.DrawRectangle(mypen, Scale * (1 + i_p * 5), Scale * (2 + 20), Scale * 5, Scale * 4)
            Else
                thegrath.DrawString(i_p - 7, Font, textbrush, Scale * (6 + i_p * 5), Scale * 23)
                mypen.Color = Color.Gray
                thegrath.DrawEllipse(mypen, Scale * (6 + i_p * 5), Scale * (2 + 27), Scale * 3, Scale * 3)
                thegrath.DrawPie(mypen, Scale * (6 + i_p * 5), Scale * (2 + 27), Scale * 3, Scale * 3, -30, 180)
                mypen.Color = Color.White
                thegrath.DrawRectangle(mypen, Scale * (5 + i_p * 5), Scale * (2 + 20), Scale * 5, Scale * 4)
            End If
        Next

        ' Draws four horizontal port lines at y = 6, 10, 14 and 18 units, ticks at x = 48, 53, 58
        ' and 63, and diagonals from (48 + 5·i_p, 18) to (48, 18 − 4·i_p). For i_p 0 the diagonal
        ' has zero length.
        For i_p = 0 To 3
            thegrath.DrawLine(mypen, Scale * (48 + 0 + i_p * 5), Scale * (16 + 2), Scale * (48 + 0 + i_p * 5), Scale * (19 + 2))
            thegrath.DrawLine(mypen, Scale * (0 + 1), Scale * (0 + 6 + 0 + i_p * 4), Scale * (48 + 0), Scale * (0 + 6 + 0 + i_p * 4))
            thegrath.DrawLine(mypen, Scale * (48 + 0 + i_p * 5), Scale * (16 + 2), Scale * (48 + 0), Scale * (16 + 2 - i_p * 4))
        Next


        ' klingeltasten zeichnen
        For i_p = 0 To 3  'port
            For i_a = 0 To 7  ' taste
                ' The running count 0 to 31 is both the row into myowner.adressen (column 1 for
                ' the byte, column 0 for the side) and the key's order. E.g. port 1 key C gives
                ' count 10, position x = 14, y = 11 units and the name "Taste <2;C>".
                If klingeltasten.Count < 32 Then
                    Dim taste As New klingeltaste_asi31000(4 + i_a * 5, 16 - 1 - i_p * 4, i_p, i_a, myowner.adressen(klingeltasten.Count, 1), myowner.adressen(klingeltasten.Count, 0), set_string(403, "Taste <") & CStr(i_p + 1) & ";" & Chr(65 + i_a) & ">", Me)
                    klingeltasten.Add(taste, CStr(i_p) & CStr(i_a))
                End If
            Next
        Next


        ' bsu zeichnen
        For i_p = 0 To 7
            ' The eight vertical columns A to H, from y = 1 to 21 units, that the keys sit on.
            thegrath.DrawLine(mypen, Scale * (4 + i_p * 5), Scale * (5 - 4 + 0), Scale * (4 + i_p * 5), Scale * (23 - 2))
        Next
        thegrath.Dispose()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        draw_tcke3()
    End Sub

    Private Sub dialog_asi31000_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll

        draw_tcke3()
    End Sub

    Private Sub Testmodus_Click(sender As Object, e As EventArgs) Handles Testmodus.Click
        ' Test mode needs the bus port already open, because its port name is reused for the test
        ' port.
        If form_main.SP_Bus.IsOpen = True Then
            Dim portname As String
            portname = form_main.SP_Bus.PortName
            ' The bus goes offline before SP_Testing opens the same port name, because a serial
            ' port cannot be held open by two SerialPort objects at once.
            form_main.offline()
            dialog_tastenpruefmodus.SP_Testing.PortName = portname
            dialog_tastenpruefmodus.myowner = myowner.myowner
            dialog_tastenpruefmodus.SP_Testing.Open()
            Empfang_starten(dialog_tastenpruefmodus.SP_Testing)
            Dim DialogResult = dialog_tastenpruefmodus.ShowDialog(Me)
            System.Threading.Thread.Sleep(100)
            ' Close is retried every 50 ms until the test port reports closed, so that the bus can
            ' reopen it.
            Do Until dialog_tastenpruefmodus.SP_Testing.IsOpen = False
                Try
                    dialog_tastenpruefmodus.SP_Testing.Close()
                Catch ex As Exception
                    System.Threading.Thread.Sleep(50)
                End Try
            Loop
            System.Threading.Thread.Sleep(600)
            ' Up to 21 attempts, 100 ms apart, to reconnect the bus, stopping as soon as SP_Bus is
            ' open.
            For i = 0 To 20
                System.Threading.Thread.Sleep(100)
                form_main.online(True)
                If form_main.SP_Bus.IsOpen = True Then
                    Exit For
                End If
            Next
            If DialogResult = DialogResult.OK Then
                ' The first five protocol characters are a hex serial number. E.g. "0001A07" gives
                ' 0x1A = 26, and characters 5 and 6 ("07") are the key address used by
                ' ShowTastenDialog.
                Dim lastwert As Integer = CInt("&h" & dialog_tastenpruefmodus.tastenprotokoll.Substring(0, 5))
                If CInt(myowner.serialnumber) = lastwert Then
                    ShowTastenDialog(dialog_tastenpruefmodus.tastenprotokoll)
                    Exit Sub
                ElseIf myowner.myowner.GetType Is GetType(Ami11110Module) Then
                    Dim ami = CType(myowner.myowner, Ami11110Module)
                    For Each child As obdavio_device In ami.childs
                        If CInt(child.serialnumber) = lastwert Then
                            child.display(myowner.myprojekt)
                            CType(child.myfenster, dialog_asi31000).ShowTastenDialog(dialog_tastenpruefmodus.tastenprotokoll)
                        End If
                    Next
                End If
            End If
        Else
            MessageBox.Show(set_string(1053, "Der Tastenprüfmodus ist nur im Online-Modus möglich"))
        End If
    End Sub

    ''' <summary>
    ''' Parses the key address from characters 5 and 6 and opens that key's editor. E.g. "07"
    ''' selects item 8, the key created eighth, port 1 key H. If the call comes from another thread,
    ''' it re-runs itself on the UI thread through Invoke. Any failure, such as a short string or an
    ''' address with no key, leads to the prompt to re-read the device.
    ''' </summary>
    Public Sub ShowTastenDialog(ByVal TastenName As String)
        Try
            If dialog_tastenpruefmodus.Visible = True Then
                dialog_tastenpruefmodus.Close()
            End If
            Me.Focus()
            Dim i_adr As Integer = CInt("&h" & TastenName.Substring(5, 2))
            Dim klingel As klingeltaste_asi31000 = klingeltasten.Item(i_adr + 1)
            If klingel.InvokeRequired Then
                Dim d As New TastenDialogCallback(AddressOf ShowTastenDialog)
                Me.Invoke(d, New Object() {TastenName})
            Else
                klingel.opendialog()
            End If
        Catch ex As Exception
            If MessageBox.Show(set_string(1054, "Bitte Gerät zunächst erneut auslesen"), set_string(1055, "Taste nicht vorhanden"), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, 0) = System.Windows.Forms.DialogResult.OK Then
                ' myprojekt is captured before the device search and window close and written back
                ' after them.
                Dim tempproj As obdavio_project = myowner.myprojekt
                myowner.erkannt = False
                geraete_suchen("2")
                myowner.myfenster.Close()
                myowner.myprojekt = tempproj
            End If
        End Try

    End Sub

    Delegate Sub TastenDialogCallback(ByVal DialogName As String)


    ''' <summary>
    ''' Clickable key control of 4 by 3 units on Panel1. It keeps its port and key indices, storage
    ''' byte and side, and shares the owner's key-label collection.
    ''' </summary>
    Public Class klingeltaste_asi31000
        Inherits dialog_tcu3.klingeltaste_tcu

        Dim mywindow As dialog_asi31000

        Public Sub New(ByVal l_x As Int16, ByVal l_y As Int16, ByVal l_i As Int16, ByVal l_j As Int16, ByVal l_i_byte As Int16, ByVal l_i_side As Int16, ByVal thename As String, ByVal l_mywindow As dialog_asi31000)
            MyBase.New()
            i = l_i
            j = l_j
            Me.Cursor = Cursors.Hand
            Me.BackColor = Color.White
            mywindow = l_mywindow
            f = mywindow.Scale
            ' Created on first use so that all keys of the owner share one label collection.
            If mywindow.myowner.myklingeltastenbezeichnungen Is Nothing Then
                mywindow.myowner.myklingeltastenbezeichnungen = New Collection
            End If
            myklingeltastenbezeichnungen = mywindow.myowner.myklingeltastenbezeichnungen
            i_byte = l_i_byte
            theside = l_i_side
            Me.Left = f * l_x + 1
            Me.Top = f * l_y
            Me.Width = f * 4
            Me.Height = f * 3
            myeeprom = mywindow.myowner.o_stoarage
            myname = thename

            AddHandler Me.Click, AddressOf myClick
            AddHandler Me.Paint, AddressOf drawme

            ' This ellipse and pie are drawn once during construction, before the control joins
            ' the panel. Later repaints go through drawme.
            Dim mygrathics = Me.CreateGraphics

            ' Fill ellipse to screen.
            Dim fillBrush As Brush = Brushes.DarkGray
            mygrathics.FillEllipse(fillBrush, 0 * f, 0 * f, 14 * f, 14 * f)
            ' Draw pie to screen.
            Dim mybrsh As Brush = Brushes.Gray
            mygrathics.FillPie(mybrsh, 0 * f, 0 * f, 14 * f, 14 * f, -45, 200)
            mywindow.Panel1.Controls.Add(Me)
        End Sub

        Public Overrides Sub opendialog()
            ' form_main.tastendialog is a shared flag, so only one key editor can be opened at a
            ' time.
            If Not form_main.tastendialog Then
                form_main.tastendialog = True
                isclicked = True
                Me.Refresh()
                Dim peskl As New dialog_pes_klingel(Me)
                peskl.dooropen = True
                peskl.myside = theside
                peskl.Text = myname
                peskl.StartPosition = FormStartPosition.Manual
                peskl.SetDesktopLocation(Me.Left, Me.Top)
                peskl.speicher = mywindow.myowner.o_stoarage
                ' The editor starts at the same offset that addtooltip reads, i_byte + 5, e.g.
                ' byte 12 gives 17.
                peskl.startbyte = i_byte + 5
                peskl.Show(mywindow)
            End If
        End Sub

        Public Overrides Sub addtooltip()
            Dim word = myeeprom.get_bits(theside, i_byte + 5, 7, 4)
            ' The top four bits of byte i_byte + 5 select the function: 0001 light, 0011 door
            ' opener, 0010 control function numbered by the next byte. Any other pattern is a door
            ' call, whose 20-bit serial starts at bit 3. A second serial from byte i_byte + 8 is
            ' shown only when that byte's top nibble is 0000.
            Select Case myeeprom.get_bits(theside, i_byte + 5, 7, 4)
                Case "0001"
                    toolTip1.SetToolTip(Me, set_string(196, "Licht")) 'Licht
                Case "0011"
                    toolTip1.SetToolTip(Me, set_string(1025, "Türöffner")) 'türöffner
                Case "0010"
                    toolTip1.SetToolTip(Me, set_string(383, "Steuerfunktion: ") & CStr(Bin2Dec(myeeprom.get_bits(theside, i_byte + 6, 7, 8)))) 'Steuerfunktion
                Case Else
                    If myeeprom.get_bits(theside, i_byte + 8, 7, 4) = "0000" Then
                        toolTip1.SetToolTip(Me, set_string(500, "Türruf SN1: ") & CStr(Bin2Dec(myeeprom.get_bits(theside, i_byte + 5, 3, 20))) & Chr(13) & set_string(501, "Türruf SN2: ") & CStr(Bin2Dec(myeeprom.get_bits(theside, i_byte + 8, 3, 20)))) 'Türruf nummer 1  '   Türruf nummer 2
                    Else
                        toolTip1.SetToolTip(Me, set_string(384, "Türruf SN: ") & CStr(Bin2Dec(myeeprom.get_bits(theside, i_byte + 5, 3, 20)))) 'Türruf nummer
                    End If
            End Select
            ' A stored label is appended when the collection holds an entry under this key's name,
            ' e.g. "Taste <1;A>".
            If myklingeltastenbezeichnungen.Contains(myname) Then toolTip1.SetToolTip(Me, toolTip1.GetToolTip(Me) + Chr(13) + set_string(761, "Bezeichnung: ") & myklingeltastenbezeichnungen(myname)) 'Bezeichnung
            toolTip1.Active = True
        End Sub
    End Class

End Class
