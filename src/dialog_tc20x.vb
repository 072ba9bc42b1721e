' Edits the settings of one tc20x device, which are stored as bit fields in myowner.o_stoarage,
' and draws a front view of the device with clickable keys. Load reads each field into a control
' and sets Status and resistent around that work, because setting a control raises its change
' handler, which writes the value straight back with set_bits or set_bit. After loading, every
' handler writes its field as soon as the user changes a control. The nested tctaste controls read
' kennung and the storage to choose their tooltips and click actions. Option Compare Text makes
' the string comparisons on key names ignore case.
Option Compare Text

Public Class dialog_tc20x
    ''' <summary>
    ''' Device object whose storage, name and texts this dialog edits; the FormClosed handler clears
    ''' its is_visible flag.
    ''' </summary>
    Public myowner As tc20x
    ''' <summary>
    ''' Gray outline pen shared by draw_tc20x and the symbol helpers it calls.
    ''' </summary>
    Public mypen As New Pen(Brushes.Gray, 1)
    ''' <summary>
    ''' Type code read in Load. The values 0, 2 and 10 are handled; it decides which controls are
    ''' visible, how the panel is drawn and what the nested keys do.
    ''' </summary>
    Dim kennung As Short
    ''' <summary>
    ''' Holds the six tctaste keys. They are created on the first draw only, so later repaints do
    ''' not add more keys.
    ''' </summary>
    Dim tctasten As New Collection
    ''' <summary>
    ''' Shadows Form.Scale. It is the factor from drawing units to pixels, so the 90×170 housing
    ''' becomes 162×306 pixels.
    ''' </summary>
    Public Shadows Scale As Single = 1.8

    Private Sub dialog_tc20x_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub dialog_tc20x_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each caption comes from set_string, using a numeric key and a German default text.
        cb_etagen.Text = set_string(122, "Etagentüröffnerfunktion") 'Etagentüröffnerfunktion
        cb_progsperre.Text = set_string(63, "Programmiersperre")  'Programmiersperre
        cb_ruftonsperre.Text = set_string(153, "Sperrung Ruftoneinstellung") 'Sperrung Ruftoneinstellung
        gruppe_ttn.Text = set_string(941, "Alarmgruppe editieren") 'Alarmgruppe editieren
        l_gruppe1.Text = set_string(782, "Gruppe I") 'Gruppe I
        l_gruppe2.Text = set_string(781, "Gruppe II") 'Gruppe II
        l_gruppe3.Text = set_string(780, "Gruppe III") 'Gruppe III
        L_parallel.Text = set_string(137, "Parallele Seriennummer:") 'Parallele Seriennummer:
        l_typ.Text = set_string(219, "unbekannter Typ") 'unbekannter Typ
        Label1.Text = set_string(111, "Bezeichnung:")  'Bezeichnung:
        Label2.Text = set_string(221, "AS = 0") 'AS = 0
        Label3.Text = set_string(166, "AS > 0") 'AS > 0
        Label4.Text = set_string(56, "Internruf") 'Internruf
        Label5.Text = set_string(58, "Etagenruf") 'Etagenruf
        Label6.Text = set_string(110, "Bemerkung:") 'Bemerkung:
        Label8.Text = set_string(1096, "Klicken Sie auf die zu programmierende Taste!!") 'Klicken Sie auf die zu programmierende Taste!!
        Ruftonauswahl.Text = set_string(112, "Ruftonauswahl") 'Ruftonauswahl


        ' Status is saved here and restored after drawing, because the control assignments below
        ' raise handlers that write to the storage.
        Dim BACK As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True
        cbox_asruf.LoadStandardTones()
        cbox_as2ruf.LoadStandardTones()
        ' The AS>0 list gets one more entry after the standard tones. The code treats index 13 as
        ' that entry.
        cbox_as2ruf.Items.Add(set_string(117, "wie AS=0")) 'wie AS=0
        cbox_intruf.LoadStandardTones()
        cbox_ertruf.LoadStandardTones()
        ' Three single flags: bits 0, 5 and 6 of byte 15.
        cb_etagen.Checked = myowner.o_stoarage.get_bit(0, 15, 0)
        cb_ruftonsperre.Checked = myowner.o_stoarage.get_bit(0, 15, 5)
        cb_progsperre.Checked = myowner.o_stoarage.get_bit(0, 15, 6)

        ' Four-bit type field read as a binary string and converted. Any code other than 0, 2 or
        ' 10 leaves l_typ showing the unknown-type caption.
        kennung = Bin2Dec(myowner.o_stoarage.get_bits(0, "0", 7, 4))
        Select Case kennung
            ' TC2000 has no AS>0 tone or option check boxes, so those controls are hidden.
            Case 0
                l_typ.Text = "TC2000"
                myowner.s_name = "TC2000:"
                cbox_as2ruf.Visible = False
                Label3.Visible = False
                lautspr2.Visible = False
                cb_etagen.Visible = False
                cb_progsperre.Visible = False
                cb_ruftonsperre.Visible = False
            Case 2
                l_typ.Text = "TC20P"
                myowner.s_name = "TC20P:"
            Case 10
                l_typ.Text = "TC20F"
                myowner.s_name = "TC20F:"
        End Select
        ' Each tone is a 4-bit field ("3", "6", "9", "12" at 7). The matching SelectedIndexChanged
        ' handler writes the same field back.
        cbox_asruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, "3", 7, 4))
        cbox_intruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, "6", 7, 4))
        cbox_ertruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, "9", 7, 4))
        Dim tmp As Short = Bin2Dec(myowner.o_stoarage.get_bits(0, "12", 7, 4))
        ' The stored value 15 (1111) stands for the "wie AS=0" entry at index 13.
        ' cbox_as2ruf_SelectedIndexChanged does the reverse mapping.
        If tmp = 15 Then
            cbox_as2ruf.SelectedIndex = 13
        Else
            cbox_as2ruf.SelectedIndex = tmp
        End If
        ' Parallel serial number is a 20-bit field, so it ranges from 0 to 1048575.
        sn_parallel.Text = Bin2Dec(myowner.o_stoarage.get_bits(0, "9", 3, 20))

        ' Only type 10 has alarm groups. Each group is a 6-bit value from 0 to 63, matching the
        ' init range.
        If kennung = 10 Then
            gruppe_ttn.Visible = True
            cb_gruppe1.init(0, 63, "", -1, False)
            cb_gruppe1.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, "7", 5, 6))
            cb_gruppe2.init(0, 63, "", -1, False)
            cb_gruppe2.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, "8", 5, 6))
            cb_gruppe3.init(0, 63, "", -1, False)
            ' Group 3 is split across two fields: the high 2 bits come from "7" at 7 and the low 4
            ' bits from "6" at 3. The binary strings are joined before conversion, so "10" &
            ' "0011" gives 100011 = 35.
            cb_gruppe3.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, "7", 7, 2) + myowner.o_stoarage.get_bits(0, "6", 3, 4))
        Else
            gruppe_ttn.Visible = False
        End If

        ' Drawing creates the keys, whose tooltips read kennung and the storage, so kennung must
        ' already be set here.
        draw_tc20x()
        anpassen()
        myowner.o_stoarage.Status = BACK
        myowner.o_stoarage.resistent = False
        ' Refreshes the main tree, which shows s_name as set by the type switch above.
        form_main.UpdateTree(False)

        ' Eigenschaften
        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung
    End Sub

    ''' <summary>
    ''' Draws on Panel1 with CreateGraphics and is called from Load and from every Paint. The
    ''' housing is 90×170 units, with key columns at 19 and 71 units and 18 grille lines from 10 to
    ''' 95 units in steps of 5.
    ''' </summary>
    Private Sub draw_tc20x()
        Panel1.Width = 300
        Panel1.Height = 400
        Dim g As Graphics = Panel1.CreateGraphics
        g.Clear(Me.BackColor)
        g.FillRectangle(Brushes.White, 0.0!, 0.0!, Scale * 90.0!, Scale * 170.0!)
        g.DrawRectangle(mypen, 0.0!, 0.0!, Scale * 90.0!, Scale * 170.0!)

        g.DrawLine(mypen, Scale * 19.0!, 0.0!, Scale * 19.0!, Scale * 170.0!)
        g.DrawLine(mypen, Scale * 71.0!, 0.0!, Scale * 71.0!, Scale * 170.0!)
        Dim i As Short
        For i = 0 To 17
            g.DrawLine(mypen, Scale * 19.0!, Scale * (10 + i * 5), Scale * 71.0!, Scale * (10 + i * 5))
        Next

        If tctasten.Count = 0 Then
            For i = 0 To 2
                ' Left keys start at x=19 and right keys at x=54. Each is 17 units wide, so the
                ' right keys end at the 71-unit line. Rows are at 120, 132 and 144 units.
                Dim myoneleft As New tctaste(i + 1 & set_string(317, ". Taste links"), Scale * (19.0!), Scale * (120 + i * 12), Scale, 0, Me) 'tastenende in raster eingeordnet
                Dim myoneright As New tctaste(i + 1 & set_string(318, ". Taste rechts"), Scale * (54.0!), Scale * (120 + i * 12), Scale, 0, Me)
                tctasten.Add(myoneleft)
                tctasten.Add(myoneright)
            Next
        End If

        ' Two lines per row, at 120+12i and 125+12i, frame the 5-unit-high keys.
        For i = 0 To 2
            g.DrawLine(mypen, Scale * 19.0!, Scale * (120 + i * 12), Scale * 71.0!, Scale * (120 + i * 12))
            g.DrawLine(mypen, Scale * 19.0!, Scale * (125 + i * 12), Scale * 71.0!, Scale * (125 + i * 12))
        Next
        ' TC20P and TC20F show numbers beside the left keys. TC2000 repeats the light, key and
        ' speaker symbols on the left as well.
        Select Case kennung
            Case 2, 10
                'bei TC20F und TC20P
                g.DrawString("1", Me.Font, Brushes.Gray, Scale * 9.0!, Scale * 120.0!)
                g.DrawString("2", Me.Font, Brushes.Gray, Scale * 9.0!, Scale * 132.0!)
                g.DrawString("3", Me.Font, Brushes.Gray, Scale * 9.0!, Scale * 144.0!)
            Case 0
                Lichtsymbol(g, 9, 135, Me.Scale, mypen)
                Schluesselsymbol(g, 9, 122, Me.Scale, mypen)
                Lautsprechersymbol(g, 10, 146, Me.Scale, mypen)
        End Select
        Lichtsymbol(g, 78, 135, Me.Scale, mypen)
        Schluesselsymbol(g, 78, 122, Me.Scale, mypen)
        Lautsprechersymbol(g, 79, 146, Me.Scale, mypen)
        g.Dispose()
    End Sub
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        draw_tc20x()
    End Sub
    ''' <summary>
    ''' Bit 3 of byte 13 disables the parallel serial field. This method is public, so other code
    ''' can call it after changing that bit.
    ''' </summary>
    Public Sub anpassen()
        sn_parallel.Enabled = Not myowner.o_stoarage.get_bit(0, 13, 3)
        L_parallel.Enabled = Not myowner.o_stoarage.get_bit(0, 13, 3)
    End Sub

    ''' <summary>
    ''' Each tone handler writes SelectedIndex as binary into the same 4-bit field that Load read.
    ''' </summary>
    Private Sub cbox_ertruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_ertruf.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, "9", 7, Dec2Bin(cbox_ertruf.SelectedIndex), 4)
    End Sub

    Private Sub cbox_intruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_intruf.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, "6", 7, Dec2Bin(cbox_intruf.SelectedIndex), 4)
    End Sub

    Private Sub cbox_as2ruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_as2ruf.SelectedIndexChanged
        ' Index 13 ("wie AS=0") is stored as 1111, not as 13 (1101).
        If cbox_as2ruf.SelectedIndex = 13 Then
            myowner.o_stoarage.set_bits(0, "12", 7, "1111", 4)
        Else
            myowner.o_stoarage.set_bits(0, "12", 7, Dec2Bin(cbox_as2ruf.SelectedIndex), 4)
        End If
    End Sub

    Private Sub cbox_asruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_asruf.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, "3", 7, Dec2Bin(cbox_asruf.SelectedIndex), 4)
    End Sub

    ''' <summary>
    ''' Runs on both Leave and TextChanged. Empty text becomes "0", which raises TextChanged again
    ''' and stores 0. Text that does not parse returns without writing anything.
    ''' </summary>
    Private Sub sn_parallel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sn_parallel.Leave, sn_parallel.TextChanged
        If sn_parallel.Text = "" Then sn_parallel.Text = "0"
        Dim sn As Integer
        If Not Integer.TryParse(sn_parallel.Text, sn) Then Exit Sub
        myowner.o_stoarage.set_bits(0, "9", 3, Dec2Bin(sn), 20)
    End Sub

    ''' <summary>
    ''' Each speaker button plays the tone currently selected in its combo box.
    ''' </summary>
    Private Sub lautspr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lautspr1.Click
        cbox_asruf.Play()
    End Sub

    Private Sub lautspr2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lautspr2.Click
        cbox_as2ruf.Play()
    End Sub

    Private Sub lautspr3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lautspr3.Click
        cbox_intruf.Play()
    End Sub

    Private Sub lautspr4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lautspr4.Click
        cbox_ertruf.Play()
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on Leave. It stores the name and refreshes the tree once the
    ''' user leaves the box, not on each keystroke.
    ''' </summary>
    Private Sub tb_bezeichnung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    ''' <summary>
    ''' Runs on every change, so the remark is stored per keystroke.
    ''' </summary>
    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    ''' <summary>
    ''' Each check box writes its own bit, at the same positions Load read.
    ''' </summary>
    Private Sub cb_etagen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_etagen.CheckedChanged
        myowner.o_stoarage.set_bit(0, 15, 0, cb_etagen.Checked)
    End Sub

    Private Sub cb_ruftonsperre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ruftonsperre.CheckedChanged
        myowner.o_stoarage.set_bit(0, 15, 5, cb_ruftonsperre.Checked)
    End Sub

    Private Sub cb_progsperre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_progsperre.CheckedChanged
        myowner.o_stoarage.set_bit(0, 15, 6, cb_progsperre.Checked)
    End Sub

    ''' <summary>
    ''' Groups 1 and 2 are 6-bit fields at "7" and "8", position 5.
    ''' </summary>
    Private Sub cb_gruppe1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_gruppe1.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, "7", 5, Dec2Bin(cb_gruppe1.SelectedIndex), 6)
    End Sub

    Private Sub cb_gruppe2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_gruppe2.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, "8", 5, Dec2Bin(cb_gruppe2.SelectedIndex), 6)
    End Sub

    Private Sub cb_gruppe3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_gruppe3.SelectedIndexChanged
        ' The index is padded to 6 binary digits. The last 4 go to "6" at 3 and the first 2 to "7"
        ' at 7. For example, 35 → "100011" → "0011" and "10", which is the reverse of the Load
        ' read.
        Dim tmp As String = Modul_OBDAVIO.Right("000000" & Dec2Bin(cb_gruppe3.SelectedIndex), 6)
        myowner.o_stoarage.set_bits(0, "6", 3, tmp.Substring(2), 4)
        myowner.o_stoarage.set_bits(0, "7", 7, tmp.Substring(0, 2), 2)
    End Sub

    ''' <summary>
    ''' When the field is enabled again, its text is reloaded from the storage.
    ''' </summary>
    Private Sub sn_parallel_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sn_parallel.EnabledChanged
        If sn_parallel.Enabled Then sn_parallel.Text = Bin2Dec(myowner.o_stoarage.get_bits(0, "9", 3, 20))
    End Sub

    ''' <summary>
    ''' One clickable key drawn on Panel1. Its position and size are in pixels already multiplied by
    ''' Scale.
    ''' </summary>
    Public Class tctaste
        Inherits Control
        Dim g As Graphics
        Public XPosition As Short
        Public YPosition As Short
        ''' <summary>
        ''' draw_tc20x always passes 0 here.
        ''' </summary>
        Public i_byte As Short 'soll die nummer des bytes enthalten
        Public myname As String = ""
        Dim mywindow As dialog_tc20x
        Private toolTip1 As New ToolTip

        ''' <summary>
        ''' The key adds itself to Panel1, keeps a Graphics object for its lifetime and sets its
        ''' tooltip once. The tooltip text reflects the storage at the moment the key is created.
        ''' </summary>
        Sub New(ByVal s_name As String, ByVal l_x As Short, ByVal l_y As Short, ByVal l_f As Single, ByVal l_i_byte As Short, ByVal l_mywindow As dialog_tc20x)
            Me.XPosition = l_x
            Me.YPosition = l_y
            Me.i_byte = l_i_byte
            Me.mywindow = l_mywindow
            Me.myname = s_name
            Me.Top = YPosition
            Me.Left = XPosition

            'automatische ermittlung wo die taste grafisch gezeichnet werden muss
            Me.Height = mywindow.Scale * 5.0!
            Me.Width = mywindow.Scale * 17.0!
            Me.Cursor = Cursors.Hand

            mywindow.Panel1.Controls.Add(Me)

            ' This Graphics is used by both myClick and drawme, and is released in Dispose.
            g = CreateGraphics()
            addtooltip()
            mywindow.Panel1.Controls.Add(Me)
            AddHandler Paint, AddressOf drawme
            AddHandler Click, AddressOf myClick
        End Sub

        ''' <summary>
        ''' The tastendialog flag blocks clicks while a key dialog is open. The gray fill shows the
        ''' press, and Refresh repaints the normal face. On TC2000 every key only shows its fixed
        ''' function. On TC20P and TC20F the right keys, and the second left key on TC20F, are
        ''' fixed; the other left keys open dialog_tc_taste without blocking, owned by this window.
        ''' </summary>
        Private Sub myClick(ByVal sender As Object, ByVal e As System.EventArgs)
            If form_main.tastendialog = True Then Exit Sub
            g.FillRectangle(Brushes.Gray, 0, 0, mywindow.Scale * 17.0!, mywindow.Scale * 5.0!)
            Select Case mywindow.kennung
                Case 0 'TC2000
                    Select Case myname
                        ' The names built in draw_tc20x from keys 317 and 318 must equal these
                        ' set_string texts, otherwise no case matches.
                        Case set_string(319, "1. Taste rechts"), set_string(323, "1. Taste links") '1.taste rechts
                            MessageBox.Show(set_string(322, "Türöffnertaste"))
                        Case set_string(321, "2. Taste rechts"), set_string(395, "2. Taste links") '2.taste rechts
                            MessageBox.Show(set_string(399, "Lichtschaltfunktion")) 'lichtschaltfunktion
                        Case set_string(400, "3. Taste rechts"), set_string(396, "3. Taste links") ' 3 tast rechts
                            MessageBox.Show(set_string(320, "Sprechentaste")) 'sprechenfunktion
                    End Select
                    Me.Refresh()
                Case 2, 10 'TC20P
                    If myname = set_string(319, "1. Taste rechts") Then
                        MessageBox.Show(set_string(322, "Türöffnertaste"))
                        Me.Refresh()
                    ElseIf myname = set_string(321, "2. Taste rechts") Then
                        MessageBox.Show(set_string(399, "Lichtschaltfunktion"))
                        Me.Refresh()
                    ElseIf myname = set_string(400, "3. Taste rechts") Then
                        MessageBox.Show(set_string(320, "Sprechentaste"))
                        Me.Refresh()
                    Else
                        If mywindow.kennung = 10 And myname = set_string(395, "2. Taste links") Then
                            MessageBox.Show(set_string(832, "Steuerfunktion 9"))
                            Me.Refresh()
                        Else

                            ' The flag is set before the dialog opens. No Refresh is done on this
                            ' path, so the gray fill stays until the next repaint.
                            form_main.tastendialog = True
                            Dim myform As New dialog_tc_taste(Me)
                            myform.Text = myname
                            myform.myowner = mywindow
                            myform.StartPosition = FormStartPosition.CenterScreen
                            myform.Show(mywindow)
                        End If
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' Chooses the tooltip from kennung and the key name. For configurable left keys, it reads
        ''' the key's mode bits from the storage.
        ''' </summary>
        Public Sub addtooltip() 'setzt den richtigen tooltip popup
            Select Case mywindow.kennung
                Case 0 'TC2000
                    Select Case myname
                        Case set_string(319, "1. Taste rechts"), set_string(323, "1. Taste links")
                            toolTip1.SetToolTip(Me, set_string(322, "Türöffnertaste"))  '1.taste rechts
                        Case set_string(321, "2. Taste rechts"), set_string(395, "2. Taste links")
                            toolTip1.SetToolTip(Me, set_string(399, "Lichtschaltfunktion"))  '2.taste rechts
                        Case set_string(400, "3. Taste rechts"), set_string(396, "3. Taste links")
                            toolTip1.SetToolTip(Me, set_string(320, "Sprechentaste")) ' 3 tast rechts
                    End Select
                Case 2, 10
                    Select Case myname 'taste alleine ohne schlüssel und lichtfunktion
                        Case set_string(319, "1. Taste rechts")
                            toolTip1.SetToolTip(Me, set_string(322, "Türöffnertaste"))  '1.taste rechts
                        Case set_string(321, "2. Taste rechts")
                            toolTip1.SetToolTip(Me, set_string(399, "Lichtschaltfunktion"))  '2.taste rechts
                        Case set_string(400, "3. Taste rechts")
                            toolTip1.SetToolTip(Me, set_string(320, "Sprechentaste")) ' 3 tast rechts
                        Case set_string(323, "1. Taste links")
                            ' First left key: a 2-bit mode from "13" at 5. Modes 2 and 3 append
                            ' the 20-bit serial number stored at "3", position 3.
                            Select Case Bin2Dec(mywindow.myowner.o_stoarage.get_bits(0, "13", 5, 2))
                                Case 0
                                    toolTip1.SetToolTip(Me, set_string(52, "Steuerfunktion")) 'steuerfunktion
                                Case 1
                                    toolTip1.SetToolTip(Me, set_string(135, "Türmatik")) 'Türmatik
                                Case 2
                                    toolTip1.SetToolTip(Me, set_string(326, "Rufumleitung SN: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(0, "3", 3, 20)))
                                Case 3
                                    toolTip1.SetToolTip(Me, set_string(327, "Internruf SN: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(0, "3", 3, 20)))
                            End Select
                        Case set_string(395, "2. Taste links")
                            ' Second left key: on TC20P a single bit at "13", position 2 chooses
                            ' between control and intercom with the serial at "6"; on TC20F it is
                            ' always the control function.
                            Select Case mywindow.kennung
                                Case 2
                                    Select Case Bin2Dec(mywindow.myowner.o_stoarage.get_bits(0, "13", 2, 1))
                                        Case 0
                                            toolTip1.SetToolTip(Me, set_string(52, "Steuerfunktion"))
                                        Case 1
                                            toolTip1.SetToolTip(Me, set_string(327, "Internruf SN: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(0, "6", 3, 20)))
                                    End Select
                                Case 10
                                    toolTip1.SetToolTip(Me, set_string(52, "Steuerfunktion"))
                            End Select
                            'beim TC20F kann man nur die steuerfunktion einstellen
                        Case set_string(396, "3. Taste links")
                            ' Third left key: a single bit at "13", position 3 chooses between
                            ' control and intercom with the serial at "9".
                            Select Case Bin2Dec(mywindow.myowner.o_stoarage.get_bits(0, "13", 3, 1))
                                Case 0
                                    toolTip1.SetToolTip(Me, set_string(52, "Steuerfunktion"))
                                Case 1
                                    toolTip1.SetToolTip(Me, set_string(327, "Internruf SN: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(0, "9", 3, 20)))
                            End Select

                    End Select
            End Select
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso g IsNot Nothing Then g.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>
        ''' Paints through the stored Graphics rather than e.Graphics, and fills a light gray face
        ''' with a black border.
        ''' </summary>
        Public Sub drawme(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
            g.Clear(Color.White)

            g.FillRectangle(Brushes.LightGray, 0, 0, mywindow.Scale * 17.0!, mywindow.Scale * 5.0!)
            g.DrawRectangle(Pens.Black, 0, 0, mywindow.Scale * 17.0!, mywindow.Scale * 5.0!)
        End Sub

    End Class

End Class
