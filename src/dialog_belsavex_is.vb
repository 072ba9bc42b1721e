''' <summary>
''' Settings dialog built on dialog_e60 that keeps its values in two byte stores on myowner:
''' o_stoarage for general and audio options and o_stoarage2 for video options, which are only read
''' when the device reports videokonfiguration. On load it prepares the cbox_*ruf boxes, runs the
''' base load, then copies bytes and bits from both stores into controls, capping each value to the
''' control's range. Each control's change handler writes the matching byte or bit back, so a read
''' in the Load handler and its handler must use the same address. The four count combo boxes show,
''' lay out and bind fixed-name data field controls to consecutive 44-byte blocks of o_stoarage2.
''' draw_is paints the device picture onto Panel1 and creates four istaste buttons once, each
''' drawing itself with one rounded corner chosen by its position.
''' </summary>
Public Class dialog_belsavex_is
    Inherits dialog_e60

    ''' <summary>
    ''' Same object as myowner, held as VideoConfigDevice so videokonfiguration can be read in the
    ''' Load handler and in cb_etagen_CheckedChanged.
    ''' </summary>
    Private mytkis As VideoConfigDevice

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Order matters: set_belsavex and the mytkis assignment happen before MyBase.dialog_e60_Load
    ''' runs with frombase False, and everything after that call is applied last, so it overrides
    ''' what the base load left. Setting Checked or SelectedIndex here can raise the change handlers
    ''' below, which then write the value straight back into the store while loading.
    ''' </summary>
    Protected Overrides Sub dialog_e60_Load(ByVal sender As Object, ByVal e As System.EventArgs, Optional ByVal frombase As Boolean = True) Handles Me.Load


        'INITIALISIERUNG:


        'cbox_rufarten_toene auf belsavex einstellen
        cbox_asruf.set_belsavex(False)
        cbox_as2ruf.set_belsavex(False)
        cbox_ertruf.set_belsavex(False)
        cbox_intruf.set_belsavex(False)

        cbox_subrufton1.set_belsavex(False)
        cbox_subrufton2.set_belsavex(False)
        cbox_subrufton3.set_belsavex(False)
        cbox_subrufton4.set_belsavex(False)

        mytkis = myowner

        MyBase.dialog_e60_Load(sender, e, False)

        cb_wechselsprechen.Visible = False
        cb_sprechzeit.Visible = False

        ' Both checkboxes read byte 3 * 5 = 15 of o_stoarage, bits 5 and 1;
        ' cb_absender_CheckedChanged and cb_betriebsled_CheckedChanged write the same bits back.
        cb_absender.Checked = myowner.o_stoarage.get_bit(0, 3 * 5, 5)
        cb_betriebsled.Checked = myowner.o_stoarage.get_bit(0, 3 * 5, 1)
        cb_betriebsled.Visible = True

        '####################################################################################################
        'Einstellungen der Videokonfiguration
        '####################################################################################################
        cbox_as2ruf.Items.RemoveAt(16) 'letzten Eintrag in der Rufartencombobox entfernen, da dieser zur Abgrenzung von Videostationen und Internruf dient

        'Videoeffekte
        If mytkis.videokonfiguration Then

            ' resistent is held True while the video controls are filled from o_stoarage2 and
            ' cleared at the end of this block; handlers raised by these assignments write into
            ' o_stoarage2 in between.
            myowner.o_stoarage2.resistent = True

            'label in Groupbox
            Me.GroupBox_videoeffekte.Text = set_string(1150, "Video settings")

            l_farbton.Text = set_string(1151, "Colour")
            l_helligkeit.Text = set_string(1152, "Brightness")
            l_kontrast.Text = set_string(1153, "Contrast")
            l_bildverzoegerung.Text = set_string(1154, "Picture Memory Timeout")
            l_bildabschalt.Text = set_string(1155, "Switch Off Time")
            l_sprache.Text = set_string(42, "Language")
            l_grenz_video_as.Text = set_string(234, "Limit-Video-AS:")

            Me.groupbox_einbaurichtung.Text = set_string(1156, "Mounting Direction")
            rb_einbau_horizontal.Text = set_string(1157, "Horizontal")
            rb_einbau_vertikal.Text = set_string(1158, "Vertical")
            cb_bildmemo.Text = set_string(1159, "Picture Memo")
            cb_menu_tueroffnung.Text = set_string(1160, "Enable automatic door release")
            cb_menu_etagentueroeffnung.Text = set_string(1161, "Enable automatic floordoor release")

            'label in datafield
            l_anzahl_v.Text = set_string(887, "Count:")
            l_anzahl_i.Text = set_string(887, "Count:")
            l_anzahl_s.Text = set_string(887, "Count:")
            l_anzahl_r.Text = set_string(887, "Count:")

            l_zeile1_v.Text = set_string(1162, "Line 1:")
            l_zeile2_v.Text = set_string(1163, "Line 2:")
            l_zeile3_v.Text = set_string(1164, "Line 3:")
            l_zeile1_s.Text = set_string(1162, "Line 1:")
            l_zeile2_s.Text = set_string(1163, "Line 2:")
            l_zeile3_s.Text = set_string(1164, "Line 3:")
            l_zeile1_i.Text = set_string(1162, "Line 1:")
            l_zeile2_i.Text = set_string(1163, "Line 2:")
            l_zeile3_i.Text = set_string(1164, "Line 3:")
            l_zeile1_r.Text = set_string(1162, "Line 1:")
            l_zeile2_r.Text = set_string(1163, "Line 2:")
            l_zeile3_r.Text = set_string(1164, "Line 3:")

            l_as_adresse.Text = set_string(162, "AS Adress:")
            l_typ.Text = set_string(896, "Type:")
            l_seriennummer.Text = set_string(14, "Serial Number:")
            l_seriennummer_r.Text = set_string(14, "Serial Number:")
            l_steuerfunktion_s.Text = set_string(385, "Control Function:")


            ' Language is byte 2 * 4 + 1 = 9, the byte cbox_sprache_SelectedIndexChanged writes.
            ' Math.Min only caps the top: a stored 200 becomes index 12.
            cbox_sprache.SelectedIndex = Math.Min(myowner.o_stoarage2.get_byte(0, 2 * 4 + 1), 12)

            ' The four counts sit in bytes 16 to 19; setting them raises the count handlers, which
            ' show and bind each tab's data fields. Caps of 16 and 4 match the 16 and 4 fields
            ' those handlers loop over.
            cbox_video_anzahl.SelectedIndex = Math.Min(myowner.o_stoarage2.get_byte(0, 8 * 2), 16)
            cbox_internruf_anzahl.SelectedIndex = Math.Min(myowner.o_stoarage2.get_byte(0, 8 * 2 + 1), 16)
            cbox_steuerung_anzahl.SelectedIndex = Math.Min(myowner.o_stoarage2.get_byte(0, 8 * 2 + 2), 16)
            cbox_rufumleitung_anzahl.SelectedIndex = Math.Min(myowner.o_stoarage2.get_byte(0, 8 * 2 + 3), 4)

            ' Both radio buttons come from bit 0 of byte 5: set means rb_einbau_horizontal, clear
            ' means rb_einbau_vertikal, the same mapping rb_einbau_horizontal_CheckedChanged
            ' writes back.
            rb_einbau_vertikal.Checked = Not myowner.o_stoarage2.get_bit(0, 5, 0) 'das is wohl der einbau
            rb_einbau_horizontal.Checked = myowner.o_stoarage2.get_bit(0, 5, 0)
            ' Bytes 6 and 8 hold combo indices capped at 5; bytes 2, 3 and 4 below feed the three
            ' trackbars capped at 16.
            cbox_bildverzoegerung.SelectedIndex = Math.Min(myowner.o_stoarage2.get_byte(0, 6), 5)
            cbox_bildabschalt.SelectedIndex = Math.Min(myowner.o_stoarage2.get_byte(0, 8), 5)

            TrackBar_Farbton.Value = Math.Min(myowner.o_stoarage2.get_byte(0, 2), 16)
            TrackBar_Helligkeit.Value = Math.Min(myowner.o_stoarage2.get_byte(0, 3), 16)
            TrackBar_Kontrast.Value = Math.Min(myowner.o_stoarage2.get_byte(0, 4), 16)

            ' Byte 7 bit 0 and byte 11 bits 7 and 6 are written back by the matching
            ' CheckedChanged handlers.
            cb_bildmemo.Checked = myowner.o_stoarage2.get_bit(0, 7, 0)
            cb_menu_etagentueroeffnung.Checked = myowner.o_stoarage2.get_bit(0, 11, 7)
            cb_menu_tueroffnung.Checked = myowner.o_stoarage2.get_bit(0, 11, 6)

            myowner.o_stoarage2.resistent = False

        End If

        'ggf. Videotab_page entfernen:
        If Not mytkis.videokonfiguration Or Not My.Settings.erwtkisv Then
            TabControl1.TabPages.Remove(Tab_VideoAllgemein)
            TabControl1.TabPages.Remove(Tab_Videostationen)
            TabControl1.TabPages.Remove(Tab_Internrufe)
            TabControl1.TabPages.Remove(Tab_Steuerfunktionen)
            TabControl1.TabPages.Remove(Tab_Rufumleitungen)
        End If

        '####################################################################################################
        'Einstellungen für normale TKIS:
        '####################################################################################################

        Dim buffer_status As Char = myowner.o_stoarage.Status

        ' Status is saved before and restored after this block, so the reads and any handler
        ' raised by cb_syncLaeutewerk.Checked leave o_stoarage.Status as it was; resistent is held
        ' True over the same span.
        myowner.o_stoarage.resistent = True

        'Tonlautstärke
        TrackBar_rufton.Value = Math.Min(myowner.o_stoarage.get_byte(0, 4 * 5), 7)
        ' Volumes come from bytes 4 * 5 = 20, 21 and 24, capped at 7. Setting Value in code does
        ' not raise Scroll, so these reads write nothing back.
        TrackBar_gespraech.Value = Math.Min(myowner.o_stoarage.get_byte(0, 4 * 5 + 1), 7)
        TrackBar_wiedergabe.Value = Math.Min(myowner.o_stoarage.get_byte(0, 4 * 5 + 4), 7)

        'laeutewerk sync
        If myowner.fw_version >= 516 Then
            cb_syncLaeutewerk.Text = set_string(1321, "Syncronisierung mit TKLW")
            ' The option exists only from fw_version 516 on; for older firmware this code leaves
            ' the checkbox untouched.
            cb_syncLaeutewerk.Checked = myowner.o_stoarage.get_bit(0, 19, 0)
            cb_syncLaeutewerk.Visible = True
        End If

        myowner.o_stoarage.Status = buffer_status

        myowner.o_stoarage.resistent = False

        ' Called only after Status has been restored and resistent cleared.
        form_main.UpdateTree(False)

        '####################################################################################################
        'Einstellungen, die bei TKIS-Eco keinen Sinn machen
        '####################################################################################################

        label_gespraech.Visible = True
        ' The volume trackbars, their labels and the plus and minus labels are made visible
        ' unconditionally for this dialog.
        TrackBar_gespraech.Visible = True
        label_rufton.Visible = True
        TrackBar_rufton.Visible = True
        label_wiedergabe.Visible = True
        TrackBar_wiedergabe.Visible = True

        l_minus_gespraech.Visible = True
        l_minus_wiedergabe.Visible = True
        l_plus_gespraech.Visible = True
        l_plus_wiedergabe.Visible = True

    End Sub

    ''' <summary>
    ''' Paints directly onto Panel1 through CreateGraphics, so the picture is not kept by the panel
    ''' and disappears on a repaint until draw_is runs again. Coordinates are design units
    ''' multiplied by f; step_draw_height is 0 for typ 1 and 70 for typ 2, moving the inner square,
    ''' grid and buttons down and making the outline 150 or 220 units tall.
    ''' </summary>
    Protected Overrides Sub draw_is()

        Panel1.Width = 300
        Panel1.Height = 500


        Dim g As Drawing.Graphics
        g = Panel1.CreateGraphics


        Dim i As Short
        Dim j As Short

        'wandstärken des gehäuses
        Dim step_draw_height As Short = (myowner.typ - 1) * 70


        'zeichnen des gehäuses
        Dim runding As Short = 0
        ' Clearing first is needed because each call draws over whatever the previous call left on
        ' the panel.
        g.Clear(Me.BackColor)


        'neu malen vo gehäruse
        runding = f * 30

        ' The outline is a rounded rectangle 80 wide: white quarter pies of diameter 30 at the
        ' corners, then two overlapping white rectangles, one inset runding \ 2 horizontally and
        ' one vertically. Example with f = 1 and typ 1: pies at x 0 and 50, rectangles spanning
        ' 15..65 by 0..150 and 0..80 by 15..135.
        g.FillPie(Brushes.White, 0, 0, runding, runding, 180, 90)
        g.FillPie(Brushes.White, f * 80 - runding, 0, runding, runding, 270, 90)
        g.FillPie(Brushes.White, 0, f * (150 + step_draw_height) - runding, runding, runding, 90, 90)
        g.FillPie(Brushes.White, f * 80 - runding, f * (150 + step_draw_height) - runding, runding, runding, 0, 90)

        g.FillRectangle(Brushes.White, runding \ 2, 0, f * 80 - runding, f * (150 + step_draw_height))
        g.FillRectangle(Brushes.White, 0, runding \ 2, f * 80, f * (150 + step_draw_height) - runding)

        ' The border is drawn after the fills: corner arcs plus straight segments that stop
        ' runding \ 2 short of each corner, where the arcs take over.
        g.DrawArc(Pens.Black, 0, 0, runding, runding, 180, 90)
        g.DrawArc(Pens.Black, f * 80 - runding, 0, runding, runding, 270, 90)
        g.DrawArc(Pens.Black, 0, f * (150 + step_draw_height) - runding, runding, runding, 90, 90)
        g.DrawArc(Pens.Black, f * 80 - runding, f * (150 + step_draw_height) - runding, runding, runding, 0, 90)

        g.DrawLine(Pens.Black, runding \ 2, 0, f * 80 - runding \ 2, 0)
        g.DrawLine(Pens.Black, 0, runding \ 2, 0, f * (150 + step_draw_height) - runding \ 2)
        g.DrawLine(Pens.Black, runding \ 2, f * (150 + step_draw_height), f * 80 - runding \ 2, f * (150 + step_draw_height))
        g.DrawLine(Pens.Black, f * 80, runding \ 2, f * 80, f * (150 + step_draw_height) - runding \ 2)

        'einbauöffnung

        runding = f * 16
        ' Inner square from (8, 8 + step_draw_height) to (72, 72 + step_draw_height) with corner
        ' arcs of diameter 16, outline only; runding keeps this value for the typ 2 block further
        ' down.
        g.DrawArc(Pens.Black, f * 8, f * (8 + step_draw_height), runding, runding, 180, 90)
        g.DrawArc(Pens.Black, f * 72 - runding, f * (8 + step_draw_height), runding, runding, 270, 90)
        g.DrawArc(Pens.Black, f * 8, f * (72 + step_draw_height) - runding, runding, runding, 90, 90)
        g.DrawArc(Pens.Black, f * 72 - runding, f * (72 + step_draw_height) - runding, runding, runding, 0, 90)

        g.DrawLine(Pens.Black, f * 8 + runding \ 2, f * (8 + step_draw_height), f * 72 - runding \ 2, f * (8 + step_draw_height))
        g.DrawLine(Pens.Black, f * 8, f * (8 + step_draw_height) + runding \ 2, f * 8, f * (72 + step_draw_height) - runding \ 2)
        g.DrawLine(Pens.Black, f * 8 + runding \ 2, f * (72 + step_draw_height), f * 72 - runding \ 2, f * (72 + step_draw_height))
        g.DrawLine(Pens.Black, f * 72, f * (8 + step_draw_height) + runding \ 2, f * 72, f * (72 + step_draw_height) - runding \ 2)


        ' Two vertical lines at x 38 and 42 split the square; the dot grid below skips the columns
        ' that would fall on them.
        g.DrawLine(Pens.Black, f * 38, f * (step_draw_height + 8), f * 38, f * (step_draw_height + 72))
        g.DrawLine(Pens.Black, f * 42, f * (step_draw_height + 8), f * 42, f * (step_draw_height + 72))

        ' Grid of 2 by 2 dots on a 3-unit pitch from 11: column i sits at 11 + 3i, so jumping i
        ' from 9 to 11 skips x 38 and 41. The j adjustments drop the four corner dots: in columns
        ' 0 and 19, j jumps from 0 to 1, and after drawing j = 18 it jumps to 20, skipping j = 19.
        For i = 0 To 19
            If i = 9 Then i = 11
            For j = 0 To 19
                If i = 0 And j = 0 Then j = 1
                If i = 19 And j = 0 Then j = 1
                g.FillRectangle(Brushes.Black, f * 11 + f * i * 3, f * 11 + f * j * 3 + f * step_draw_height, f * 2, f * 2)
                If i = 0 And j = 18 Then j = 20
                If i = 19 And j = 18 Then j = 20
            Next
        Next


        'einbauöffnung 

        If myowner.typ = 2 Then

            ' For typ 2 only, a black rounded square is filled at 8..72 in both directions with no
            ' step_draw_height offset, in the space above the shifted square, and a white 40 by 52
            ' rectangle at (20, 14) is painted inside it; runding is still 16.
            g.FillPie(Brushes.Black, f * 8, f * 8, runding, runding, 180, 90)
            g.FillPie(Brushes.Black, f * 72 - runding, f * 8, runding, runding, 270, 90)
            g.FillPie(Brushes.Black, f * 8, f * 72 - runding, runding, runding, 90, 90)
            g.FillPie(Brushes.Black, f * 72 - runding, f * 72 - runding, runding, runding, 0, 90)

            g.FillRectangle(Brushes.Black, f * 8, f * 8 + runding \ 2, f * 64, f * 64 - runding)
            g.FillRectangle(Brushes.Black, f * 8 + runding \ 2, f * 8, f * 64 - runding, f * 64)
            g.FillRectangle(Brushes.White, f * 20, f * 14, f * 40, f * 52)

        End If

        ' Buttons are created only while e60tasten is empty, so later draw_is calls reuse them.
        ' The loop runs for i = 0 and 2: positions 0 and 1 form the first row at y 80 +
        ' step_draw_height, positions 2 and 3 a row 32 units lower; left buttons at x 8, right
        ' ones at x 43. Each name starts with the row number i / 2 + 1.
        If e60tasten.Count = 0 Then
            For i = 0 To 2 Step 2
                Dim o_taste As istaste = New istaste((i / 2 + 1) & set_string(317, ". Taste links"), f * 8, f * (80 + step_draw_height) + i / 2 * f * 32, f, 0, i, Me)
                Dim o_taste2 As istaste = New istaste((i / 2 + 1) & set_string(318, ". Taste rechts"), f * 43, f * (80 + step_draw_height) + i / 2 * f * 32, f, 0, i + 1, Me)
                e60tasten.Add(o_taste)
                e60tasten.Add(o_taste2)
            Next
        End If

        ' Releases the Graphics obtained from CreateGraphics; each istaste keeps its own.
        g.Dispose()


    End Sub

#Region "Audio-Algemein"

    ''' <summary>
    ''' The three volume handlers write bytes 4 * 5 = 20, 21 and 24 of o_stoarage, mirroring the
    ''' reads in the Load handler; they run only when the user scrolls.
    ''' </summary>
    Private Sub TrackBar_rufton_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_rufton.Scroll
        myowner.o_stoarage.set_byte(0, 4 * 5, TrackBar_rufton.Value, True)
    End Sub

    Private Sub TrackBar_gespraech_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_gespraech.Scroll
        myowner.o_stoarage.set_byte(0, 4 * 5 + 1, TrackBar_gespraech.Value, True)
    End Sub

    Private Sub TrackBar_wiedergabe_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_wiedergabe.Scroll
        myowner.o_stoarage.set_byte(0, 4 * 5 + 4, TrackBar_wiedergabe.Value, True)
    End Sub

#End Region

#Region "Geträt-Allgemein"
    ''' <summary>
    ''' Writes the selected index, converted by Modul_OBDAVIO.Dec2Bin, into byte 3 * 4 = 12 of
    ''' o_stoarage at bit 7 with 4 as the last argument. The index counts the list after item 16 was
    ''' removed in the Load handler.
    ''' </summary>
    Protected Overrides Sub cbox_as2ruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_as2ruf.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, 3 * 4, 7, Modul_OBDAVIO.Dec2Bin(cbox_as2ruf.SelectedIndex), 4)
    End Sub

    ''' <summary>
    ''' Refills cbox_is_auswahl from scratch with one of two fixed lists of 23 entries: the first
    ''' when typ is 1, the second for any other typ. Both lists run in the same order, so an index
    ''' names the same position in either.
    ''' </summary>
    Protected Overrides Sub init_cbox_is()
        cbox_is_auswahl.Items.Clear()
        If myowner.typ = 1 Then

            cbox_is_auswahl.Items.Add("TKISASM514W")
            cbox_is_auswahl.Items.Add("TKISASM514WW")
            cbox_is_auswahl.Items.Add("TKISACM514W")
            cbox_is_auswahl.Items.Add("TKISACM514WW")
            cbox_is_auswahl.Items.Add("TKISACM514AL")
            cbox_is_auswahl.Items.Add("TKISACM514SW")
            cbox_is_auswahl.Items.Add("TKISCDM514W")
            cbox_is_auswahl.Items.Add("TKISCDM514WW")
            cbox_is_auswahl.Items.Add("TKISCDM514BL")
            cbox_is_auswahl.Items.Add("TKISCDM514BR")
            cbox_is_auswahl.Items.Add("TKISCDM514GR")
            cbox_is_auswahl.Items.Add("TKISCDM514LG")
            cbox_is_auswahl.Items.Add("TKISCDM514RT")
            cbox_is_auswahl.Items.Add("TKISCDM514SW")
            cbox_is_auswahl.Items.Add("TKISCDM514GB")
            cbox_is_auswahl.Items.Add("TKISCDM514PT")
            cbox_is_auswahl.Items.Add("TKISLS914W")
            cbox_is_auswahl.Items.Add("TKISLS914WW")
            cbox_is_auswahl.Items.Add("TKISLS914LG")
            cbox_is_auswahl.Items.Add("TKISLS914SW")
            cbox_is_auswahl.Items.Add("TKISAL2914")
            cbox_is_auswahl.Items.Add("TKISES2914")
            cbox_is_auswahl.Items.Add("TKISAL2914AN")
        Else
            cbox_is_auswahl.Items.Add("TKISVASM514W")
            cbox_is_auswahl.Items.Add("TKISVASM514WW")
            cbox_is_auswahl.Items.Add("TKISVACM514W")
            cbox_is_auswahl.Items.Add("TKISVACM514WW")
            cbox_is_auswahl.Items.Add("TKISVACM514AL")
            cbox_is_auswahl.Items.Add("TKISVACM514SW")
            cbox_is_auswahl.Items.Add("TKISVCDM514W")
            cbox_is_auswahl.Items.Add("TKISVCDM514WW")
            cbox_is_auswahl.Items.Add("TKISVCDM514BL")
            cbox_is_auswahl.Items.Add("TKISVCDM514BR")
            cbox_is_auswahl.Items.Add("TKISVCDM514GR")
            cbox_is_auswahl.Items.Add("TKISVCDM514LG")
            cbox_is_auswahl.Items.Add("TKISVCDM514RT")
            cbox_is_auswahl.Items.Add("TKISVCDM514SW")
            cbox_is_auswahl.Items.Add("TKISVCDM514GB")
            cbox_is_auswahl.Items.Add("TKISVCDM514PT")
            cbox_is_auswahl.Items.Add("TKISVLS914W")
            cbox_is_auswahl.Items.Add("TKISVLS914WW")
            cbox_is_auswahl.Items.Add("TKISVLS914LG")
            cbox_is_auswahl.Items.Add("TKISVLS914SW")
            cbox_is_auswahl.Items.Add("TKISVAL2914")
            cbox_is_auswahl.Items.Add("TKISVES2914")
            cbox_is_auswahl.Items.Add("TKISVAL2914AN")
        End If
    End Sub

    ''' <summary>
    ''' Bit 5 of byte 15 of o_stoarage; setting the checkbox in the Load handler raises this handler
    ''' when the value changes.
    ''' </summary>
    Private Sub cb_absender_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_absender.CheckedChanged
        myowner.o_stoarage.set_bit(0, 3 * 5, 5, cb_absender.Checked)
    End Sub


    ''' <summary>
    ''' Bit 1 of byte 15, paired with the read in the Load handler.
    ''' </summary>
    Private Sub cb_betriebsled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_betriebsled.CheckedChanged
        myowner.o_stoarage.set_bit(0, 3 * 5, 1, cb_betriebsled.Checked)
    End Sub


#End Region

#Region "Videoeinstellungen"

#Region "automatisch generierte Events"

    ''' <summary>
    ''' The three picture trackbars write bytes 2, 3 and 4 of o_stoarage2, read back in the Load
    ''' handler capped at 16.
    ''' </summary>
    Private Sub TrackBar_Farbton_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_Farbton.Scroll
        myowner.o_stoarage2.set_byte(0, 2, TrackBar_Farbton.Value, True)
    End Sub

    Private Sub TrackBar_Helligkeit_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_Helligkeit.Scroll
        myowner.o_stoarage2.set_byte(0, 3, TrackBar_Helligkeit.Value, True)
    End Sub

    Private Sub TrackBar_Kontrast_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_Kontrast.Scroll
        myowner.o_stoarage2.set_byte(0, 4, TrackBar_Kontrast.Value, True)
    End Sub

    ''' <summary>
    ''' Bytes 6 and 8 of o_stoarage2 take the raw selected index; the Load handler caps them at 5
    ''' when reading.
    ''' </summary>
    Private Sub cbox_bildverzoegerung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_bildverzoegerung.SelectedIndexChanged
        myowner.o_stoarage2.set_byte(0, 6, cbox_bildverzoegerung.SelectedIndex, True)
    End Sub

    Private Sub cbox_bildabschalt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_bildabschalt.SelectedIndexChanged
        myowner.o_stoarage2.set_byte(0, 8, cbox_bildabschalt.SelectedIndex, True)
    End Sub

    ''' <summary>
    ''' Byte 9 of o_stoarage2, the same byte as 2 * 4 + 1 in the Load handler.
    ''' </summary>
    Private Sub cbox_sprache_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_sprache.SelectedIndexChanged
        myowner.o_stoarage2.set_byte(0, 9, cbox_sprache.SelectedIndex, True)
    End Sub

    ''' <summary>
    ''' Unlike the other handlers in this region, this one writes byte 2 of o_stoarage rather than
    ''' o_stoarage2.
    ''' </summary>
    Private Sub cbox_grenz_vas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_grenz_vas.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 2, cbox_grenz_vas.SelectedIndex, True)
    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so one switch raises it twice; both runs write Not
    ''' rb_einbau_vertikal.Checked, so bit 0 of byte 5 ends the same either way.
    ''' </summary>
    Private Sub rb_einbau_horizontal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_einbau_horizontal.CheckedChanged, rb_einbau_vertikal.CheckedChanged
        myowner.o_stoarage2.set_bit(0, 5, 0, Not rb_einbau_vertikal.Checked)
    End Sub

    Private Sub cb_bildmemo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_bildmemo.CheckedChanged
        myowner.o_stoarage2.set_bit(0, 7, 0, cb_bildmemo.Checked)
    End Sub

    ''' <summary>
    ''' Bits 6 and 7 of byte 11 of o_stoarage2 belong to cb_menu_tueroffnung and
    ''' cb_menu_etagentueroeffnung respectively.
    ''' </summary>
    Private Sub cb_menu_tueroffnung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_menu_tueroffnung.CheckedChanged
        myowner.o_stoarage2.set_bit(0, 11, 6, cb_menu_tueroffnung.Checked)
    End Sub

    Private Sub cb_menu_etagentueroeffnung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_menu_etagentueroeffnung.CheckedChanged
        myowner.o_stoarage2.set_bit(0, 11, 7, cb_menu_etagentueroeffnung.Checked)
    End Sub


    ''' <summary>
    ''' Shows the first SelectedIndex of the controls data_video_1 to data_video_16 and hides the
    ''' rest, then binds each one, shown or hidden, to its 44-byte block of o_stoarage2 from 5 * 8 =
    ''' 40: field 1 at 40, field 2 at 84, field 16 at 700. A missing control name leaves o_this_data
    ''' as Nothing and the next property access throws.
    ''' </summary>
    Private Sub cbox_video_anzahl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_video_anzahl.SelectedIndexChanged
        Dim i As Short = 1
        Do While i <= 16
            Dim o_this_data As TKISV_Video_data_field = CType(Tab_Videostationen.Controls("data_video_" & i), TKISV_Video_data_field)
            If cbox_video_anzahl.SelectedIndex >= i Then
                o_this_data.Visible = True
            Else
                o_this_data.Visible = False
            End If
            ' Fields past the fourth get set_einzeilig, the fourth only when more than four are
            ' selected, fields 1 to 3 get reset_einzeilig. Example: count 4 resets fields 1 to 4;
            ' count 5 resets 1 to 3 and sets 4 onward.
            If i > 4 Or (i = 4 And cbox_video_anzahl.SelectedIndex > 4) Then
                o_this_data.set_einzeilig()
            Else
                o_this_data.reset_einzeilig()
            End If

            o_this_data.init(myowner.o_stoarage2, 5 * 8 + (i - 1) * 44)

            i += 1
        Loop

        ' Stored after the fields are rebound, in byte 16 of o_stoarage2, read back in the Load
        ' handler capped at 16.
        myowner.o_stoarage2.set_byte(0, 8 * 2, cbox_video_anzahl.SelectedIndex, True)
    End Sub

    ''' <summary>
    ''' Same scheme for TkisV_Internruf_data_field1 to 16, whose blocks follow the 16 video blocks:
    ''' field 1 at 40 + 16 * 44 = 744. The count goes to byte 17.
    ''' </summary>
    Private Sub cbox_internruf_anzahl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_internruf_anzahl.SelectedIndexChanged
        Dim i As Short = 1
        Do While i <= 16
            Dim o_this_data As TKISV_Internruf_data_field = CType(Tab_Internrufe.Controls("TkisV_Internruf_data_field" & i), TKISV_Internruf_data_field)
            If cbox_internruf_anzahl.SelectedIndex >= i Then
                o_this_data.Visible = True
            Else
                o_this_data.Visible = False
            End If

            If i > 4 Or (i = 4 And cbox_internruf_anzahl.SelectedIndex > 4) Then
                o_this_data.set_einzeilig()
            Else
                o_this_data.reset_einzeilig()
            End If

            o_this_data.init(myowner.o_stoarage2, 5 * 8 + 16 * 44 + (i - 1) * 44)
            i += 1
        Loop

        myowner.o_stoarage2.set_byte(0, 8 * 2 + 1, cbox_internruf_anzahl.SelectedIndex, True)
    End Sub

    ''' <summary>
    ''' Same scheme again; blocks start after 32 earlier blocks at 40 + 32 * 44 = 1448, and the
    ''' count goes to byte 18.
    ''' </summary>
    Private Sub cbox_steuerung_anzahl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_steuerung_anzahl.SelectedIndexChanged
        Dim i As Short = 1
        Do While i <= 16
            Dim o_this_data As TKISV_Steuerung_data_field = CType(Tab_Steuerfunktionen.Controls("TkisV_Steuerung_data_field" & i), TKISV_Steuerung_data_field)
            If cbox_steuerung_anzahl.SelectedIndex >= i Then
                o_this_data.Visible = True
            Else
                o_this_data.Visible = False
            End If

            If i > 4 Or (i = 4 And cbox_steuerung_anzahl.SelectedIndex > 4) Then
                o_this_data.set_einzeilig()
            Else
                o_this_data.reset_einzeilig()
            End If

            o_this_data.init(myowner.o_stoarage2, 5 * 8 + 32 * 44 + (i - 1) * 44)
            i += 1
        Loop

        myowner.o_stoarage2.set_byte(0, 8 * 2 + 2, cbox_steuerung_anzahl.SelectedIndex, True)
    End Sub

    ''' <summary>
    ''' Only four fields, TkisV_Rufumleitung_data_field1 to 4, typed as TKISV_Internruf_data_field
    ''' and without the set_einzeilig step; blocks start at 40 + 48 * 44 = 2152 and the count goes
    ''' to byte 19, which the Load handler caps at 4.
    ''' </summary>
    Private Sub cbox_rufumleitung_anzahl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_rufumleitung_anzahl.SelectedIndexChanged
        Dim i As Short = 1
        Do While i <= 4
            Dim o_this_data As TKISV_Internruf_data_field = CType(Tab_Rufumleitungen.Controls("TkisV_Rufumleitung_data_field" & i), TKISV_Internruf_data_field)
            If cbox_rufumleitung_anzahl.SelectedIndex >= i Then
                o_this_data.Visible = True
            Else
                o_this_data.Visible = False
            End If

            o_this_data.init(myowner.o_stoarage2, 5 * 8 + 48 * 44 + (i - 1) * 44)
            i += 1
        Loop

        myowner.o_stoarage2.set_byte(0, 8 * 2 + 3, cbox_rufumleitung_anzahl.SelectedIndex, True)
    End Sub


#End Region

    ''' <summary>
    ''' Sets bit 0 of byte 15 of o_stoarage. With a video configuration, cb_menu_etagentueroeffnung
    ''' is enabled only while this box is checked; unchecking also clears that box, whose own
    ''' handler then clears bit 7 of byte 11 of o_stoarage2, and writes 0 to byte 17 of o_stoarage.
    ''' </summary>
    Private Sub cb_etagen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_etagen.CheckedChanged
        myowner.o_stoarage.set_bit(0, 3 * 5, 0, cb_etagen.Checked)

        If mytkis.videokonfiguration Then
            cb_menu_etagentueroeffnung.Enabled = cb_etagen.Checked

            If Not cb_etagen.Checked Then
                cb_menu_etagentueroeffnung.Checked = False
                myowner.o_stoarage.set_byte(0, 17, 0, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Bit 0 of byte 19 of o_stoarage; the checkbox is only made visible for fw_version 516 or
    ''' later.
    ''' </summary>
    Private Sub cb_syncLaeutewerk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_syncLaeutewerk.CheckedChanged
        myowner.o_stoarage.set_bit(0, 19, 0, cb_syncLaeutewerk.Checked)
    End Sub

#End Region

    ''' <summary>
    ''' Button used by draw_is: a square 30 units times mywindow.f with one rounded corner picked by
    ''' position, 0 top-left, 1 top-right, 2 bottom-left, 3 bottom-right, so the four buttons laid
    ''' out in two rows of two form one block with rounded outer corners.
    ''' </summary>
    Public Class istaste
        Inherits e60taste

        Private position As Short
        Private g As Drawing.Graphics

        Public Sub New(ByVal s_name As String, ByVal l_x As Short, ByVal l_y As Short, ByVal l_f As Short, ByVal l_i_byte As Byte, ByVal l_position As Short, ByVal l_mywindow As dialog_e60)
            MyBase.New(s_name, l_x, l_y, l_f, l_i_byte, l_mywindow)
            Me.Height = mywindow.f * 30
            Me.Width = mywindow.f * 30
            ' The Graphics is created once here and reused by every drawme call instead of the one
            ' in the PaintEventArgs.
            g = CreateGraphics()

            position = l_position
        End Sub

        ''' <summary>
        ''' Repaints the whole button: white background, a 29 by 29 face in DarkGray while isclicked
        ''' and LightGray otherwise, a black border, then for the position a white 8 by 8 corner
        ''' patch covered by a quarter pie and arc of diameter 16 that round that corner. A position
        ''' outside 0 to 3 leaves all corners square.
        ''' </summary>
        Public Overrides Sub drawme(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

            Dim watdamanehmen As Brush

            If isclicked Then
                watdamanehmen = Brushes.DarkGray

            Else
                watdamanehmen = Brushes.LightGray
            End If

            g.Clear(Color.White)
            g.FillRectangle(watdamanehmen, 0, 0, mywindow.f * 29, mywindow.f * 29)

            g.DrawRectangle(Pens.Black, 0, 0, mywindow.f * 29, mywindow.f * 29)

            Select Case position
                Case 0
                    g.FillRectangle(Brushes.White, 0, 0, mywindow.f * 8, mywindow.f * 8)
                    g.FillPie(watdamanehmen, 0, 0, mywindow.f * 16, mywindow.f * 16, 180, 90)
                    g.DrawArc(Pens.Black, 0, 0, mywindow.f * 16, mywindow.f * 16, 180, 90)
                Case 1
                    g.FillRectangle(Brushes.White, mywindow.f * 22, 0, mywindow.f * 8, mywindow.f * 8)
                    g.FillPie(watdamanehmen, mywindow.f * 13, 0, mywindow.f * 16, mywindow.f * 16, 270, 90)
                    g.DrawArc(Pens.Black, mywindow.f * 13, 0, mywindow.f * 16, mywindow.f * 16, 270, 90)
                Case 2
                    g.FillRectangle(Brushes.White, 0, mywindow.f * 22, mywindow.f * 8, mywindow.f * 8)
                    g.FillPie(watdamanehmen, 0, mywindow.f * 13, mywindow.f * 16, mywindow.f * 16, 90, 90)
                    g.DrawArc(Pens.Black, 0, mywindow.f * 13, mywindow.f * 16, mywindow.f * 16, 90, 90)
                Case 3
                    g.FillRectangle(Brushes.White, mywindow.f * 22, mywindow.f * 22, mywindow.f * 8, mywindow.f * 8)
                    g.FillPie(watdamanehmen, mywindow.f * 13, mywindow.f * 13, mywindow.f * 16, mywindow.f * 16, 0, 90)
                    g.DrawArc(Pens.Black, mywindow.f * 13, mywindow.f * 13, mywindow.f * 16, mywindow.f * 16, 0, 90)
            End Select
        End Sub

    End Class
End Class
