' Edits one device configuration held in myowner. The load handler fills localized captions, then
' reads tone, serial-number and, for modell 1, group values out of bit ranges of
' myowner.o_stoarage. Each control's change handler writes its value straight back into the same
' bit range with set_bits. Setting SelectedIndex during load already fires those handlers, so the
' storage Status is saved first and restored afterwards. draw_ish paints a scaled outline of the
' device on Panel1 on load and on every paint, and closing the form clears the owner's visibility
' flag.
Option Compare Text

Public Class dialog_ish
    ''' <summary>
    ''' Must be assigned before the form is shown, because Load, FormClosed and every change handler
    ''' dereference it without a check.
    ''' </summary>
    Public myowner As IshDeviceConfig
    ''' <summary>
    ''' A gray one-pixel pen shared by every draw_ish call for outlines; it is kept for the form's
    ''' lifetime rather than created per paint.
    ''' </summary>
    Public mypen As New System.Drawing.Pen(Brushes.Gray, 1)

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub dialog_ish_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Tells the owning configuration that its dialog is no longer open.
        myowner.is_visible = False
    End Sub

    Private Sub dialog_ish_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'sprachenabhängigen Text einfügen
        Me.gruppe_ttn.Text = set_string(939, "Gruppennummer editieren")
        Me.l_gruppe1.Text = set_string(782, "Gruppe I")
        Me.l_gruppe2.Text = set_string(781, "Gruppe II")
        Me.l_gruppe3.Text = set_string(780, "Gruppe III")

        Me.Label1.Text = Module_MultiLanguage.set_string(111, "Bezeichnung:")
        Me.Label2.Text = Module_MultiLanguage.set_string(57, "Türruf")
        Me.Label3.Text = Module_MultiLanguage.set_string(166, "AS > 0")
        Me.Label4.Text = Module_MultiLanguage.set_string(56, "Internruf")
        Me.Label5.Text = Module_MultiLanguage.set_string(58, "Etagenruf")
        Me.Label7.Text = Module_MultiLanguage.set_string(137, "Parallele Seriennummer:")
        Me.Label8.Text = Module_MultiLanguage.set_string(110, "Bemerkung:")
        Me.Ruftonauswahl.Text = Module_MultiLanguage.set_string(112, "Ruftonauswahl")

        '#########################################################################################
        'nun beginnt der Teil, der nur für 4000 Geräte gilt:

        Dim oldstatus As Char = Me.myowner.o_stoarage.Status
        ' resistent stays True for the whole load block and is reset to False only after Status
        ' has been restored.
        Me.myowner.o_stoarage.resistent = True


        ' als erstes die Comboboxen initialisieren, die vorwiegend 4-BIT benötigen

        Me.cbox_asruf.LoadStandardTones()
        Me.cbox_as2ruf.LoadStandardTones()
        ' This extra entry is appended after the standard tones and is the one the raw value 15
        ' maps to, at index 13.
        Me.cbox_as2ruf.Items.Add(set_string(117, "wie AS=0"))
        Me.cbox_intruf.LoadStandardTones()
        Me.cbox_ertruf.LoadStandardTones()

        ' The four 4-bit tone fields are read at positions (3,7), (6,7), (9,7) and (12,7); the
        ' matching change handlers write to the same positions, so a change here must be mirrored
        ' there.
        cbox_asruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 3, 7, 4))
        cbox_intruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 6, 7, 4))
        cbox_ertruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 9, 7, 4))
        Dim as2ruf As Int16 = Bin2Dec(myowner.o_stoarage.get_bits(0, 12, 7, 4))
        ' Raw 15 is shown as index 13, and the handler writes "1111" back for index 13. Any other
        ' raw value, e.g. 4, is used directly as the index.
        If (as2ruf = 15) Then
            cbox_as2ruf.SelectedIndex = 13
        Else
            cbox_as2ruf.SelectedIndex = as2ruf
        End If
        ' A 20-bit field, so values run from 0 to 1048575; the integer result is converted to text
        ' for the box.
        sn_parallel.Text = Bin2Dec(myowner.o_stoarage.get_bits(0, 9, 3, 20))
        'Jetzt schauen, ob es sich um ein ish300 handelt:
        ' In diesem Fall muss zumindest die Gruppennummer von Hand eingetragen werden
        If (myowner.modell = 1) Then
            gruppe_ttn.Visible = True
            ' ComboBoxen initialiesiern
            Me.cb_gruppe1.init(0, 63, "", -1, False)
            Me.cb_gruppe1.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 7, 5, 6))
            Me.cb_gruppe2.init(0, 63, "", -1, False)
            Me.cb_gruppe2.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 8, 5, 6))
            Me.cb_gruppe3.init(0, 63, "", -1, False)
            ' The two strings are concatenated: the 2 bits at (7,7) are the high part and the 4
            ' bits at (6,3) the low part. cb_gruppe3_SelectedIndexChanged splits them in the same
            ' order.
            Me.cb_gruppe3.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 7, 7, 2) + myowner.o_stoarage.get_bits(0, 6, 3, 4))
        Else
            gruppe_ttn.Visible = False
        End If
        'Das Gerät wird jetzt als Grafik dargestellt
        draw_ish()

        ' Undoes whatever effect the write-backs fired by the SelectedIndex assignments above had
        ' on Status.
        myowner.o_stoarage.Status = oldstatus
        myowner.o_stoarage.resistent = False

        '############################################################################################################

        form_main.UpdateTree(False)
        Me.tb_bezeichnung.Text = myowner.bezeichung
        Me.tb_bemerkung.Text = myowner.bemerkung

        ' Each input's Tag holds the localized caption of the label beside it.
        sn_parallel.Tag = Label7.Text
        cb_gruppe1.Tag = l_gruppe1.Text
        cb_gruppe2.Tag = l_gruppe2.Text
        cb_gruppe3.Tag = l_gruppe3.Text
        cbox_asruf.Tag = Label2.Text
        cbox_as2ruf.Tag = Label3.Text
        cbox_intruf.Tag = Label4.Text
        cbox_ertruf.Tag = Label5.Text
    End Sub

    ''' <summary>
    ''' Draws the device face in device units (about 90 by 210) multiplied by a 1.5 scale, on a
    ''' Graphics it creates from Panel1 and disposes at the end. It is called from Load and from
    ''' Panel1_Paint.
    ''' </summary>
    Private Sub draw_ish()
        Panel1.Width = 300
        Panel1.Height = 350
        Dim oGraphic As Graphics = Panel1.CreateGraphics()
        ' 1.5 maps the 90-unit-wide housing to 135 pixels within the 300-pixel panel.
        Dim myMaßstab As Single = 1.5 '300/200
        Dim winkel As Int16
        Dim startx As Single, starty As Single, endx As Single, endy As Single

        'Panel löschen
        oGraphic.Clear(BackColor)
        'Hintergrund Weiß
        oGraphic.FillRectangle(Brushes.White, myMaßstab * 5, 0, myMaßstab * 80, myMaßstab * 210)
        oGraphic.FillRectangle(Brushes.White, 0, myMaßstab * 5, myMaßstab * 90, myMaßstab * 200)
        oGraphic.FillPie(Brushes.White, 0, 0, myMaßstab * 10, myMaßstab * 10, 180, 90)
        oGraphic.FillPie(Brushes.White, 0, myMaßstab * 200, myMaßstab * 10, myMaßstab * 10, 90, 90)
        oGraphic.FillPie(Brushes.White, myMaßstab * 80, 0, myMaßstab * 10, myMaßstab * 10, 270, 90)
        oGraphic.FillPie(Brushes.White, myMaßstab * 80, myMaßstab * 200, myMaßstab * 10, myMaßstab * 10, 0, 90)

        'Gehäuse
        oGraphic.DrawLine(mypen, myMaßstab * 5, 0, myMaßstab * 85, 0)
        oGraphic.DrawLine(mypen, 0, myMaßstab * 5, 0, myMaßstab * 205)
        oGraphic.DrawLine(mypen, myMaßstab * 5, myMaßstab * 210, myMaßstab * 85, myMaßstab * 210)
        oGraphic.DrawLine(mypen, myMaßstab * 90, myMaßstab * 5, myMaßstab * 90, myMaßstab * 205)

        oGraphic.DrawArc(mypen, 0, 0, myMaßstab * 10, myMaßstab * 10, 180, 90)
        oGraphic.DrawArc(mypen, 0, myMaßstab * 200, myMaßstab * 10, myMaßstab * 10, 90, 90)
        oGraphic.DrawArc(mypen, myMaßstab * 80, 0, myMaßstab * 10, myMaßstab * 10, 270, 90)
        oGraphic.DrawArc(mypen, myMaßstab * 80, myMaßstab * 200, myMaßstab * 10, myMaßstab * 10, 0, 90)

        'Kontrastregler, Lautstärkeregler, Türklinke und LEDs zeichnen

        oGraphic.DrawEllipse(mypen, myMaßstab * 64, myMaßstab * 35, myMaßstab * 5, myMaßstab * 5)
        oGraphic.DrawLine(mypen, myMaßstab * 73, myMaßstab * 35, myMaßstab * 83, myMaßstab * 35)
        oGraphic.DrawLine(mypen, myMaßstab * 73, myMaßstab * 41, myMaßstab * 83, myMaßstab * 41)
        oGraphic.DrawLine(mypen, myMaßstab * 73, myMaßstab * 35, myMaßstab * 73, myMaßstab * 41)
        oGraphic.DrawArc(mypen, myMaßstab * 80, myMaßstab * 35, myMaßstab * 6, myMaßstab * 6, 270, 180)

        oGraphic.DrawEllipse(mypen, myMaßstab * 65, myMaßstab * 53, myMaßstab * 4, myMaßstab * 4)
        ' Angles are converted to radians by winkel/360*2*PI, e.g. 45 gives PI/4. The loop draws
        ' nine spokes from radius 2 to 4 around (67,55); 0 and 360 fall on the same line.
        For winkel = 0 To 360 Step 45
            startx = CSng(myMaßstab * Math.Cos(winkel / 360 * 2 * Math.PI) * 2 + myMaßstab * 67)
            starty = CSng(myMaßstab * Math.Sin(winkel / 360 * 2 * Math.PI) * 2 + myMaßstab * 55)
            endx = CSng(myMaßstab * Math.Cos(winkel / 360 * 2 * Math.PI) * 4 + myMaßstab * 67)
            endy = CSng(myMaßstab * Math.Sin(winkel / 360 * 2 * Math.PI) * 4 + myMaßstab * 55)
            oGraphic.DrawLine(mypen, startx, starty, endx, endy)
        Next

        oGraphic.DrawLine(mypen, myMaßstab * 73, myMaßstab * 52, myMaßstab * 83, myMaßstab * 52)
        oGraphic.DrawLine(mypen, myMaßstab * 73, myMaßstab * 58, myMaßstab * 83, myMaßstab * 58)
        oGraphic.DrawLine(mypen, myMaßstab * 73, myMaßstab * 52, myMaßstab * 73, myMaßstab * 58)
        oGraphic.DrawArc(mypen, myMaßstab * 80, myMaßstab * 52, myMaßstab * 6, myMaßstab * 6, 270, 180)

        'roter Punkt (keine Ansteuerung)
        oGraphic.DrawEllipse(mypen, myMaßstab * 63, myMaßstab * 78, myMaßstab * 4, myMaßstab * 4)
        oGraphic.DrawLine(mypen, myMaßstab * 67, myMaßstab * 80, myMaßstab * 71, myMaßstab * 80)
        oGraphic.DrawLine(mypen, myMaßstab * 69, myMaßstab * 81, myMaßstab * 71, myMaßstab * 81)

        oGraphic.FillRectangle(Brushes.DarkBlue, myMaßstab * 73, myMaßstab * 77, myMaßstab * (83 - 73), myMaßstab * (83 - 77))
        oGraphic.FillPie(Brushes.DarkBlue, myMaßstab * 80, myMaßstab * 77, myMaßstab * 6, myMaßstab * 6, 270, 180)
        oGraphic.DrawLine(mypen, myMaßstab * 73, myMaßstab * (77), myMaßstab * 83, myMaßstab * (77))
        oGraphic.DrawLine(mypen, myMaßstab * 73, myMaßstab * (83), myMaßstab * 83, myMaßstab * (83))
        oGraphic.DrawLine(mypen, myMaßstab * 73, myMaßstab * (77), myMaßstab * 73, myMaßstab * (83))
        oGraphic.DrawArc(mypen, myMaßstab * 80, myMaßstab * 77, myMaßstab * 6, myMaßstab * 6, 270, 180)
        'als erstes der Hauptrund der Türklinke
        oGraphic.DrawArc(Pens.LightGray, myMaßstab * 20, myMaßstab * (50 + 40), myMaßstab * (50), myMaßstab * (50), -80, 160)
        'seitliche Löcher der Türklinke
        For winkel = -60 To 60 Step 30
            startx = CSng(Math.Cos(winkel / 360 * 2 * Math.PI) * 20)
            starty = CSng(Math.Sin(winkel / 360 * 2 * Math.PI) * 20)
            ' FillEllipse takes the top-left corner, so the 4-unit dots are centred 2 units right
            ' and down of (43,113) plus the offset, at (45,115).
            oGraphic.FillEllipse(Brushes.LightGray, myMaßstab * startx + myMaßstab * (43), myMaßstab * starty + myMaßstab * 113, myMaßstab * 4, myMaßstab * 4)
            startx = CSng(Math.Cos(winkel / 360 * 2 * Math.PI) * 13)
            starty = CSng(Math.Sin(winkel / 360 * 2 * Math.PI) * 13)
            oGraphic.FillEllipse(Brushes.LightGray, myMaßstab * startx + myMaßstab * (43), myMaßstab * starty + myMaßstab * 113, myMaßstab * 4, myMaßstab * 4)
        Next
        'oberes und unteres Loch der Türklinke
        For winkel = -30 To 30 Step 60
            startx = CSng(Math.Cos(winkel / 360 * 2 * Math.PI) * 6)
            starty = CSng(Math.Sin(winkel / 360 * 2 * Math.PI) * 6)
            oGraphic.FillEllipse(Brushes.LightGray, myMaßstab * startx + myMaßstab * (43), myMaßstab * starty + myMaßstab * 113, myMaßstab * 4, myMaßstab * 4)
        Next

        'Türpuffer in inaktiver Stellung

        'äußere abgerundete Kante
        oGraphic.DrawLine(mypen, myMaßstab * (5), myMaßstab * (5), myMaßstab * (5), myMaßstab * (185))
        oGraphic.DrawLine(mypen, myMaßstab * (49), myMaßstab * (5), myMaßstab * (49), myMaßstab * (185))
        oGraphic.DrawArc(mypen, myMaßstab * (5), myMaßstab * 0, myMaßstab * (10), myMaßstab * (10), 180, 90)
        oGraphic.DrawArc(mypen, myMaßstab * (39), myMaßstab * 0, myMaßstab * (10), myMaßstab * (10), 270, 90)

        oGraphic.DrawArc(mypen, myMaßstab * (5), myMaßstab * 170, myMaßstab * (44), myMaßstab * (30), 0, 180)
        ' The Graphics came from CreateGraphics, so it is disposed here rather than by the paint
        ' event.
        oGraphic.Dispose()

    End Sub
    ''' <summary>
    ''' Repaints the whole drawing whenever the panel is invalidated, since nothing drawn by
    ''' draw_ish persists on its own.
    ''' </summary>
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        draw_ish()
    End Sub

    Private Sub cbox_ertruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_ertruf.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, 9, 7, Dec2Bin(cbox_ertruf.SelectedIndex), 4)
    End Sub

    Private Sub cbox_intruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_intruf.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, 6, 7, Dec2Bin(cbox_intruf.SelectedIndex), 4)
    End Sub

    Private Sub cbox_as2ruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_as2ruf.SelectedIndexChanged
        ' Index 13 is the extra "same as AS=0" entry, stored as raw 15 instead of 13.
        If (cbox_as2ruf.SelectedIndex = 13) Then
            myowner.o_stoarage.set_bits(0, 12, 7, "1111", 4)
        Else
            myowner.o_stoarage.set_bits(0, 12, 7, Dec2Bin(cbox_as2ruf.SelectedIndex), 4)
        End If
    End Sub

    Private Sub cbox_asruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_asruf.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, 3, 7, Dec2Bin(cbox_asruf.SelectedIndex), 4)
    End Sub

    Private Sub sn_parallel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sn_parallel.Leave, sn_parallel.TextChanged
        ' Setting Text to "0" raises TextChanged again, so the handler re-enters and stores 0 for
        ' an empty box.
        If (sn_parallel.Text = "") Then sn_parallel.Text = "0"
        Dim sn As Integer
        ' Text that is not an integer leaves the stored serial number unchanged.
        If Not Integer.TryParse(sn_parallel.Text, sn) Then Exit Sub
        myowner.o_stoarage.set_bits(0, 9, 3, Dec2Bin(sn), 20)
    End Sub

    ''' <summary>
    ''' Clicking lautspr2 plays the tone chosen for AS &gt; 0.
    ''' </summary>
    Private Sub Panel2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lautspr2.Click
        cbox_as2ruf.Play()
    End Sub

    Private Sub lautspr1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lautspr1.Click
        cbox_asruf.Play()
    End Sub

    Private Sub lautspr3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lautspr3.Click
        cbox_intruf.Play()
    End Sub

    Private Sub lautspr4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lautspr4.Click
        cbox_ertruf.Play()
    End Sub

    ''' <summary>
    ''' Runs only on Leave, so the name is stored and the tree refreshed once editing of the box
    ''' ends, not on each keystroke.
    ''' </summary>
    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    ''' <summary>
    ''' Stored on every keystroke; the tree is not refreshed for the remark.
    ''' </summary>
    Private Sub tb_bemerkung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub cb_gruppe1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_gruppe1.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, 7, 5, Dec2Bin(cb_gruppe1.SelectedIndex), 6)
    End Sub

    Private Sub cb_gruppe2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_gruppe2.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, 8, 5, Dec2Bin(cb_gruppe2.SelectedIndex), 6)
    End Sub

    Private Sub cb_gruppe3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_gruppe3.SelectedIndexChanged
        ' The index is padded to six binary digits, e.g. 45 gives "101101". The last four digits
        ' "1101" go to (6,3) and the first two "10" to (7,7), the reverse of how Load joins them.
        Dim temp As String = Modul_OBDAVIO.Right("000000" + Dec2Bin(cb_gruppe3.SelectedIndex), 6)
        myowner.o_stoarage.set_bits(0, 6, 3, temp.Substring(2), 4)
        myowner.o_stoarage.set_bits(0, 7, 7, temp.Substring(0, 2), 2)
    End Sub
End Class
