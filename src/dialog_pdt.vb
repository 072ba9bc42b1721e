''' <summary>
''' Editor window for a PdtStation that draws the housing outline on Panel1 and places one
''' klingeltaste_pdt per bell button on it. Load fills the text fields and sets cbox_pdt to the
''' stored tasten, which raises SelectedIndexChanged. That handler rebuilds 3 to 5 buttons, each
''' bound to a storage address from speicherklingel, resizes the outline and writes the choice back
''' to the owner. The programming-mode button sends on and off commands over form_main.SP_Bus, and
''' leaving or closing the window turns the mode off again.
''' </summary>
Public Class dialog_pdt
    ''' <summary>
    ''' Holds which programming command was sent last; b_progmod_Click toggles it, and
    ''' dialog_pdt_Leave reads it.
    ''' </summary>
    Dim progmod As Boolean = False
    ''' <summary>
    ''' Every drawing coordinate and button position is multiplied by this; for example, the panel
    ''' width is 133 * 1.2 = 159.6, stored as 160 pixels.
    ''' </summary>
    Public _scale As Single = 1.2
    Public mypen As New Pen(Brushes.Gray, 2)
    ''' <summary>
    ''' Only indexes 1 to 5 are used; button i takes speicherklingel(i) as its storage address.
    ''' </summary>
    Dim speicherklingel(5) As Int16
    Dim klingeltasten As New Collection
    Public myowner As PdtStation
    ''' <summary>
    ''' Height of the button section in unscaled units: 118 for three buttons plus 38 for each
    ''' further one.
    ''' </summary>
    Dim h_tasten As Int32 = 118
    Private Sub tb_bemerkung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    ''' <summary>
    ''' The remark is stored on every change, but the label is stored only on leaving the box,
    ''' followed by form_main.UpdateTree(False).
    ''' </summary>
    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub dialog_pdt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        b_progmod.Text = set_string(713, "Programmiermodus an")
        cbox_pdt.Items(0) = Module_MultiLanguage.set_string(714, "PDT03")
        cbox_pdt.Items(1) = Module_MultiLanguage.set_string(715, "PDT04")
        cbox_pdt.Items(2) = Module_MultiLanguage.set_string(716, "PDT05")
        Me.HintLabel.Text = Module_MultiLanguage.set_string(180, "Zur Programmierung Klicken Sie auf die zu programmierende Taste!!. Zur Übernahme mit der rechten Maustaste anklicken.")
        Label1.Text = Module_MultiLanguage.set_string(718, "Bezeichnung: ")
        Label2.Text = Module_MultiLanguage.set_string(717, "Bemerkung: ")
        Me.Label5.Text = Module_MultiLanguage.set_string(179, "Tastenanzahl wählen")

        Dim l_status As Char = myowner.o_stoarage.Status
        ' Status is saved before initialisation runs with resistent set, and restored afterwards,
        ' so opening the dialog leaves Status as it was.
        myowner.o_stoarage.resistent = True
        dialog_init()
        myowner.o_stoarage.Status = l_status
        myowner.o_stoarage.resistent = False
        tb_bemerkung.Text = myowner.bemerkung
        tb_bezeichnung.Text = myowner.bezeichung
        ' Assigning the stored count raises cbox_pdt_SelectedIndexChanged when it differs from the
        ' current index, and that handler builds the buttons.
        cbox_pdt.SelectedIndex = myowner.tasten
        draw_pdt()
        Me.cbox_pdt.Tag = Label5.Text
    End Sub
    Private Sub dialog_pdt_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        myowner.is_visible = False
    End Sub
    Private Sub draw_pdt()
        Dim l_y As Int16 = 0
        ' With three buttons the height is 1.2 * 128 + 1 = 154.6, giving 155 pixels.
        Panel1.Height = _scale * (h_tasten + 10) + 1
        Panel1.Width = _scale * 133
        Dim g As Graphics
        ' Drawing goes straight to the panel and is not kept, so Panel1_Paint and the Scroll
        ' handler call this again.
        g = Panel1.CreateGraphics
        g.Clear(Color.White)
        g.DrawRectangle(mypen, 0, 0, _scale * 132, _scale * 5)
        l_y = l_y + 5
        ' Vertical lines at x 0, 25, 107 and 132 span the button section, whose inner part is
        ' closed at the top by the line from x 25 to 107.
        g.DrawLine(mypen, 0, _scale * l_y, 0, _scale * (l_y + h_tasten))
        g.DrawLine(mypen, _scale * 25, _scale * l_y, _scale * 25, _scale * (l_y + h_tasten))
        g.DrawLine(mypen, _scale * 107, _scale * l_y, _scale * 107, _scale * (l_y + h_tasten))
        g.DrawLine(mypen, _scale * 132, _scale * l_y, _scale * 132, _scale * (l_y + h_tasten))

        g.DrawLine(mypen, _scale * 25, _scale * l_y, _scale * 107, _scale * l_y)
        l_y = l_y + h_tasten
        g.DrawRectangle(mypen, 0, _scale * l_y, _scale * 132, _scale * 5)
        g.Dispose()
    End Sub
    Private Sub dialog_init()
        speicherklingel(1) = 54
        speicherklingel(2) = 30
        speicherklingel(3) = 36
        speicherklingel(4) = 42
        speicherklingel(5) = 48

    End Sub
    Private Sub cbox_pdt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_pdt.SelectedIndexChanged
        Dim i As Int16 'Laufvariable
        ' Old buttons are disposed, which also takes them off Panel1, before the collection is
        ' emptied.
        For Each l As klingeltaste_pdt In klingeltasten
            l.Dispose()
        Next
        klingeltasten.Clear()
        ' Index 0 to 2 gives 3 to 5 buttons; button i sits at y = 17 + (i-1)*38, so the third is
        ' at 93 with address 36.
        For i = 1 To cbox_pdt.SelectedIndex + 3
            Dim l As klingeltaste_pdt
            l = New klingeltaste_pdt(5, 17 + (i - 1) * 38, speicherklingel(i), Me)
            l.myname = set_string(387, "Klingeltaste Nr. ") & i
            klingeltasten.Add(l)
        Next
        ' Grows by the same 38 units as the button spacing, so five buttons give 194.
        h_tasten = 118 + cbox_pdt.SelectedIndex * 38
        myowner.tasten = cbox_pdt.SelectedIndex
        draw_pdt()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        draw_pdt()
    End Sub
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub
    Private Sub dialog_pdt_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles MyBase.Scroll
        draw_pdt()
    End Sub

    Private Sub b_progmod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_progmod.Click
        ' Both commands need the open bus port; while offline, the mode is not changed.
        If Not (form_main.SP_Bus.IsOpen) Then
            MessageBox.Show(set_string(799, "Funktion nur im Online Modus möglich!"))
            Exit Sub
        End If
        If progmod Then
            progmod = False
            b_progmod.Text = set_string(713, "Programmiermodus an")
            SerialPort_senden(" 5040") 'programmiermode senden
        Else
            progmod = True
            b_progmod.Text = Module_MultiLanguage.set_string(804, "Programmiermodus aus")
            SerialPort_senden(" 5041") 'programmiermode senden
        End If

    End Sub

    Private Sub dialog_pdt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave, Me.FormClosing
        ' Leaving or closing with programming mode on sends the off command through the click
        ' handler. FormClosing comes before the main window closes the port when the program ends.
        If form_main.SP_Bus.IsOpen And progmod Then
            b_progmod_Click(sender, e)
        End If
    End Sub

    Private Class klingeltaste_pdt : Inherits klingeltaste_pet
        Protected mywindow As dialog_pdt
        Sub New(ByVal l_x As Int16, ByVal l_y As Int16, ByVal l_i_byte As Int16, ByVal l_mywindow As dialog_pdt)
            Me.AllowDrop = True
            Me.Cursor = Cursors.Hand
            Me.BackColor = Color.White
            ScaleFactor = l_mywindow._scale
            mypen = l_mywindow.mypen
            mypanel = l_mywindow.Panel1
            mywindow = l_mywindow
            myeeprom = l_mywindow.myowner.o_stoarage
            ' All buttons share the owner's label collection, which is created here on first use.
            If mywindow.myowner.myklingeltastenbezeichnungen Is Nothing Then mywindow.myowner.myklingeltastenbezeichnungen = New Collection
            myklingeltastenbezeichnungen = mywindow.myowner.myklingeltastenbezeichnungen
            Me.i_byte = l_i_byte

            Me.Left = ScaleFactor * l_x
            Me.Top = ScaleFactor * l_y
            Me.Width = ScaleFactor * 16
            Me.Height = ScaleFactor * 16

            Me._graphics = Me.CreateGraphics
            _graphics.FillEllipse(Brushes.DarkGray, 0, 0, ScaleFactor * 15, ScaleFactor * 15)
            _graphics.FillPie(Brushes.Gray, 0, 0, ScaleFactor * 15, ScaleFactor * 15, -45, 200)

            mypanel.Controls.Add(Me)
            AddHandler Me.MouseClick, AddressOf myClick
            AddHandler Me.Paint, AddressOf drawme
            'context menu hier anfügen

            c_menu.Items.Add(set_string(790, "1. Seriennummer programmieren"))
            c_menu.Items.Add(set_string(677, "2. Seriennummer programmieren"))
            Me.ContextMenuStrip = c_menu
            'erzeuge die handlers
            Dim pHandler1 As EventHandler = AddressOf prog_s1
            Dim pHandler2 As EventHandler = AddressOf prog_s2
            'Füge die Handels ein
            AddHandler Me.ContextMenuStrip.Items.Item(0).Click, pHandler1
            AddHandler Me.ContextMenuStrip.Items.Item(1).Click, pHandler2

            addtooltip()
        End Sub


    End Class
End Class
