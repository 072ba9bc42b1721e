''' <summary>
''' Window for a PetExtension that lets the user pick the panel's key count, draws the panel outline
''' on Panel1 and places a klingeltaste_pet button for each left and right key. Loading fills the
''' texts and sets up the speicherklingel byte offsets. It then selects the combo entry from
''' myowner.tasten, and the change handler rebuilds the buttons and redraws. Drawing goes straight
''' to the panel's Graphics, so it is redone on Paint and Scroll. A toggle button sends
''' programming-mode commands over the serial port, and leaving or closing the window switches that
''' mode off again.
''' </summary>
Public Class dialog_pet

    ''' <summary>
    ''' Remembers whether the last command sent turned programming mode on; it decides which command
    ''' the toggle sends next.
    ''' </summary>
    Private progmod As Boolean = False
    ''' <summary>
    ''' Multiplier from drawing units to pixels; each klingeltaste_pet copies it when placing
    ''' itself.
    ''' </summary>
    Public ScaleFactor As Single = 1.2
    Public mypen As New Pen(Brushes.Gray, 2)
    ''' <summary>
    ''' EEPROM start byte per key row: (row, 0) for the left button, (row, 1) for the right. Only
    ''' rows 1 to 9 are filled, by dialog_init; the other rows stay 0.
    ''' </summary>
    Private speicherklingel(20, 1) As Short
    ''' <summary>
    ''' Buttons currently on Panel1; they are disposed and cleared before each rebuild.
    ''' </summary>
    Private klingeltasten As New Collection
    Public myowner As PetExtension

    Private Sub tb_bemerkung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text

    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        ' The main tree is refreshed only when the field is left, not on every keystroke.
        form_main.UpdateTree(False)
    End Sub

    Private Sub dialog_pet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        b_progmod.Text = set_string(713, "Programmiermodus an")
        cbox_pet.Items(0) = set_string(206, "12 Tasten")
        cbox_pet.Items(1) = set_string(207, "14 Tasten")
        cbox_pet.Items(2) = set_string(208, "16 Tasten")
        cbox_pet.Items(3) = set_string(209, "18 Tasten")
        cbox_pet.Items(4) = set_string(210, "20 Tasten")
        cbox_pet.Items(5) = set_string(722, "22 Tasten")
        cbox_pet.Items(6) = set_string(723, "24 Tasten")
        cbox_pet.Items(7) = set_string(724, "26 Tasten")
        cbox_pet.Items(8) = set_string(725, "28 Tasten")
        l_pes.Text = set_string(180, "Zur Programmierung Klicken Sie auf die zu programmierende Taste!!. Zur Übernahme mit der rechten Maustaste anklicken.")
        Label1.Text = set_string(718, "Bezeichnung: ")
        Label2.Text = set_string(717, "Bemerkung: ")
        Label5.Text = set_string(179, "Tastenanzahl wählen")

        ' Status is saved and resistent set around dialog_init, then Status is restored and
        ' resistent cleared, so loading leaves the storage's Status as it found it.
        Dim status As Char = myowner.o_stoarage.Status

        myowner.o_stoarage.resistent = True

        dialog_init()

        myowner.o_stoarage.Status = status
        myowner.o_stoarage.resistent = False

        tb_bemerkung.Text = CStr(myowner.bemerkung)
        tb_bezeichnung.Text = CStr(myowner.bezeichung)
        ' Assigning the index raises cbox_pet_SelectedIndexChanged when it changes the selection,
        ' and that handler creates the buttons.
        cbox_pet.SelectedIndex = myowner.tasten
        draw_pet()
        cbox_pet.Tag = Label5.Text

    End Sub
    Private Sub dialog_pet_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        myowner.is_visible = False
    End Sub
    Private Sub dialog_pet_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The pen is shared with every button of this dialog, so it is released only together with
        ' the dialog.
        mypen.Dispose()
    End Sub
    Private Sub draw_pet()
        Dim i As Short = 0
        ' The panel takes SelectedIndex + 6 rows of 18 units plus two 5-unit end bars, plus one
        ' pixel. For example, index 0 gives 1.2 * (108 + 10) + 1 = 142.6, stored as 143.
        Panel1.Height = ScaleFactor * ((cbox_pet.SelectedIndex + 6) * 18 + 10) + 1
        Panel1.Width = ScaleFactor * (133)
        l_pes.Visible = True

        ' CreateGraphics paints directly and nothing persists, which is why the Paint and Scroll
        ' handlers call draw_pet again.
        Dim p_zeichnung As Graphics = Panel1.CreateGraphics
        p_zeichnung.Clear(Color.White)
        p_zeichnung.DrawRectangle(mypen, 0, 0, ScaleFactor * 132, ScaleFactor * 5)
        i += 5

        ' Each row draws the outer walls at x 0 and 132 and the inner walls at 25 and 107, plus a
        ' top line between the inner walls. The buttons sit in the strips at x 5 and 112.
        For j As Short = 1 To cbox_pet.SelectedIndex + 6
            'Pes zeichnen
            p_zeichnung.DrawLine(mypen, 0, ScaleFactor * i, 0, ScaleFactor * (i + 18))
            p_zeichnung.DrawLine(mypen, ScaleFactor * 25, ScaleFactor * i, ScaleFactor * 25, ScaleFactor * (i + 18))
            p_zeichnung.DrawLine(mypen, ScaleFactor * 107, ScaleFactor * i, ScaleFactor * 107, ScaleFactor * (i + 18))
            p_zeichnung.DrawLine(mypen, ScaleFactor * 132, ScaleFactor * i, ScaleFactor * 132, ScaleFactor * (i + 18))
            p_zeichnung.DrawLine(mypen, ScaleFactor * 25, ScaleFactor * i, ScaleFactor * 107, ScaleFactor * i)

            i += 18

        Next
        ' Bottom bar, placed just below the last row.
        p_zeichnung.DrawRectangle(mypen, 0, ScaleFactor * i, ScaleFactor * 132, ScaleFactor * 5)
        p_zeichnung.Dispose()

    End Sub
    ''' <summary>
    ''' In rows 1 to 9, each right offset equals its left offset plus 60. Rows 2 to 5 step down by
    ''' 6, and rows 6 to 9 step up by 6 from 36.
    ''' </summary>
    Private Sub dialog_init()
        'Init Speicherklingel
        speicherklingel(1, 0) = 0
        speicherklingel(1, 1) = 60
        speicherklingel(2, 0) = 24
        speicherklingel(2, 1) = 84
        speicherklingel(3, 0) = 18
        speicherklingel(3, 1) = 78
        speicherklingel(4, 0) = 12
        speicherklingel(4, 1) = 72
        speicherklingel(5, 0) = 6
        speicherklingel(5, 1) = 66
        speicherklingel(6, 0) = 36
        speicherklingel(6, 1) = 96
        speicherklingel(7, 0) = 42
        speicherklingel(7, 1) = 102
        speicherklingel(8, 0) = 48
        speicherklingel(8, 1) = 108
        speicherklingel(9, 0) = 54
        speicherklingel(9, 1) = 114
    End Sub

    Private Sub cbox_pet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_pet.SelectedIndexChanged
        Dim i As Short
        Dim ekl As Short = 1
        Dim ekr As Short = 1
        Dim li As Short = 5
        Dim anzkltr As Integer
        Dim anzkl3tr As Integer
        Dim k As Short

        ' Old buttons are disposed so that none stay on Panel1 after the rebuild.
        For Each kl As klingeltaste_pet In klingeltasten
            kl.Dispose()
        Next
        klingeltasten.Clear()

        anzkltr = 0
        anzkl3tr = 0

        ' anzkltr counts rows backed by o_stoarage and anzkl3tr rows backed by o_stoarage_ew_2.
        ' For indexes 0 to 8 their sum is SelectedIndex + 6; for example, index 5 gives 6 + 5 = 11
        ' rows, or 22 keys. Any other index gives no rows.
        Select Case cbox_pet.SelectedIndex
            Case 0
                anzkltr = 6
            Case 1
                anzkltr = 7
            Case 2
                anzkltr = 8
            Case 3
                anzkltr = 9
            Case 4
                anzkltr = 9
                anzkl3tr = 1
            Case 5
                anzkltr = 6
                anzkl3tr = 5
            Case 6
                anzkltr = 6
                anzkl3tr = 6
            Case 7
                anzkltr = 7
                anzkl3tr = 6
            Case 8
                anzkltr = 7
                anzkl3tr = 7
        End Select

        ' y where the second block starts, just below the first. For example, 6 rows give 5 + 108
        ' = 113.
        k = li + anzkltr * 18

        ' Left button at x 5 and right at x 112, one unit below the row top, using that row's
        ' offsets and eeprom argument 0.
        For i = li To li + (anzkltr - 1) * 18 Step 18
            'Zeichnen einer Klingeltaste
            Dim neuk As New klingeltaste_pet(5, i + 1, speicherklingel(ekl, 0), 0, Me)
            neuk.myname = set_string(387, "Klingeltaste Nr. ") & ekl & set_string(388, " links")
            klingeltasten.Add(neuk)
            Dim neuk2 As New klingeltaste_pet(112, i + 1, speicherklingel(ekl, 1), 0, Me)
            neuk2.myname = set_string(387, "Klingeltaste Nr. ") & ekl & set_string(389, " rechts")
            klingeltasten.Add(neuk2)
            ekl = ekl + 1
        Next

        ' ekr restarts at 1, so these rows reuse the first rows' offsets but in o_stoarage_ew_2,
        ' while ekl keeps counting for the names. With anzkl3tr 0 the loop runs zero times.
        For i = k To k + (anzkl3tr - 1) * 18 Step 18
            'Zeichnen einer Klingeltaste
            Dim neuk As New klingeltaste_pet(5, i + 1, speicherklingel(ekr, 0), 1, Me)
            neuk.myname = set_string(387, "Klingeltaste Nr. ") & ekl & set_string(388, " links")
            klingeltasten.Add(neuk)
            Dim neuk2 As New klingeltaste_pet(112, i + 1, speicherklingel(ekr, 1), 1, Me)
            neuk2.myname = set_string(387, "Klingeltaste Nr. ") & ekl & set_string(389, " rechts")
            klingeltasten.Add(neuk2)
            ekr = ekr + 1
            ekl = ekl + 1
        Next
        myowner.tasten = cbox_pet.SelectedIndex
        draw_pet()

    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        draw_pet()
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub dialog_pet_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll
        draw_pet()
    End Sub

    Private Sub b_progmod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_progmod.Click
        ' Only works with SP_Bus open; otherwise a message is shown and nothing is sent.
        If form_main.SP_Bus.IsOpen = False Then
            MessageBox.Show(set_string(799, "Funktion nur im Online Modus möglich!"))
        Else
            If progmod = True Then
                progmod = False
                b_progmod.Text = set_string(713, "Programmiermodus an")
                SerialPort_senden(" 5040")
            Else
                progmod = True
                b_progmod.Text = set_string(804, "Programmiermodus aus")
                SerialPort_senden(" 5041")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Leaving or closing the dialog with programming mode on reuses the click handler to switch it
    ''' off.
    ''' </summary>
    Private Sub dialog_pet_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave, MyBase.FormClosing
        If form_main.SP_Bus.IsOpen = True And progmod = True Then
            b_progmod_Click(sender, e)
        End If
    End Sub
End Class
