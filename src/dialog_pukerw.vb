''' <summary>
''' Edits a pukerw extension by drawing a scaled keypad outline on Panel1 and building one round key
''' control for each of the 4 to 10 keys chosen in cbox_pukerw. Notes, label and key-count choice
''' are written back to the owner as they change. Each key takes its storage address from the
''' speicherklingel table, which dialog_init must fill before the first selection change builds the
''' keys. A toggle button switches a programming mode over the serial bus, and that mode is switched
''' off again on leave or close.
''' </summary>
Public Class dialog_pukerw
    'klingeltstenspeicherklasse laden
    'speicherklingeltasten vorbelegen

    Dim progmod As Boolean = False
    ''' <summary>
    ''' Multiplier for all drawing and key positions; keys read it in their constructor, so a later
    ''' change affects only keys built afterwards.
    ''' </summary>
    Public _scale As Single = 1.2
    Public mypen As New Pen(Brushes.Gray, 2)
    ''' <summary>
    ''' Indexed by key number 1 to 10; element 0 is never read.
    ''' </summary>
    Dim speicherklingel(10) As Short
    Dim klingeltasten As New Collection
    Public myowner As pukerw
    Dim h_tasten As Integer = 118

    Private Sub tb_bemerkung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
    End Sub

    Private Sub dialog_pukerw_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        b_progmod.Text = set_string(713, "Programmiermodus an")
        cbox_pukerw.Items(0) = set_string(184, "4 Tasten")
        cbox_pukerw.Items(1) = set_string(185, "5 Tasten")
        cbox_pukerw.Items(2) = set_string(186, "6 Tasten")
        cbox_pukerw.Items(3) = set_string(187, "7 Tasten")
        cbox_pukerw.Items(4) = set_string(188, "8 Tasten")
        cbox_pukerw.Items(5) = set_string(216, "9 Tasten")
        cbox_pukerw.Items(6) = set_string(205, "10 Tasten")
        ProgramHintLabel.Text = set_string(180, "Zur Programmierung Klicken Sie auf die zu programmierende Taste!!. Zur Übernahme mit der rechten Maustaste anklicken.")
        Label1.Text = set_string(718, "Bezeichnung: ")
        Label2.Text = set_string(717, "Bemerkung: ")
        Label5.Text = set_string(179, "Tastenanzahl wählen")
        ' Status is kept and resistent raised around dialog_init; afterwards Status is restored
        ' and resistent cleared, so the storage keeps its earlier status.
        Dim t As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True 'daten überleben den eeprom reload
        dialog_init()
        myowner.o_stoarage.Status = t
        myowner.o_stoarage.resistent = False
        tb_bemerkung.Text = myowner.bemerkung
        tb_bezeichnung.Text = myowner.bezeichung
        ' Setting the index fires cbox_pukerw_SelectedIndexChanged, which builds the keys, so
        ' dialog_init has to run before this line.
        cbox_pukerw.SelectedIndex = myowner.tasten
        draw_pdt()
    End Sub

    Private Sub dialog_pukerw_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub draw_pdt()
        Dim my_posX As Short = 0
        Dim my_posY As Short = 0

        Panel1.Width = 300
        Panel1.Height = 450
        ' The panel does not keep drawing made with CreateGraphics, so Paint and Scroll call this
        ' method again.
        Dim g As Graphics = Panel1.CreateGraphics()
        g.Clear(Me.BackColor)
        Dim h_tast As Short = 0
        ' Each key beyond four adds 22 scaled units: index 2 (six keys) gives 2*22*1.2 = 52.8,
        ' stored as 53, so the outline is 249.6 + 53 high.
        h_tast = cbox_pukerw.SelectedIndex * 22 * _scale
        g.FillRectangle(Brushes.White, 0, 0, _scale * 150, _scale * 208 + h_tast)
        g.DrawRectangle(mypen, my_posX, my_posY, _scale * 150, _scale * 208 + h_tast)
        g.DrawRectangle(mypen, _scale * 30, _scale * 85, _scale * 70, _scale * 90 + h_tast)
        g.Dispose()
    End Sub

    Private Sub dialog_init()
        speicherklingel(1) = 60
        speicherklingel(2) = 78
        speicherklingel(3) = 84
        speicherklingel(4) = 66
        speicherklingel(5) = 72
        speicherklingel(6) = 96 'nicht im eeprom vorhanden, hierdurch kann jede taste über 4-6 belegt werden
        speicherklingel(7) = 108
        speicherklingel(8) = 102
        speicherklingel(9) = 90 'nicht im eeprom vorhanden, hierdurch kann jede taste über 4-6 belegt wer
        speicherklingel(10) = 114
    End Sub

    Private Sub cbox_pukerw_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_pukerw.SelectedIndexChanged
        ' Old key controls are disposed, which also takes them off Panel1, before the collection
        ' is cleared and rebuilt.
        For Each item As klingeltaste_pukerw In klingeltasten
            item.Dispose()
        Next
        klingeltasten.Clear()

        Dim i As Short
        ' Index 0 to 6 gives 4 to 10 keys, matching speicherklingel 1 to 10; key 3 sits at y 91+44
        ' = 135, which its constructor scales to Top 162.
        For i = 1 To cbox_pukerw.SelectedIndex + 4
            Dim clingel As New klingeltaste_pukerw(106, 91 + (i - 1) * 22, speicherklingel(i), Me)
            clingel.myname = set_string(387, "Klingeltaste Nr. ") & i
            klingeltasten.Add(clingel)
        Next
        ' The owner keeps the list index, not the key count.
        myowner.tasten = cbox_pukerw.SelectedIndex
        draw_pdt()

    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        draw_pdt()
    End Sub

    Private Sub dialog_pukerw_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll
        draw_pdt()
    End Sub


    Private Sub b_progmod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_progmod.Click
        ' Without an open bus nothing is sent and progmod stays as it was.
        If Not form_main.SP_Bus.IsOpen Then
            MessageBox.Show(set_string(799, "Funktion nur im Online Modus möglich!"))
            Return
        End If
        ' Each click flips progmod, sends " 5041" to switch the mode on or " 5040" to switch it
        ' off, and relabels the button with the next action.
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

    Private Sub dialog_pukerw_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave, Me.FormClosing
        ' Leaving or closing while programming mode is on goes through the click handler, which
        ' sends the off command and resets the button text.
        If form_main.SP_Bus.IsOpen = True And progmod = True Then
            b_progmod_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Key control drawn as a disc on the dialog's panel, sharing the dialog's scale, pen and
    ''' storage and the owner's label collection; its right-click menu offers the two serial-number
    ''' programming actions.
    ''' </summary>
    Private Class klingeltaste_pukerw
        Inherits klingeltaste_pet

        Protected mywindow As dialog_pukerw

        Sub New(ByVal l_x As Short, ByVal l_y As Short, ByVal l_i_byte As Short, ByVal l_mywindow As dialog_pukerw)
            Me.AllowDrop = True
            Me.Cursor = Cursors.Hand
            Me.BackColor = Color.White 'wichtig da sonst Bitmap übermalt wird
            'windows referenz anlegen

            ScaleFactor = l_mywindow._scale
            mypen = l_mywindow.mypen
            mypanel = l_mywindow.Panel1
            mywindow = l_mywindow

            ' The collection is created once on the owner, so all keys share one label collection.
            If l_mywindow.myowner.myklingeltastenbezeichnungen Is Nothing Then
                l_mywindow.myowner.myklingeltastenbezeichnungen = New Collection
            End If

            myklingeltastenbezeichnungen = l_mywindow.myowner.myklingeltastenbezeichnungen

            ' Storage address this key works on, taken from speicherklingel.
            i_byte = l_i_byte
            Me.Left = ScaleFactor * l_x
            Me.Top = ScaleFactor * l_y
            Me.Width = ScaleFactor * 16
            Me.Height = ScaleFactor * 16

            myeeprom = l_mywindow.myowner.o_stoarage

            ' First draw only; later repaints go through drawme, and the 15-unit disc fits inside
            ' the 16-unit control.
            _graphics = Me.CreateGraphics
            _graphics.FillEllipse(Brushes.DarkGray, 0, 0, ScaleFactor * 15, ScaleFactor * 15)
            _graphics.FillPie(Brushes.Gray, 0, 0, ScaleFactor * 15, ScaleFactor * 15, -45, 200)

            mypanel.Controls.Add(Me)
            AddHandler Me.MouseClick, AddressOf myClick
            AddHandler Me.Paint, AddressOf drawme
            'für Kontextmenü
            c_menu.Items.Add(set_string(790, "1. Seriennummer programmieren"))
            c_menu.Items.Add(set_string(677, "2. Seriennummer programmieren"))
            Me.ContextMenuStrip = c_menu
            AddHandler Me.ContextMenuStrip.Items(0).Click, AddressOf prog_s1 'aufrufen
            AddHandler Me.ContextMenuStrip.Items(1).Click, AddressOf prog_s2 'aufrufen
            addtooltip()
        End Sub
    End Class




End Class
