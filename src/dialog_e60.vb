Option Compare Text

''' <summary>
''' ISW42x0/TKISA indoor station (EepromDevice) and base of dialog_belsavex_is (TKIS/TKISV), which
''' has no designer of its own: every control either window uses comes from this one. Ring tones
''' are 4-bit fields from bit 7 of bytes 3, 6, 9 and 12, byte 15 holds the floor door (bit 0) and
''' the sender (bit 5), byte 2 the limit video AS.
''' </summary>
Public Class dialog_e60

    ''' <summary>
    ''' The device this window edits; set before the window loads.
    ''' </summary>
    Public myowner As EepromDevice
    ''' <summary>
    ''' Scale factor for the sketch: at 2 the 80 by 150 housing is drawn 160 by 300 pixels, and
    ''' every key position and size is multiplied by it.
    ''' </summary>
    Public f As Short = 2
    ''' <summary>
    ''' The sketch's keys; filled on the first draw_is only, so later repaints do not add them
    ''' again.
    ''' </summary>
    Public e60tasten As New Collection

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' A subclass that overrides these handlers wires them with its own Handles clause; wiring
        ' them here as well would run its body twice per event.
        If Me.GetType() Is GetType(dialog_e60) Then
            AddHandler Load, AddressOf dialog_e60_Load
            AddHandler cbox_as2ruf.SelectedIndexChanged, AddressOf cbox_as2ruf_SelectedIndexChanged
        End If

        ' Datenfelder der Videokonfiguration; dialog_belsavex_is findet sie über ihren Namen.
        For i As Integer = 1 To 16
            ' Sixteen rows each of video stations, internal calls and control functions, and four
            ' of call forwarding, named with their number.
            Datenfeld(Tab_Videostationen, New TKISV_Video_data_field, "data_video_" & i, i)
            Datenfeld(Tab_Internrufe, New TKISV_Internruf_data_field, "TkisV_Internruf_data_field" & i, i)
            Datenfeld(Tab_Steuerfunktionen, New TKISV_Steuerung_data_field, "TkisV_Steuerung_data_field" & i, i)
            If i <= 4 Then Datenfeld(Tab_Rufumleitungen, New TKISV_Internruf_data_field, "TkisV_Rufumleitung_data_field" & i, i)
        Next
    End Sub

    Private Sub Datenfeld(ByVal seite As TabPage, ByVal feld As UserControl, ByVal name As String, ByVal nummer As Integer)
        feld.Name = name
        ' Rows are 38 apart from y 65: row 1 at 65, row 16 at 65 + 15 * 38 = 635.
        feld.Location = New Point(12, 65 + (nummer - 1) * 38)
        feld.Visible = False
        seite.Controls.Add(feld)
    End Sub

    Private Sub dialog_e60_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Marks the device's window as no longer shown.
        myowner.is_visible = False
    End Sub

    ''' <summary>
    ''' With frombase False (called by a subclass) the tabs and controls stay as they are and the
    ''' storage stays resistent; the subclass finishes the load.
    ''' </summary>
    Protected Overridable Sub dialog_e60_Load(ByVal sender As Object, ByVal e As System.EventArgs, Optional ByVal frombase As Boolean = True)
        Tab_Allgemein.Text = set_string(913, "Allgemein")
        Tab_VideoAllgemein.Text = set_string(2603, "Video allgemein")
        Tab_Videostationen.Text = set_string(2604, "Videostationen")
        Tab_Internrufe.Text = set_string(1147, "Internrufe")
        Tab_Steuerfunktionen.Text = set_string(2605, "Steuerfunktionen")
        Tab_Rufumleitungen.Text = set_string(2606, "Rufumleitungen")
        Label1.Text = set_string(111, "Bezeichnung:")
        l_modell.Text = set_string(896, "Type:")
        cb_etagen.Text = set_string(122, "Etagentüröffnerfunktion")
        cb_absender.Text = set_string(2600, "Absender")
        cb_betriebsled.Text = set_string(2601, "Betriebs-LED")
        label_rufton.Text = set_string(863, "Ruftonlautstärke:")
        label_gespraech.Text = set_string(864, "Gesprächslautstärke:")
        label_wiedergabe.Text = set_string(2602, "Wiedergabelautstärke:")
        Ruftonauswahl.Text = set_string(112, "Ruftonauswahl")
        Label2.Text = set_string(221, "AS = 0")
        Label3.Text = set_string(166, "AS > 0")
        Label4.Text = set_string(56, "Internruf")
        Label5.Text = set_string(58, "Etagenruf")
        Label6.Text = set_string(110, "Bemerkung:")
        Label8.Text = set_string(1096, "Klicken Sie auf die zu programmierende Taste!!")
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        ' Each loudspeaker panel carries the tone box it plays; lautspr_Click casts the Tag back
        ' to rufton_cb.
        lautspr1.Tag = cbox_asruf
        lautspr2.Tag = cbox_as2ruf
        lautspr3.Tag = cbox_intruf
        lautspr4.Tag = cbox_ertruf

        ' Setting the boxes below fires their change handlers, which write the same bits back; the
        ' status is saved here and restored after loading, with resistent True meanwhile.
        Dim oldstatus As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True

        cbox_asruf.LoadStandardTones()
        cbox_as2ruf.LoadStandardTones()
        cbox_as2ruf.Items.Add(set_string(117, "wie AS=0"))
        cbox_intruf.LoadStandardTones()
        cbox_ertruf.LoadStandardTones()
        ' Each tone is a 4-bit field of side 0 read from bit 7 of its byte, giving an index 0 to
        ' 15.
        cbox_asruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 3, 7, 4))
        cbox_intruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 6, 7, 4))
        cbox_ertruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 9, 7, 4))
        ' In the standard list "wie AS=0" is index 13 and stored as 15; the belsavex list of a
        ' subclass stores its index as it is.
        Dim as2ruf As Short = Bin2Dec(myowner.o_stoarage.get_bits(0, 12, 7, 4))
        ' With the standard 14-entry list a stored 15 becomes index 13; with any other list the
        ' stored value is used unchanged.
        If as2ruf = 15 And cbox_as2ruf.Items.Count = 14 Then as2ruf = 13
        cbox_as2ruf.SelectedIndex = as2ruf

        cb_etagen.Checked = myowner.o_stoarage.get_bit(0, 15, 0)
        cb_absender.Checked = myowner.o_stoarage.get_bit(0, 15, 5)
        ' The limit is byte 2 itself; values above 63 are shown as 63.
        cbox_grenz_vas.SelectedIndex = Math.Min(myowner.o_stoarage.get_byte(0, 2), 63)

        init_cbox_is()
        ' The device name is stored as "model:"; the part before the colon selects the model, and
        ' that selection writes the name back with the colon.
        cbox_is_auswahl.SelectedItem = myowner.s_name.Split(":")(0)

        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung
        ' The first draw also creates the keys of the sketch.
        draw_is()

        ' Only a direct ISW42x0/TKISA load ends here; a subclass calls with frombase False and
        ' restores status and resistent itself.
        If frombase Then
            ' ISW42x0/TKISA has no video configuration.
            For Each seite As TabPage In New TabPage() {Tab_VideoAllgemein, Tab_Videostationen, Tab_Internrufe, Tab_Steuerfunktionen, Tab_Rufumleitungen}
                TabControl1.TabPages.Remove(seite)
            Next
            myowner.o_stoarage.Status = oldstatus
            myowner.o_stoarage.resistent = False
            form_main.UpdateTree(False)
        End If
    End Sub

    ''' <summary>
    ''' Housing of 80 by 150 units scaled by f, with two rows of two keys.
    ''' </summary>
    Protected Overridable Sub draw_is()
        ' The panel has a fixed size; at f = 2 the housing fills 160 by 300 of it and the 64-unit
        ' display frame sits at 16, 16, 128 pixels wide.
        Panel1.Width = 300
        Panel1.Height = 500
        ' Drawing goes straight onto the panel, which is why Panel1_Paint calls this on every
        ' repaint.
        Dim g As Graphics = Panel1.CreateGraphics
        g.Clear(Me.BackColor)
        g.FillRectangle(Brushes.White, 0, 0, f * 80, f * 150)
        g.DrawRectangle(Pens.Gray, 0, 0, f * 80, f * 150)
        g.DrawRectangle(Pens.Gray, f * 8, f * 8, f * 64, f * 64)

        If e60tasten.Count = 0 Then
            For i As Short = 0 To 1
                ' Keys are 30 units square at x 8 and 43, rows at y 80 and 112; at f = 2 the left
                ' keys start at (16, 160) and (16, 224). The title is the row number joined to the
                ' translated text.
                e60tasten.Add(New e60taste(i + 1 & set_string(317, ". Taste links"), f * 8, f * (80 + i * 32), f, 0, Me))
                e60tasten.Add(New e60taste(i + 1 & set_string(318, ". Taste rechts"), f * 43, f * (80 + i * 32), f, 0, Me))
            Next
        End If
        g.Dispose()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' Repaints only the housing; the keys are child controls that paint themselves.
        draw_is()
    End Sub

    ''' <summary>
    ''' The ISW42x0 models of dialog_add_device; the selected one becomes the device name.
    ''' </summary>
    Protected Overridable Sub init_cbox_is()
        ' Cleared first so a repeated call does not list the models twice.
        cbox_is_auswahl.Items.Clear()
        cbox_is_auswahl.Items.AddRange(New Object() {"TKISA514AW", "TKISA514AWW", "TKISA514AAL", "TKISA514ASW", "TKISA514ADW", "TKISA514ADWW", "TKISA514ADAL", "TKISA514ADSW"})
    End Sub

    Private Sub cbox_is_auswahl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_is_auswahl.SelectedIndexChanged
        ' Stored with the trailing colon that Load splits off again.
        myowner.s_name = cbox_is_auswahl.SelectedItem & ":"
        form_main.UpdateTree(False)
    End Sub

    Private Sub cbox_asruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_asruf.SelectedIndexChanged
        ' The selected index is written back as 4 bits from bit 7 of byte 3, the field Load read.
        myowner.o_stoarage.set_bits(0, 3, 7, Dec2Bin(cbox_asruf.SelectedIndex), 4)
    End Sub

    Private Sub cbox_intruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_intruf.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, 6, 7, Dec2Bin(cbox_intruf.SelectedIndex), 4)
    End Sub

    Private Sub cbox_ertruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_ertruf.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, 9, 7, Dec2Bin(cbox_ertruf.SelectedIndex), 4)
    End Sub

    Protected Overridable Sub cbox_as2ruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Index 13 is "wie AS=0" in the standard list and is stored as 15; a subclass with another
        ' list overrides this handler.
        If cbox_as2ruf.SelectedIndex = 13 Then
            myowner.o_stoarage.set_bits(0, 12, 7, "1111", 4)
        Else
            myowner.o_stoarage.set_bits(0, 12, 7, Dec2Bin(cbox_as2ruf.SelectedIndex), 4)
        End If
    End Sub

    Private Sub cb_etagen_e60_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_etagen.CheckedChanged
        ' Floor door opener is bit 0 of byte 15.
        myowner.o_stoarage.set_bit(0, 15, 0, cb_etagen.Checked)
    End Sub

    Private Sub cb_absender_e60_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_absender.CheckedChanged
        ' Sender is bit 5 of byte 15.
        myowner.o_stoarage.set_bit(0, 15, 5, cb_absender.Checked)
    End Sub

    Private Sub lautspr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lautspr1.Click, lautspr2.Click, lautspr3.Click, lautspr4.Click
        ' The Tag was set in Load to the tone box belonging to this loudspeaker.
        CType(CType(sender, Panel).Tag, rufton_cb).Play()
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        ' Written when the field is left, then the tree is refreshed so it shows the new name.
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    ''' <summary>
    ''' A key of the sketch. "1. Taste links" is the programmable key and opens dialog_e60_taste.
    ''' </summary>
    Public Class e60taste
        Inherits System.Windows.Forms.Control
        Implements Itcs_Control

        Protected mywindow As dialog_e60
        Public isclicked As Boolean
        Public myname As String
        Private toolTip1 As New ToolTip

        Public Sub New(ByVal s_name As String, ByVal l_x As Short, ByVal l_y As Short, ByVal l_f As Short, ByVal l_i_byte As Byte, ByVal l_mywindow As dialog_e60)
            myname = s_name
            mywindow = l_mywindow
            Left = l_x
            Top = l_y
            Width = l_f * 30
            Height = l_f * 30
            ' With Option Compare Text this comparison ignores case; only the programmable key
            ' gets the hand cursor.
            If myname = set_string(323, "1. Taste links") Then Cursor = Cursors.Hand
            mywindow.Panel1.Controls.Add(Me)
            addtooltip()
            AddHandler Paint, AddressOf drawme
            AddHandler Click, AddressOf myClick
        End Sub

        Private Sub myClick(ByVal sender As Object, ByVal e As System.EventArgs)
            ' form_main.tastendialog allows one key editor at a time across the program; clicks on
            ' the other keys are ignored.
            If form_main.tastendialog Or myname <> set_string(323, "1. Taste links") Then Exit Sub
            form_main.tastendialog = True
            ' The key is painted dark grey while its editor is open.
            isclicked = True
            Refresh()
            Dim myform As New dialog_e60_taste(Me)
            myform.myowner = mywindow
            myform.Text = myname
            ' Opened without blocking, owned by this window.
            myform.Show(mywindow)
        End Sub

        Public Overridable Sub drawme(ByVal sender As Object, ByVal e As PaintEventArgs)
            ' Width - 1 and Height - 1 keep the rectangle and outline inside the control.
            e.Graphics.FillRectangle(If(isclicked, Brushes.DarkGray, Brushes.LightGray), 0, 0, Width - 1, Height - 1)
            e.Graphics.DrawRectangle(Pens.Black, 0, 0, Width - 1, Height - 1)
        End Sub

        ''' <summary>
        ''' Same function list as dialog_e60_taste: 0 light, 1 control function, 2 automatic door
        ''' opener, 3 call forward, 4 internal call.
        ''' </summary>
        Public Sub addtooltip()
            ' Only the programmable key gets a tooltip.
            If myname <> set_string(323, "1. Taste links") Then Exit Sub
            Dim speicher As eeprom = mywindow.myowner.o_stoarage
            Dim funktion As Short
            ' For typ 2 the function is 3 bits from bit 2 of byte 14. Otherwise bit 2 of byte 13
            ' set means light (0), else the 2 bits from bit 5 plus 1 give 1 to 4, e.g. "10" gives
            ' 3, call forward.
            If mywindow.myowner.typ = 2 Then
                funktion = Bin2Dec(speicher.get_bits(0, 14, 2, 3))
            ElseIf speicher.get_bit(0, 13, 2) Then
                funktion = 0
            Else
                funktion = Bin2Dec(speicher.get_bits(0, 13, 5, 2)) + 1
            End If
            Dim sn As String = ""
            ' The 20-bit serial number from bit 3 of byte 3 is only read when typ is not 2; for
            ' typ 2 the call tooltips show no number.
            If mywindow.myowner.typ <> 2 Then sn = Bin2Dec(speicher.get_bits(0, 3, 3, 20))
            ' A function value of 5 to 7 matches no case and sets no tooltip.
            Select Case funktion
                Case 0 : toolTip1.SetToolTip(Me, set_string(880, "Lichtschalten"))
                Case 1 : toolTip1.SetToolTip(Me, set_string(52, "Steuerfunktion"))
                Case 2 : toolTip1.SetToolTip(Me, set_string(980, "Türöffnerautomatik"))
                Case 3 : toolTip1.SetToolTip(Me, set_string(326, "Rufumleitung SN: ") & sn)
                Case 4 : toolTip1.SetToolTip(Me, set_string(327, "Internruf SN: ") & sn)
            End Select
        End Sub

        Public Function printMe() As String Implements Itcs_Control.printMe
            ' With no tooltip set the result is just the name and a colon.
            Return myname & ": " & toolTip1.GetToolTip(Me)
        End Function
    End Class
End Class
