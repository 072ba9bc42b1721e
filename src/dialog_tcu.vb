Option Compare Text

''' <summary>
''' Window of the TCU2 outdoor station (class tcu): its 4 x 8 bell-button matrix drawn on Panel1,
''' one 3-byte slot a button (4-bit function + 20-bit serial, the same map as its TCKE extension),
''' and the bus programming mode.
''' </summary>
Public Class dialog_tcu

    ''' <summary>
    ''' True while programming mode is on. Only b_progmod_Click flips it, and dialog_tcu_Leave calls
    ''' that handler to switch the mode off.
    ''' </summary>
    Dim progmod As Boolean = False
    ''' <summary>
    ''' Pixels per drawing unit, read by each button when it is created. At 7.5 the 48 x 21 unit
    ''' panel is 360 x 158 pixels, since CInt rounds 157.5 to the even 158.
    ''' </summary>
    Public DrawScale As Single = 7.5
    ''' <summary>
    ''' Shared with every button. draw_tcu sets its color to white before drawing.
    ''' </summary>
    Public mypen As New Pen(Brushes.Gray, 1)
    ''' <summary>
    ''' Holds the 32 buttons. It is filled on the first draw_tcu and never cleared, so later paints
    ''' add none.
    ''' </summary>
    Dim klingeltasten As New Collection

    Public myowner As tcu

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub

    Private Sub dialog_tcu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        b_progmod.Text = set_string(713, "Programmiermodus an")
        l_pes.Text = set_string(180, "Zur Programmierung Klicken Sie auf die zu programmierende Taste!!. Zur Übernahme mit der rechten Maustaste anklicken.")
        Label1.Text = set_string(718, "Bezeichnung: ")
        Label2.Text = set_string(717, "Bemerkung: ")
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If
        ' Assigning Text raises tb_bemerkung_TextChanged, which writes the same remark back.
        tb_bemerkung.Text = myowner.bemerkung
        tb_bezeichnung.Text = myowner.bezeichung
        draw_tcu()
    End Sub

    Private Sub dialog_tcu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    ''' <summary>
    ''' Runs on every Paint and Scroll; the buttons are created on the first run only. Row 1 (top)
    ''' holds bytes 72..93, row 4 bytes 0..21, three bytes a button.
    ''' </summary>
    Private Sub draw_tcu()
        Panel1.Height = CInt(DrawScale * 21)
        Panel1.Width = CInt(DrawScale * 48)
        ' Draws on the panel through CreateGraphics rather than PaintEventArgs, so the same
        ' routine also serves Load and Scroll.
        Dim myg As Graphics = Panel1.CreateGraphics
        myg.Clear(Color.DarkGray)
        mypen.Color = Color.White
        For i As Short = 0 To 3
            ' Draws one line under each row, at 6, 10, 14 and 18 units. That is the bottom edge of
            ' the row's buttons, whose top is 3 + 4i and height 3.
            myg.DrawLine(mypen, 1 * DrawScale, (i * 4 + 6) * DrawScale, 44 * DrawScale, (i * 4 + 6) * DrawScale)
            For ii As Short = 0 To 7
                ' The count check lets the first run add all 32 buttons and every later run add
                ' none. For example, i = 1 and ii = 2 give a button at 14 x 7 units (106 x 52
                ' pixels), byte 54 and the name Taste <2;7>.
                If klingeltasten.Count < 32 Then
                    klingeltasten.Add(New klingeltaste_tcu2(CShort(4 + ii * 5), CShort(3 + i * 4), CShort((3 - i) * 24 + ii * 3), set_string(403, "Taste <") & CStr(i + 1) & ";" & CStr(ii + 5) & ">", Me))
                End If
            Next
        Next
        For ii As Short = 0 To 7
            ' Draws one line at the left edge of each column. Each button starts one pixel to its
            ' right.
            myg.DrawLine(mypen, (4 + ii * 5) * DrawScale, 1 * DrawScale, (4 + ii * 5) * DrawScale, 19 * DrawScale)
        Next
        myg.Dispose()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        draw_tcu()
    End Sub

    Private Sub dialog_tcu_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll
        draw_tcu()
    End Sub

    Private Sub b_progmod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_progmod.Click
        If Not form_main.SP_Bus.IsOpen Then
            MessageBox.Show(set_string(799, "Funktion nur im Online Modus möglich!"))
            Exit Sub
        End If
        ' The label and the bus command follow the new state: " 5041" switches programming on and
        ' " 5040" switches it off.
        progmod = Not progmod
        b_progmod.Text = If(progmod, set_string(804, "Programmiermodus aus"), set_string(713, "Programmiermodus an"))
        SerialPort_senden(If(progmod, " 5041", " 5040"))
    End Sub

    Private Sub dialog_tcu_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave, Me.FormClosing
        ' Handles Leave and FormClosing alike, so leaving or closing the window while programming
        ' switches the mode off on the bus.
        If form_main.SP_Bus.IsOpen And progmod Then b_progmod_Click(sender, e)
    End Sub

    ''' <summary>A TCU2 button: one serial number, edited with the simple dialog_pak_klingel.</summary>
    Private Class klingeltaste_tcu2
        Inherits klingeltaste_pet

        ''' <summary>
        ''' Takes scale, pen, panel, storage and button names from the window. The window's myowner
        ''' must therefore be set before draw_tcu first runs.
        ''' </summary>
        Public Sub New(ByVal l_x As Short, ByVal l_y As Short, ByVal l_i_byte As Short, ByVal l_myname As String, ByVal l_mywindow As dialog_tcu)
            Me.AllowDrop = True
            Me.Cursor = Cursors.Hand
            Me.BackColor = Color.White
            ScaleFactor = l_mywindow.DrawScale
            mypen = l_mywindow.mypen
            mypanel = l_mywindow.Panel1
            ParentDialog = l_mywindow
            myeeprom = l_mywindow.myowner.o_stoarage
            myklingeltastenbezeichnungen = l_mywindow.myowner.myklingeltastenbezeichnungen
            i_byte = l_i_byte
            Me.Left = CInt(ScaleFactor * l_x + 1)
            Me.Top = CInt(ScaleFactor * l_y)
            ' At scale 7.5 a button is 30 x 22 pixels, since CInt rounds 22.5 to the even 22.
            Me.Width = CInt(ScaleFactor * 4)
            Me.Height = CInt(ScaleFactor * 3)
            _graphics = Me.CreateGraphics
            mypanel.Controls.Add(Me)
            AddHandler Me.MouseClick, AddressOf Me.klick
            AddHandler Me.Paint, AddressOf Me.zeichnen
            ' Only the first serial can be programmed by hand: the slot has no second one.
            c_menu.Items.Add(set_string(790, "1. Seriennummer programmieren"))
            c_menu.Items.Add(set_string(677, "2. Seriennummer programmieren"))
            c_menu.Items(1).Visible = False
            Me.ContextMenuStrip = c_menu
            AddHandler c_menu.Items(0).Click, AddressOf Me.prog_s1
            myname = l_myname
        End Sub

        Private Sub klick(ByVal sender As Object, ByVal e As MouseEventArgs)
            ' form_main.tastendialog is shared by the button windows. While it is True a click
            ' does nothing, and this handler only ever sets it.
            If e.Button <> MouseButtons.Left OrElse form_main.tastendialog Then Exit Sub
            form_main.tastendialog = True
            ' Marks the button so zeichnen fills it yellow. Refresh repaints it at once.
            isclicked = True
            Refresh()
            ' The editor opens non-modal, owned by the window, and works on the 3-byte slot that
            ' starts at i_byte.
            Dim myd As New dialog_pak_klingel(Me, True)
            myd.Text = myname
            myd.speicher = myeeprom
            myd.startbyte = i_byte
            myd.Show(ParentDialog)
        End Sub

        Private Sub zeichnen(ByVal sender As Object, ByVal e As PaintEventArgs)
            e.Graphics.Clear(If(isclicked, Color.Yellow, Color.White))
            ' The grey ellipse is inset 3 pixels at the left and 2 at the top, so a 30 x 22 button
            ' gets a 23 x 17 ellipse.
            e.Graphics.FillEllipse(Brushes.Gray, 3, 2, Width - 7, Height - 5)
        End Sub

        ''' <summary>Bits 7..4 give the function; any other value is a door call to one serial.</summary>
        Public Overrides Sub addtooltip()
            ' For example, 0010 in bits 7..4 shows Steuerfunktion with the whole next byte as its
            ' number. 0000 shows a door call to the 20 bits from bit 3: the low four bits of this
            ' byte and the two bytes after it.
            Select Case myeeprom.get_bits(0, CStr(i_byte), 7, 4)
                Case "0001"
                    toolTip1.SetToolTip(Me, set_string(196, "Licht"))
                Case "0011"
                    toolTip1.SetToolTip(Me, set_string(1025, "Türöffner"))
                Case "0010"
                    toolTip1.SetToolTip(Me, set_string(383, "Steuerfunktion: ") & CStr(Bin2Dec(myeeprom.get_bits(0, CStr(i_byte + 1), 7, 8))))
                Case Else
                    toolTip1.SetToolTip(Me, set_string(384, "Türruf SN: ") & CStr(Bin2Dec(myeeprom.get_bits(0, CStr(i_byte), 3, 20))))
            End Select
            ' Collection.Contains checks the key, so a label stored under this button's name is
            ' added on a new line.
            If myklingeltastenbezeichnungen.Contains(myname) Then
                toolTip1.SetToolTip(Me, toolTip1.GetToolTip(Me) & vbCr & set_string(761, "Bezeichnung: ") & myklingeltastenbezeichnungen.Item(myname))
            End If
            toolTip1.Active = True
            setContextMenu()
        End Sub
    End Class

End Class
