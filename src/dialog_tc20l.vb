' Edits the settings of one device through a form. Load unpacks bit fields from the owner's
' o_stoarage into the tone lists, alarm group lists and serial number boxes, and each change or
' Leave handler writes its field back with set_bits. Values move between the store and the
' controls as binary strings via Bin2Dec and Dec2Bin, and the last get_bits/set_bits argument is
' the field width. A scaled sketch of the device is drawn on Panel1 at load and on every Paint,
' and closing the form clears the owner's is_visible flag.
Option Compare Text

Public Class dialog_tc20l
	Public myowner As Tc20lDevice
	Public mypen As New Pen(Brushes.Gray, 1)
	''' <summary>
	''' Model code read from the four-bit field at (0, 0, 7) during Load.
	''' </summary>
	Private kennung As Int16
	''' <summary>
	''' Read only by draw_tc20x: the grey key rectangles are painted only while this holds no
	''' entries.
	''' </summary>
	Private tctasten As New Collection
	''' <summary>
	''' Every drawing coordinate is multiplied by this, so the 90 by 170 unit outline becomes 162 by
	''' 306 pixels.
	''' </summary>
	Public ScaleFactor As Single = 1.8

	Private Sub dialog_tc20l_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Me.myowner.is_visible = False
	End Sub
	Private Sub dialog_tc20l_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
		gruppe_ttn.Text = set_string(779, "Alarmgruppe editieren")
		l_gruppe1.Text = set_string(782, "Gruppe I")
		l_gruppe2.Text = set_string(781, "Gruppe II")
		l_gruppe3.Text = set_string(780, "Gruppe III")
		L_parallel.Text = set_string(784, "Parallele Seriennummer 1: ")
		Label1.Text = set_string(111, "Bezeichnung:")
		Label2.Text = set_string(221, "AS = 0")
		Label3.Text = set_string(166, "AS > 0")
		Label4.Text = set_string(56, "Internruf")
		Label5.Text = set_string(58, "Etagenruf")
		Label6.Text = set_string(110, "Bemerkung:")
		Label7.Text = set_string(785, "Parallele Seriennummer 2: ")
		Ruftonauswahl.Text = set_string(112, "Ruftonauswahl")

		' Setting SelectedIndex below fires the change handlers, which write the same bits
		' straight back through set_bits, so Status is saved here and restored once all controls
		' are filled.
		Dim a As Char = Me.myowner.o_stoarage.Status
		Me.myowner.o_stoarage.resistent = True
		Me.cbox_asruf.LoadStandardTones()
		Me.cbox_as2ruf.LoadStandardTones()
		Me.cbox_as2ruf.Items.Add(set_string(117, "wie AS=0"))
		Me.cbox_intruf.LoadStandardTones()
		Me.cbox_ertruf.LoadStandardTones()


		Me.kennung = Bin2Dec(myowner.o_stoarage.get_bits(0, 0, 7, 4))
		' Only codes 0 and 1 set a name; any other code leaves s_name as it was.
		Select Case Me.kennung
			Case 0
				myowner.s_name = "TC20L:"
			Case 1
				myowner.s_name = "TC20LS:"
		End Select

		cbox_asruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 3, 7, 4))
		cbox_intruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 6, 7, 4))
		cbox_ertruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 9, 7, 4))
		Dim tx As Int16 = Bin2Dec(myowner.o_stoarage.get_bits(0, 12, 7, 4))
		' A stored 15 is shown as list index 13, and cbox_as2ruf_SelectedIndexChanged writes
		' "1111" for index 13, so the two map onto each other both ways.
		If tx = 15 Then
			cbox_as2ruf.SelectedIndex = 13
		Else
			cbox_as2ruf.SelectedIndex = tx
		End If

		' Each serial number is a 20-bit field, holding values from 0 to 1048575.
		sn_parallel_1.Text = Bin2Dec(Me.myowner.o_stoarage.get_bits(0, 3, 3, 20))
		sn_parallel_2.Text = Bin2Dec(Me.myowner.o_stoarage.get_bits(0, 9, 3, 20))

		gruppe_ttn.Visible = True
		cb_gruppe1.init(0, 63, "", -1, False)
		cb_gruppe1.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 7, 5, 6))
		cb_gruppe2.init(0, 63, "", -1, False)
		cb_gruppe2.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 8, 5, 6))
		cb_gruppe3.init(0, 63, "", -1, False)
		' Group III is six bits split across two fields: the high two bits come from (0, 7, 7) and
		' the low four from (0, 6, 3), joined as strings before conversion.
		cb_gruppe3.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 7, 7, 2) + myowner.o_stoarage.get_bits(0, 6, 3, 4))

		Me.draw_tc20x()
		Me.myowner.o_stoarage.Status = a
		Me.myowner.o_stoarage.resistent = False
		form_main.UpdateTree(False)
		' These are set after Status is restored, and their TextChanged handlers write the same
		' text back to the owner.
		tb_bezeichnung.Text = Me.myowner.bezeichung
		tb_bemerkung.Text = Me.myowner.bemerkung
	End Sub

	''' <summary>
	''' Draws onto a Graphics object from CreateGraphics, so the picture lasts only until the next
	''' repaint, which Panel1_Paint handles by calling this again.
	''' </summary>
	Private Sub draw_tc20x()
		Panel1.Width = 300
		Panel1.Height = 400
		Dim tmp As Graphics = Panel1.CreateGraphics()
		tmp.Clear(Me.BackColor)
		tmp.FillRectangle(Brushes.White, 0 * ScaleFactor, 0 * ScaleFactor, 90 * ScaleFactor, 170 * ScaleFactor)
		tmp.DrawRectangle(Me.mypen, 0 * ScaleFactor, 0 * ScaleFactor, 90 * ScaleFactor, 170 * ScaleFactor)
		tmp.DrawLine(Me.mypen, 19 * ScaleFactor, 0 * ScaleFactor, 19 * ScaleFactor, 170 * ScaleFactor)
		tmp.DrawLine(Me.mypen, 71 * ScaleFactor, 0 * ScaleFactor, 71 * ScaleFactor, 170 * ScaleFactor)
		' Eighteen row lines at y = 10, 15, up to 95 units, drawn between the two vertical
		' dividers.
		For a As Int16 = 0 To 17
			tmp.DrawLine(Me.mypen, 19 * ScaleFactor, (10 + (a * 5)) * ScaleFactor, 71 * ScaleFactor, (10 + (a * 5)) * ScaleFactor)
		Next
		If Me.tctasten.Count = 0 Then
			' Three pairs of keys at y = 120, 132 and 144 units, each 17 by 5 units, one at the
			' left divider and one ending at the right.
			For a As Int16 = 0 To 2
				tmp.FillRectangle(Brushes.LightGray, 19 * ScaleFactor, (120 + (a * 12)) * ScaleFactor, 17 * ScaleFactor, 5 * ScaleFactor)
				tmp.DrawRectangle(Pens.Black, 19 * ScaleFactor, (120 + (a * 12)) * ScaleFactor, 17 * ScaleFactor, 5 * ScaleFactor)
				tmp.FillRectangle(Brushes.LightGray, 54 * ScaleFactor, (120 + (a * 12)) * ScaleFactor, 17 * ScaleFactor, 5 * ScaleFactor)
				tmp.DrawRectangle(Pens.Black, 54 * ScaleFactor, (120 + (a * 12)) * ScaleFactor, 17 * ScaleFactor, 5 * ScaleFactor)
			Next
		End If

		' Redraws the top and bottom edge of each key row, 5 units apart, across the full inner
		' width.
		For a As Int16 = 0 To 2
			tmp.DrawLine(Me.mypen, 19 * ScaleFactor, (120 + (a * 12)) * ScaleFactor, 71 * ScaleFactor, (120 + (a * 12)) * ScaleFactor)
			tmp.DrawLine(Me.mypen, 19 * ScaleFactor, (125 + (a * 12)) * ScaleFactor, 71 * ScaleFactor, (125 + (a * 12)) * ScaleFactor)
		Next
		tmp.Dispose()
	End Sub

	Private Sub Panel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
		Me.draw_tc20x()
	End Sub
	Private Sub cbox_ertruf_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbox_ertruf.SelectedIndexChanged
		Me.myowner.o_stoarage.set_bits(0, 9, 7, Dec2Bin(Me.cbox_ertruf.SelectedIndex), 4)
	End Sub
	Private Sub cbox_intruf_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbox_intruf.SelectedIndexChanged
		Me.myowner.o_stoarage.set_bits(0, 6, 7, Dec2Bin(Me.cbox_intruf.SelectedIndex), 4)
	End Sub
	Private Sub cbox_as2ruf_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbox_as2ruf.SelectedIndexChanged
		' Index 13 is stored as the reserved value 15 instead of its own binary form.
		If Me.cbox_as2ruf.SelectedIndex = 13 Then
			Me.myowner.o_stoarage.set_bits(0, 12, 7, "1111", 4)
		Else
			Me.myowner.o_stoarage.set_bits(0, 12, 7, Dec2Bin(Me.cbox_as2ruf.SelectedIndex), 4)
		End If
	End Sub
	Private Sub cbox_asruf_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbox_asruf.SelectedIndexChanged
		Me.myowner.o_stoarage.set_bits(0, 3, 7, Dec2Bin(Me.cbox_asruf.SelectedIndex), 4)
	End Sub

	Private Sub sn_parallel_Leave(sender As System.Object, e As System.EventArgs) Handles sn_parallel_1.Leave
		' An empty box counts as 0.
		If Me.sn_parallel_1.Text = "" Then Me.sn_parallel_1.Text = "0"
		Dim sn As Integer
		' Text that isn't a number, or lies outside 0 to 1048575 (the 20-bit maximum), is replaced
		' with the stored value, and nothing is written.
		If Not Integer.TryParse(Me.sn_parallel_1.Text, sn) OrElse sn < 0 OrElse sn > 1048575 Then
			Me.sn_parallel_1.Text = Bin2Dec(Me.myowner.o_stoarage.get_bits(0, 3, 3, 20))
			Return
		End If
		Me.myowner.o_stoarage.set_bits(0, 3, 3, Dec2Bin(sn), 20)
	End Sub
	Private Sub lautspr1_Click(sender As System.Object, e As System.EventArgs) Handles lautspr1.Click
		Me.cbox_asruf.Play()
	End Sub
	Private Sub lautspr2_Click(sender As System.Object, e As System.EventArgs) Handles lautspr2.Click
		Me.cbox_as2ruf.Play()
	End Sub
	Private Sub lautspr3_Click(sender As System.Object, e As System.EventArgs) Handles lautspr3.Click
		Me.cbox_intruf.Play()
	End Sub
	Private Sub lautspr4_Click(sender As System.Object, e As System.EventArgs) Handles lautspr4.Click
		Me.cbox_ertruf.Play()
	End Sub
	Private Sub tb_bezeichnung_TextChanged(sender As System.Object, e As System.EventArgs) Handles tb_bezeichnung.TextChanged
		Me.myowner.bezeichung = tb_bezeichnung.Text
		' The name change is shown in the tree at once.
		form_main.UpdateTree(False)
	End Sub
	Private Sub tb_bemerkung_TextChanged(sender As System.Object, e As System.EventArgs) Handles tb_bemerkung.TextChanged
		Me.myowner.bemerkung = Me.tb_bemerkung.Text
	End Sub
	Private Sub cb_gruppe1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cb_gruppe1.SelectedIndexChanged
		myowner.o_stoarage.set_bits(0, 7, 5, Dec2Bin(Me.cb_gruppe1.SelectedIndex), 6)
	End Sub
	Private Sub cb_gruppe2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cb_gruppe2.SelectedIndexChanged
		myowner.o_stoarage.set_bits(0, 8, 5, Dec2Bin(Me.cb_gruppe2.SelectedIndex), 6)
	End Sub
	Private Sub cb_gruppe3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cb_gruppe3.SelectedIndexChanged
		' Pads to six binary digits so the split is fixed: index 37 gives "100101", so "0101" goes
		' to the low field and "10" to the high field, and index 5 gives "000101", so "0101" and
		' "00".
		Dim t As String = Modul_OBDAVIO.Right("000000" & Dec2Bin(cb_gruppe3.SelectedIndex), 6)
		myowner.o_stoarage.set_bits(0, 6, 3, t.Substring(2), 4)
		myowner.o_stoarage.set_bits(0, 7, 7, t.Substring(0, 2), 2)
	End Sub

	Private Sub sn_parallel_2_Leave(sender As System.Object, e As System.EventArgs) Handles sn_parallel_2.Leave
		If Me.sn_parallel_2.Text = "" Then Me.sn_parallel_2.Text = "0"
		Dim sn As Integer
		' Only non-numeric text is rejected here, and the box then shows the stored value again.
		If Not Integer.TryParse(Me.sn_parallel_2.Text, sn) Then
			Me.sn_parallel_2.Text = Bin2Dec(Me.myowner.o_stoarage.get_bits(0, 9, 3, 20))
			Return
		End If
		Me.myowner.o_stoarage.set_bits(0, 9, 3, Dec2Bin(sn), 20)
	End Sub
End Class
