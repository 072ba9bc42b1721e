' Shows a TCKE as a drawn panel with twelve numbered keys and a 4-by-8 grid of bell buttons, each
' bound to a start byte in the owner's storage. Load fills the start-byte table, then draw_pdt
' paints the panel and creates the buttons; Paint and Scroll call draw_pdt again. A left click on
' a button opens dialog_pak_klingel for its start byte unless form_main.tastendialog is already
' set. Programming mode is toggled over the serial bus and switched off again when the form is
' left or closes.
Option Compare Text

Public Class dialog_tcke

    ''' <summary>
    ''' Set only by b_progmod_Click; the Leave/FormClosing handler reads it to switch the mode off.
    ''' </summary>
    Dim progmod As Boolean = False

    ''' <summary>
    ''' Pixels per drawing unit; every coordinate in draw_pdt and in klingeltaste_tcke is a unit
    ''' value times this, so 68 units become 510 pixels.
    ''' </summary>
    Public DrawScale As Single = 7.5
    ''' <summary>
    ''' Shared with every bell button, whose handlers recolour it, so its colour depends on
    ''' whichever code drew last.
    ''' </summary>
    Public mypen As New Pen(Brushes.Gray, 1)
    ''' <summary>
    ''' Indexed (row, column); only rows 1–4 and columns 5–12 are filled by dialog_init and read by
    ''' draw_pdt.
    ''' </summary>
    Private speicherklingel(4, 12) As Short
    ''' <summary>
    ''' Its count caps creation at 32, so repeated draw_pdt calls from Paint and Scroll add no
    ''' duplicate buttons.
    ''' </summary>
    Dim klingeltasten As New Collection

    Public myowner As TckeExtension

    'Ausgabe für Programmierung von Klingelnummern
    Private h_tasten As Integer = 118

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        ' The designation is stored only when the box loses focus, then the tree is refreshed to
        ' show it.
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub dialog_tcke_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'MultiLanguage
        b_progmod.Text = set_string(713, "Programmiermodus an")
        l_pes.Text = set_string(180, "Zur Programmierung Klicken Sie auf die zu programmierende Taste!!. Zur Übernahme mit der rechten Maustaste anklicken.")

        Label1.Text = set_string(718, "Bezeichnung: ")
        Label2.Text = set_string(717, "Bemerkung: ")

        'Init readonly
        Dim l_mystate As Char = myowner.o_stoarage.Status ' get the state of Stoarage
        ' dialog_init runs with resistent set, and Status is put back to its earlier value, so
        ' filling the table leaves Status as it was.
        myowner.o_stoarage.resistent = True
        dialog_init()
        myowner.o_stoarage.Status = l_mystate ' set the state back to original state
        myowner.o_stoarage.resistent = False

        'Bemerkung anzeigen
        tb_bemerkung.Text = CStr(myowner.bemerkung)
        'Bezeichung anzeigen
        tb_bezeichnung.Text = CStr(myowner.bezeichung)

        draw_pdt()
    End Sub

    Private Sub dialog_tcke_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    ''' <summary>
    ''' Redraws the whole panel through a temporary Graphics and creates the bell buttons on first
    ''' use. At DrawScale 7.5 the panel becomes 510 pixels wide and CInt(397.5) = 398 high, because
    ''' CInt rounds halves to even.
    ''' </summary>
    Private Sub draw_pdt()
        Panel1.Height = CInt(DrawScale * 53)
        Panel1.Width = CInt(DrawScale * 68)
        Dim myg As Graphics = Panel1.CreateGraphics

        myg.Clear(Color.White)
        myg.FillRectangle(Brushes.DarkGray, 0 * DrawScale, 0 * DrawScale, 68 * DrawScale, 53 * DrawScale) 'Gehäuse
        myg.FillRectangle(Brushes.LightGray, 1 * DrawScale, 45 * DrawScale, 60 * DrawScale, 7 * DrawScale) 'Grauer Balken für Tasten

        'Tastenfeld
        For i As Short = 0 To 11
            mypen.Color = Color.Gray
            ' Key i's ring starts at x = 2 + 5i units, so key 1 sits at 2 and key 12 at 57, inside
            ' the grey strip from 1 to 61.
            myg.DrawEllipse(mypen, (2 + i * 5) * DrawScale, 47 * DrawScale, 3 * DrawScale, 3 * DrawScale) 'Grauer Ring
            myg.DrawPie(mypen, (2 + i * 5) * DrawScale, 47 * DrawScale, 3 * DrawScale, 3 * DrawScale, -30, 180) 'Grauer Ring

            mypen.Color = Color.White
            myg.DrawRectangle(mypen, (1 + i * 5) * DrawScale, 40 * DrawScale, 5 * DrawScale, 4 * DrawScale) 'Weißes Quadrat

            myg.DrawString(CStr(i + 1), Font, Brushes.White, (2 + i * 5) * DrawScale, 41 * DrawScale)

            'Linie
            If i < 8 Then
                ' Only the first eight keys get a vertical line, at x = 24 + 5i, the same x as the
                ' eight button columns.
                myg.DrawLine(mypen, (24 + i * 5) * DrawScale, 19 * DrawScale, (24 + i * 5) * DrawScale, 39 * DrawScale)
            End If

        Next

        'Klingeltastenfeld
        For i As Short = 0 To 3
            For ii As Short = 0 To 7
                ' On the first paint the count runs from 0 to 31 and all 32 buttons are made;
                ' later paints find 32 and add nothing.
                If klingeltasten.Count < 32 Then
                    ' Row i and column ii map to table indices (i+1, ii+5); for example, i = 0, ii
                    ' = 0 places the button at units (24, 21) with start byte speicherklingel(1,
                    ' 5) = 72 and name Taste <1;5>.
                    Dim b As New klingeltaste_tcke(CShort(24 + (ii * 5)), CShort(21 + (i * 4)), speicherklingel(i + 1, ii + 5), set_string(403, "Taste <") & CStr(i + 1) & ";" & CStr(ii + 5) & ">", Me)
                    klingeltasten.Add(b)
                End If
            Next

            'Linien
            myg.DrawLine(mypen, (4 + i * 5) * DrawScale, 36 * DrawScale, (4 + i * 5) * DrawScale, 39 * DrawScale)
            myg.DrawLine(mypen, 19 * DrawScale, (i * 4 + 24) * DrawScale, 64 * DrawScale, (i * 4 + 24) * DrawScale)
            myg.DrawLine(mypen, (4 + i * 5) * DrawScale, 36 * DrawScale, (19) * DrawScale, (24 + i * 4) * DrawScale)
        Next
        ' The Graphics came from CreateGraphics, so it is released on every call.
        myg.Dispose()
    End Sub

    ''' <summary>
    ''' Each column is 3 above its left neighbour and each row 24 below the one above, that is (4 −
    ''' row) × 24 + (column − 5) × 3; row 4 covers 0 to 21 and row 1 covers 72 to 93.
    ''' </summary>
    Private Sub dialog_init()
        'Funktion zur Programmierung der Seriennummern der OBDAVIO Klingeltasten

        'Klingel
        speicherklingel(1, 5) = 72
        speicherklingel(1, 6) = 75
        speicherklingel(1, 7) = 78
        speicherklingel(1, 8) = 81
        speicherklingel(1, 9) = 84
        speicherklingel(1, 10) = 87
        speicherklingel(1, 11) = 90
        speicherklingel(1, 12) = 93

        speicherklingel(2, 5) = 48
        speicherklingel(2, 6) = 51
        speicherklingel(2, 7) = 54
        speicherklingel(2, 8) = 57
        speicherklingel(2, 9) = 60
        speicherklingel(2, 10) = 63
        speicherklingel(2, 11) = 66
        speicherklingel(2, 12) = 69

        speicherklingel(3, 5) = 24
        speicherklingel(3, 6) = 27
        speicherklingel(3, 7) = 30
        speicherklingel(3, 8) = 33
        speicherklingel(3, 9) = 36
        speicherklingel(3, 10) = 39
        speicherklingel(3, 11) = 42
        speicherklingel(3, 12) = 45

        speicherklingel(4, 5) = 0
        speicherklingel(4, 6) = 3
        speicherklingel(4, 7) = 6
        speicherklingel(4, 8) = 9
        speicherklingel(4, 9) = 12
        speicherklingel(4, 10) = 15
        speicherklingel(4, 11) = 18
        speicherklingel(4, 12) = 21
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' Drawing done with CreateGraphics is not kept, so each repaint redraws the whole panel.
        draw_pdt()
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    Private Sub dialog_tcke_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll
        draw_pdt()
    End Sub

    Private Sub b_progmod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_progmod.Click
        'Programmiermodus ein/aus
        If form_main.SP_Bus.IsOpen = False Then
            MessageBox.Show(set_string(799, "Funktion nur im Online Modus möglich!"))
            Exit Sub
        End If

        ' Flips the flag and the caption, then sends the matching bus string: " 5040" when
        ' switching off and " 5041" when switching on.
        If progmod = True Then
            progmod = False
            b_progmod.Text = set_string(713, "Programmiermodus an")
            SerialPort_senden(" 5040")
        Else
            progmod = True
            b_progmod.Text = set_string(804, "Programmiermodus aus")
            SerialPort_senden(" 5041")
        End If
    End Sub

    Private Sub dialog_tcke_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave, Me.FormClosing
        ' With progmod True the click handler switches the mode off, so leaving or closing the
        ' form with the bus open ends programming mode.
        If form_main.SP_Bus.IsOpen = True And progmod = True Then
            b_progmod_Click(sender, e)
        End If
    End Sub

#Region "Klingeltasten Klasse(Klingeltaste_obdavio2)"
    'Diese Klasse ist ein Abklatsch der Klasse klingeltaste_pet nur um Heller für den Hintergrund zu verwenden im TCKE
    Private Class klingeltaste_tcke
        Inherits klingeltaste_pet

        Protected mywindow As dialog_tcke

        ''' <summary>
        ''' Takes scale, pen and panel from the dialog, binds the button to start byte l_i_byte and
        ''' adds it to the panel. The first button at DrawScale 7.5 gets Left 181, Top CInt(157.5) =
        ''' 158, Width 30 and Height CInt(22.5) = 22.
        ''' </summary>
        Public Sub New(ByVal l_x As Short, ByVal l_y As Short, ByVal l_i_byte As Short, ByVal l_myname As String, ByVal l_mywindow As dialog_tcke)
            Me.AllowDrop = True
            Me.Cursor = Cursors.Hand
            Me.BackColor = Color.White
            ScaleFactor = l_mywindow.DrawScale
            mypen = l_mywindow.mypen
            mypanel = l_mywindow.Panel1
            mywindow = l_mywindow
            myeeprom = l_mywindow.myowner.o_stoarage

            'Klingeltasten Bezeichnung vorhanden? sonst anlegen
            If mywindow.myowner.myklingeltastenbezeichnungen Is Nothing Then
                mywindow.myowner.myklingeltastenbezeichnungen = New Collection
            End If
            ' All buttons share the owner's name collection, which the first button creates if it
            ' is missing.
            myklingeltastenbezeichnungen = mywindow.myowner.myklingeltastenbezeichnungen

            'i_byte verknüpfen
            i_byte = l_i_byte

            Me.Left = CInt(mywindow.DrawScale * l_x + 1)
            Me.Top = CInt(mywindow.DrawScale * l_y)
            Me.Width = CInt(mywindow.DrawScale * 4)
            Me.Height = CInt(mywindow.DrawScale * 3)
            _graphics = Me.CreateGraphics

            'fläche Grau
            _graphics.FillEllipse(Brushes.DarkGray, 0 * mywindow.DrawScale, 0 * mywindow.DrawScale, 14 * mywindow.DrawScale, 14 * mywindow.DrawScale) 'Gehäuse da wo eingebaut
            _graphics.FillPie(Brushes.Gray, 0 * mywindow.DrawScale, 0 * mywindow.DrawScale, 14 * mywindow.DrawScale, 14 * mywindow.DrawScale, -45, 200) 'Kontakt

            mypanel.Controls.Add(Me)

            AddHandler Me.MouseClick, AddressOf Me.myClick
            AddHandler Me.Paint, AddressOf Me.drawme

            'Contextmenü definieren
            c_menu.Items.Add(set_string(790, "1. Seriennummer programmieren"))
            c_menu.Items.Add(set_string(677, "2. Seriennummer programmieren"))
            c_menu.Items(1).Visible = False '2. Serientaste sperren da nicht programmierbar
            Me.ContextMenuStrip = c_menu

            AddHandler Me.ContextMenuStrip.Items(0).Click, AddressOf Me.prog_s1
            AddHandler Me.ContextMenuStrip.Items(1).Click, AddressOf Me.prog_s2

            myname = l_myname
            addtooltip()
        End Sub

        ''' <summary>
        ''' Only a left click acts, and only while the form_main.tastendialog lock is False. It
        ''' paints the yellow highlight through the kept _graphics, then opens dialog_pak_klingel
        ''' with the owner's storage and i_byte as the start byte, owned by the dialog window.
        ''' </summary>
        Private Sub myClick(ByVal sender As Object, ByVal e As MouseEventArgs)
            If e.Button <> MouseButtons.Left Then Exit Sub
            'wenn kein anderer Klingeltastendialog offen
            If form_main.tastendialog <> True Then
                'Dialog Lock
                form_main.tastendialog = True

                'zu Gelb machen zum Zeigen ausgewählter Drucktaster/Klingeltaste
                mypen.Color = Color.Yellow
                _graphics.FillEllipse(Brushes.Yellow, 0 * mywindow.DrawScale, 0 * mywindow.DrawScale, 1 * mywindow.DrawScale, 1 * mywindow.DrawScale)
                _graphics.FillEllipse(Brushes.Yellow, 2 * mywindow.DrawScale, 2 * mywindow.DrawScale, 1 * mywindow.DrawScale, 1 * mywindow.DrawScale)
                _graphics.DrawLine(mypen, 1 * mywindow.DrawScale, 1 * mywindow.DrawScale, 2 * mywindow.DrawScale, 2 * mywindow.DrawScale)
                _graphics.DrawLine(mypen, 2 * mywindow.DrawScale, 1 * mywindow.DrawScale, 2 * mywindow.DrawScale, 2 * mywindow.DrawScale)

                Dim myd As New dialog_pak_klingel(Me, True)
                myd.Text = myname
                myd.speicher = mywindow.myowner.o_stoarage
                myd.startbyte = i_byte
                myd.Show(mywindow)
            End If
        End Sub

        ''' <summary>
        ''' Clears to dark grey and draws the white symbol, which replaces any yellow highlight from
        ''' myClick.
        ''' </summary>
        Public Sub drawme(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
            'fläche Grau
            e.Graphics.Clear(Color.DarkGray)

            mypen.Color = Color.White

            e.Graphics.FillEllipse(Brushes.White, 0 * mywindow.DrawScale, 0 * mywindow.DrawScale, 1 * mywindow.DrawScale, 1 * mywindow.DrawScale)
            e.Graphics.FillEllipse(Brushes.White, 2 * mywindow.DrawScale, 2 * mywindow.DrawScale, 1 * mywindow.DrawScale, 1 * mywindow.DrawScale)
            e.Graphics.DrawLine(mypen, 1 * mywindow.DrawScale, 1 * mywindow.DrawScale, 2 * mywindow.DrawScale, 2 * mywindow.DrawScale)
            e.Graphics.DrawLine(mypen, 2 * mywindow.DrawScale, 1 * mywindow.DrawScale, 2 * mywindow.DrawScale, 2 * mywindow.DrawScale)
        End Sub

        ''' <summary>
        ''' The four bits from get_bits(…, 7, 4) of byte i_byte choose the text: "0001" gives light,
        ''' "0010" gives a control function numbered by the next byte, and any other pattern shows
        ''' the 20 bits read from bit 3 as a serial number. A designation stored under myname is
        ''' appended after a carriage return.
        ''' </summary>
        Public Overrides Sub addtooltip()
            'Text für Tooltip
            Dim mybyte As String = myeeprom.get_bits(0, CStr(i_byte), 7, 4)
            If mybyte = "0001" Then
                toolTip1.SetToolTip(Me, set_string(196, "Licht")) 'Licht
            ElseIf mybyte = "0010" Then
                toolTip1.SetToolTip(Me, set_string(383, "Steuerfunktion: ") & CStr(Bin2Dec(myeeprom.get_bits(0, CStr(i_byte + 1), 7, 8)))) 'Steuerfunktion er/ie/du/uek/week
            Else
                toolTip1.SetToolTip(Me, set_string(384, "Türruf SN: ") & CStr(Bin2Dec(myeeprom.get_bits(0, CStr(i_byte), 3, 20))))
            End If

            If myklingeltastenbezeichnungen.Contains(myname) Then
                toolTip1.SetToolTip(Me, toolTip1.GetToolTip(Me) & vbCr & set_string(761, "Bezeichnung: ") & myklingeltastenbezeichnungen.Item(myname)) 'Bezeichner enthalten?
            End If

            toolTip1.Active = True

            'Contextmenü definieren
            setContextMenu()
        End Sub
    End Class
#End Region

End Class
