' Event handlers of a device settings dialog that turn each checkbox, radio button, combo box and
' text box change into an immediate write to the owner device's paged byte store
' (myowner.o_stoarage) through set_bit, set_bits and set_byte, mostly on page 0 at fixed byte
' positions. Many handlers also show or hide the controls that depend on the choice, and the
' dial-memory prefix handler reads its byte back to keep its combo box in step. Changing the type
' and programming the ASI device are the heavier paths: each asks the user to confirm, resets a
' device's stored bytes to defaults and then refreshes its window or the project tree. While the
' store's resistent flag is True, the type handler does nothing, so code can set that combo box
' without a reset prompt. Option Compare Text makes string comparisons here, such as the
' serial-number match, ignore case.
Option Compare Text
Imports CymeLin.eeprom_storage
Partial Public Class dialog_fbo1100
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the owner's is_visible flag so other code knows the window is gone;
    ''' b_ASIProgrammieren_Click reads the same flag on its device to choose between reopening a
    ''' window and updating the tree.
    ''' </summary>
    Private Sub dialog_fbo1100_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub cb_StatusFehlertonCheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_StatusFehlerton.CheckedChanged
        ' Each checkbox owns a single bit: this one is bit 0 of byte 18 and the next handler uses
        ' bit 0 of byte 17, so toggling one never touches the other.
        myowner.o_stoarage.set_bit(0, 18, 0, cb_StatusFehlerton.Checked)
    End Sub

    Private Sub cb_StatusAufschaltton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_StatusAufschaltton.CheckedChanged
        myowner.o_stoarage.set_bit(0, 17, 0, cb_StatusAufschaltton.Checked)
    End Sub

    ''' <summary>
    ''' A radio switch raises CheckedChanged on both the button being cleared and the one being
    ''' checked, so this runs twice; because the If chain reads the current Checked states, the last
    ''' write stores the selected button's value (0, 1 or 2 in byte 16).
    ''' </summary>
    Private Sub rb_verbindungsAufbau_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_verbindungsAufbau2.CheckedChanged, rb_verbindungsAufbau1.CheckedChanged, rb_verbindungsAufbau3.CheckedChanged
        If rb_verbindungsAufbau1.Checked Then
            myowner.o_stoarage.set_byte(0, 16, 0, True)
        ElseIf rb_verbindungsAufbau2.Checked Then
            myowner.o_stoarage.set_byte(0, 16, 1, True)
        ElseIf rb_verbindungsAufbau3.Checked Then
            myowner.o_stoarage.set_byte(0, 16, 2, True)
        End If
    End Sub

    ''' <summary>
    ''' Only Laenge1's event is wired, but when the two buttons share a group, checking either one
    ''' changes Laenge1, so both directions reach this handler and byte 23 follows the current
    ''' choice.
    ''' </summary>
    Private Sub rb_StatusTOE_Laenge_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_StatusTOE_Laenge1.CheckedChanged
        If rb_StatusTOE_Laenge1.Checked Then
            myowner.o_stoarage.set_byte(0, 23, 51, True)
        ElseIf rb_StatusTOE_Laenge2.Checked Then
            myowner.o_stoarage.set_byte(0, 23, 34, True)
        End If
    End Sub

    ''' <summary>
    ''' The item text is expected to start with a number followed by a space; for an item "5 s" the
    ''' text before the first space is converted, and 5 is written to byte 28, so an item without a
    ''' leading number makes CInt throw.
    ''' </summary>
    Private Sub cbox_APort_Schaltzeit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_APort_Schaltzeit.SelectedIndexChanged
        Dim tmp1 As Integer = CInt(cbox_APort_Schaltzeit.SelectedItem.ToString.Split(" "c)(0))
        myowner.o_stoarage.set_byte(0, 28, tmp1, True)
    End Sub

    ''' <summary>
    ''' Wired to the combo box and both radio buttons so byte 29 is rewritten whenever either the
    ''' mode or the time changes. Indices 0 to 8 map to 10, 20 ... 90; from index 9 the value is
    ''' index + 3, so index 9 gives 12 and index 10 gives 13. Choosing rb_Sprechzeit1 stores the
    ''' fixed value 88 and hides the time selector.
    ''' </summary>
    Private Sub cbox_Sprechzeit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_Sprechzeit.SelectedIndexChanged, rb_Sprechzeit2.CheckedChanged, rb_Sprechzeit1.CheckedChanged
        If rb_Sprechzeit2.Checked Then
            Select Case cbox_Sprechzeit.SelectedIndex
                Case 0 To 8
                    myowner.o_stoarage.set_byte(0, 29, (cbox_Sprechzeit.SelectedIndex + 1) * 10, True)
                Case Else
                    myowner.o_stoarage.set_byte(0, 29, cbox_Sprechzeit.SelectedIndex - 8 + 11, True)
            End Select
        ElseIf rb_Sprechzeit1.Checked Then
            myowner.o_stoarage.set_byte(0, 29, 88, True)
        End If
        l_sprechzeit.Visible = rb_Sprechzeit2.Checked
        cbox_Sprechzeit.Visible = rb_Sprechzeit2.Checked
    End Sub

    Private Sub cbox_RufeUndZeit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_RufeUndZeit.SelectedIndexChanged
        ' Writes index + 1 in binary as a 4-bit field into byte 15, so index 0 stores 1 and index
        ' 14 stores 15; cbox_RufeUndZeit2 writes the same byte with a different third argument (7
        ' instead of 3) and without the + 1.
        myowner.o_stoarage.set_bits(0, 15, 3, Dec2Bin(cbox_RufeUndZeit.SelectedIndex + 1), 4)
    End Sub

    Private Sub rb_RufannahmeFunktion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_RufannahmeFunktion2.CheckedChanged, rb_RufannahmeFunktion1.CheckedChanged
        ' Both buttons are wired, and the bit simply mirrors whether button 2 is checked, so
        ' button 1 stores False.
        myowner.o_stoarage.set_bit(0, 53, 0, rb_RufannahmeFunktion2.Checked)
    End Sub

    ''' <summary>
    ''' Each digit goes to its own byte starting at byte 24, with '0' stored as 10 and other digits
    ''' as their value: "105" writes 1, 10 and 5 to bytes 24, 25 and 26. Only positions present in
    ''' the text are written; bytes beyond its current length keep their previous values, and a
    ''' non-digit character makes CInt throw.
    ''' </summary>
    Private Sub tb_TKI_PinCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_TKI_PinCode.TextChanged
        For Index As Short = 0 To tb_TKI_PinCode.Text.Length - 1
            Select Case tb_TKI_PinCode.Text(Index)
                Case "0"c
                    myowner.o_stoarage.set_byte(0, 24 + Index, 10, True)
                Case Else
                    myowner.o_stoarage.set_byte(0, 24 + Index, CInt(tb_TKI_PinCode.Text(Index).ToString), True)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' As with the TOE length handler, only button 1 is wired; unchecking it when the other button
    ''' is chosen runs the Else branch, which writes 255 to byte 21.
    ''' </summary>
    Private Sub rb_StatusEingangsPIN_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_StatusEingangsPIN1.CheckedChanged
        If rb_StatusEingangsPIN1.Checked Then
            myowner.o_stoarage.set_byte(0, 21, 68, True)
        Else
            myowner.o_stoarage.set_byte(0, 21, 255, True)
        End If
    End Sub

    Private Sub cbox_RufeUndZeit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_RufeUndZeit2.SelectedIndexChanged
        ' Shares byte 15 with cbox_RufeUndZeit; here the index itself is stored, so index 0 writes
        ' 0.
        myowner.o_stoarage.set_bits(0, 15, 7, Dec2Bin(cbox_RufeUndZeit2.SelectedIndex), 4)
    End Sub

    ''' <summary>
    ''' All four mode bits of byte 4 are recomputed on every change so exactly the bits of the
    ''' chosen button are set and the rest cleared. ModeCTRL0, 3 and 5 map to none of these bits, so
    ''' choosing them clears all four; 1a and 1b share bit 3. The serial-number field and the ASI
    ''' programming button are shown only for the two variants of mode 1.
    ''' </summary>
    Private Sub rb_ModeCTRL_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_ModeCTRL2.CheckedChanged, rb_ModeCTRL4.CheckedChanged, rb_ModeCTRL3.CheckedChanged, rb_ModeCTRL6.CheckedChanged, rb_ModeCTRL5.CheckedChanged, rb_ModeCTRL1b.CheckedChanged, rb_ModeCTRL1a.CheckedChanged, rb_ModeCTRL0.CheckedChanged
        myowner.o_stoarage.set_bit(0, 4, 4, rb_ModeCTRL4.Checked)
        myowner.o_stoarage.set_bit(0, 4, 3, rb_ModeCTRL1a.Checked Or rb_ModeCTRL1b.Checked)
        myowner.o_stoarage.set_bit(0, 4, 6, rb_ModeCTRL2.Checked)
        myowner.o_stoarage.set_bit(0, 4, 5, rb_ModeCTRL6.Checked)
        l_GeraeteSNZiffernmodus.Visible = rb_ModeCTRL1a.Checked Or rb_ModeCTRL1b.Checked
        tb_SN20bit_Parallel.Visible = rb_ModeCTRL1a.Checked Or rb_ModeCTRL1b.Checked
        b_ASIProgrammieren.Visible = rb_ModeCTRL1a.Checked Or rb_ModeCTRL1b.Checked
    End Sub

    Private Sub cbox_BelegenVerzoegerung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_BelegenVerzoegerung.SelectedIndexChanged
        ' The selected index is stored as the byte value, so the list order decides the stored
        ' delay code.
        myowner.o_stoarage.set_byte(0, 52, cbox_BelegenVerzoegerung.SelectedIndex, True)
    End Sub

    ''' <summary>
    ''' Maps the three buttons to the fixed values 10, 45 and 2 in byte 31; as with the other radio
    ''' groups, the double event on a switch ends with the checked button's value.
    ''' </summary>
    Private Sub rb_ATIn_RuftonTOut_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_ATIn_RuftonTOut2.CheckedChanged, rb_ATIn_RuftonTOut1.CheckedChanged, rb_ATIn_RuftonTOut3.CheckedChanged
        If rb_ATIn_RuftonTOut1.Checked Then
            myowner.o_stoarage.set_byte(0, 31, 10, True)
        ElseIf rb_ATIn_RuftonTOut2.Checked Then
            myowner.o_stoarage.set_byte(0, 31, 45, True)
        ElseIf rb_ATIn_RuftonTOut3.Checked Then
            myowner.o_stoarage.set_byte(0, 31, 2, True)
        End If
    End Sub

    Private Sub rb_StatusRuftonaustastung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_StatusRuftonaustastung2.CheckedChanged, rb_StatusRuftonaustastung1.CheckedChanged
        myowner.o_stoarage.set_bit(0, 54, 0, rb_StatusRuftonaustastung2.Checked)
    End Sub

    ''' <summary>
    ''' Only button 1 is wired but the stored bit follows button 2, so the bit is True exactly when
    ''' button 1 has just been unchecked in favour of button 2.
    ''' </summary>
    Private Sub rb_StatusTKI_KenntonSenden_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_StatusTKI_KenntonSenden1.CheckedChanged
        myowner.o_stoarage.set_bit(0, 55, 0, rb_StatusTKI_KenntonSenden2.Checked)
    End Sub

    ''' <summary>
    ''' Byte 5 gets 0, 0, 1 or 2 for modes 1 to 4; mode 1 additionally forces byte 6 to 64, the same
    ''' byte cbox_EPort_AS_Adresse writes, so switching to mode 1 overrides the address choice. The
    ''' address controls appear only in mode 2, the memory-number controls in modes 1 and 2.
    ''' </summary>
    Private Sub rb_SensorModeCTRL_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_SensorModeCTRL4.CheckedChanged, rb_SensorModeCTRL3.CheckedChanged, rb_SensorModeCTRL2.CheckedChanged, rb_SensorModeCTRL1.CheckedChanged

        If rb_SensorModeCTRL1.Checked Then
            myowner.o_stoarage.set_byte(0, 5, 0, True)
            myowner.o_stoarage.set_byte(0, 6, 64, True)
        ElseIf rb_SensorModeCTRL2.Checked Then
            myowner.o_stoarage.set_byte(0, 5, 0, True)
        ElseIf rb_SensorModeCTRL3.Checked Then
            myowner.o_stoarage.set_byte(0, 5, 1, True)
        ElseIf rb_SensorModeCTRL4.Checked Then
            myowner.o_stoarage.set_byte(0, 5, 2, True)
        End If
        gb_WahlspeicherSensor.Visible = rb_SensorModeCTRL2.Checked Or rb_SensorModeCTRL1.Checked
        l_EPort_AS_Adresse.Visible = rb_SensorModeCTRL2.Checked
        l_EPort_WMEM_Nummer.Visible = rb_SensorModeCTRL2.Checked Or rb_SensorModeCTRL1.Checked
        cbox_EPort_AS_Adresse.Visible = rb_SensorModeCTRL2.Checked
        cbox_EPort_WMEM_Nummer.Visible = rb_SensorModeCTRL2.Checked Or rb_SensorModeCTRL1.Checked
    End Sub

    Private Sub cbox_EPort_AS_Adresse_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_EPort_AS_Adresse.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 6, cbox_EPort_AS_Adresse.SelectedIndex, True)
    End Sub

    Private Sub cbox_EPort_WMEM_Nummer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_EPort_WMEM_Nummer.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 7, cbox_EPort_WMEM_Nummer.SelectedIndex, True)
        ' The dial-memory group box is shown only when the last item of the list is selected; this
        ' overrides the visibility set by the sensor mode handler.
        gb_WahlspeicherSensor.Visible = cbox_EPort_WMEM_Nummer.SelectedIndex = cbox_EPort_WMEM_Nummer.Items.Count - 1
    End Sub

    ''' <summary>
    ''' Stores 0, 1 or 2 in byte 19 for the three internal-call options.
    ''' </summary>
    Private Sub rb_StatusInternrufe_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_StatusInternrufe1.CheckedChanged, rb_StatusInternrufe3.CheckedChanged, rb_StatusInternrufe2.CheckedChanged
        If rb_StatusInternrufe1.Checked Then
            myowner.o_stoarage.set_byte(0, 19, 0, True)
        ElseIf rb_StatusInternrufe2.Checked Then
            myowner.o_stoarage.set_byte(0, 19, 1, True)
        ElseIf rb_StatusInternrufe3.Checked Then
            myowner.o_stoarage.set_byte(0, 19, 2, True)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves the three text boxes; each box's Tag starts with its index before a '#',
    ''' and that number selects the slot in myowner.bezeichnungInternSN that receives the text.
    ''' </summary>
    Private Sub tb_BezeichnungInternSN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_BezeichnungInternSN1.TextChanged, tb_BezeichnungInternSN2.TextChanged, tb_BezeichnungInternSN3.TextChanged
        Dim Temp0 As TextBox = DirectCast(sender, TextBox)
        myowner.bezeichnungInternSN(CInt(Temp0.Tag.ToString.Split("#"c)(0))) = Temp0.Text
    End Sub

    ''' <summary>
    ''' The prefix bytes sit 4 bytes past the start of a dial-memory block at myowner.offset + 16 *
    ''' (WahlspeicherGroesse + 1); e_page is that address divided by 256 and the in-page position is
    ''' the address minus e_page * 256. With offset 0 and WahlspeicherGroesse 15 the block starts at
    ''' 256, so the bytes written are page 1, bytes 4 and 5.
    ''' </summary>
    Private Sub rb_WahlspeicherAKZ_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_WahlspeicherAKZ2.CheckedChanged, rb_WahlspeicherAKZ1.CheckedChanged, rb_WahlspeicherAKZ6.CheckedChanged, rb_WahlspeicherAKZ3.CheckedChanged, rb_WahlspeicherAKZ5.CheckedChanged, rb_WahlspeicherAKZ4.CheckedChanged, rb_WahlspeicherAKZ7.CheckedChanged, cbox_WahlspeicherAKZ.SelectedIndexChanged
        Dim e_page As Integer = ((myowner.offset + 16 * (myowner.WahlspeicherGroesse + 1)) \ 256)
        Dim akz_val As Short
        If rb_WahlspeicherAKZ1.Checked Then
            Select Case cbox_WahlspeicherAKZ.SelectedIndex
                Case 0, -1
                    akz_val = &HAF
                Case Else
                    ' Adds 9 to the index and replaces every '0' digit with 'A' before reading it
                    ' as hex: index 1 gives "10", then "1A", stored as &H1A (26); index 3 gives
                    ' "12", stored as &H12.
                    akz_val = CInt("&h" & (cbox_WahlspeicherAKZ.SelectedIndex + 9).ToString.Replace("0", "A"))
            End Select
            'AKZ
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + ((16 * (myowner.WahlspeicherGroesse + 1)) - (e_page * 256)), akz_val, True)
            'platzhalter
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + 1 + ((16 * (myowner.WahlspeicherGroesse + 1)) - e_page * 256), &HFF, True)
        ElseIf rb_WahlspeicherAKZ2.Checked Then
            'platzhalter
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + ((16 * (myowner.WahlspeicherGroesse + 1)) - e_page * 256), &HDF, True)
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + 1 + ((16 * (myowner.WahlspeicherGroesse + 1)) - e_page * 256), &HFF, True)
        ElseIf rb_WahlspeicherAKZ3.Checked Then
            'platzhalter
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + ((16 * (myowner.WahlspeicherGroesse + 1)) - e_page * 256), &HBF, True)
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + 1 + ((16 * (myowner.WahlspeicherGroesse + 1)) - e_page * 256), &HFF, True)
        ElseIf rb_WahlspeicherAKZ4.Checked Then
            'platzhalter
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + ((16 * (myowner.WahlspeicherGroesse + 1)) - e_page * 256), &HCF, True)
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + 1 + ((16 * (myowner.WahlspeicherGroesse + 1)) - e_page * 256), &HFF, True)
        ElseIf rb_WahlspeicherAKZ5.Checked Then
            'platzhalter
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + ((16 * (myowner.WahlspeicherGroesse + 1)) - e_page * 256), &HDB, True)
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + 1 + ((16 * (myowner.WahlspeicherGroesse + 1)) - e_page * 256), &HFF, True)
        ElseIf rb_WahlspeicherAKZ6.Checked Then
            'platzhalter
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + ((16 * (myowner.WahlspeicherGroesse + 1)) - e_page * 256), &HDB, True)
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + 1 + ((16 * (myowner.WahlspeicherGroesse + 1)) - e_page * 256), &HBF, True)
        ElseIf rb_WahlspeicherAKZ7.Checked Then
            'platzhalter
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + ((16 * (myowner.WahlspeicherGroesse + 1)) - e_page * 256), &HBB, True)
            myowner.o_stoarage.set_byte(e_page, myowner.offset + 4 + 1 + ((16 * (myowner.WahlspeicherGroesse + 1)) - e_page * 256), &HFF, True)
        End If
        Dim akz_number As Short
        Try
            ' Reads the first prefix byte back and inverts the encoding: Hex turns 26 into "1A",
            ' 'A' becomes '0' giving "10", the text before any 'F' is kept, and 10 maps back to
            ' index 1. &HAF reads as "0F", then "0", giving 0 and index 0. Bytes whose hex
            ' contains other letters, such as &HDF, leave "D", CInt throws, and -1 leaves the
            ' combo box unchanged.
            akz_number = CInt(Hex(myowner.o_stoarage.get_byte(e_page, myowner.offset + 4 + (16 * (myowner.WahlspeicherGroesse + 1)) - (e_page * 256))).Replace("A", "0").Split("F"c)(0))
        Catch ex As Exception
            akz_number = -1
        End Try

        ' Setting SelectedIndex re-enters this handler through
        ' cbox_WahlspeicherAKZ.SelectedIndexChanged; the second pass writes and reads the same
        ' byte and computes the same index, so it changes nothing further and the recursion ends.
        If akz_number > 9 And akz_number < 100 Then
            cbox_WahlspeicherAKZ.SelectedIndex = Math.Min(akz_number, 99) - 9
        ElseIf akz_number = 0 Then
            cbox_WahlspeicherAKZ.SelectedIndex = 0
        End If
        l_WahlspeicherAKZ.Visible = rb_WahlspeicherAKZ1.Checked
        cbox_WahlspeicherAKZ.Visible = rb_WahlspeicherAKZ1.Checked
    End Sub

    Private Sub comb_BlkNummer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comb_BlkNummer.SelectedIndexChanged
        ' The block position is the selected block number (index + 10) minus the value in byte 10,
        ' times WahlspeicherGroesse: index 2 with byte 10 holding 10 and WahlspeicherGroesse 16
        ' gives (12 - 10) * 16 = 32, written as a 20-bit field at byte 37.
        Dim b_offset As Integer = ((comb_BlkNummer.SelectedIndex + 10) - myowner.o_stoarage.get_byte(0, 10)) * myowner.WahlspeicherGroesse
        myowner.o_stoarage.set_bits(0, 37, 3, Dec2Bin(b_offset), 20)
        ' SelectedItem is converted implicitly from Object, so the items must hold numeric values;
        ' byte 56 receives the item value minus 10.
        myowner.o_stoarage.set_byte(0, 56, comb_BlkNummer.SelectedItem - 10, True)
        myowner.blknrMinusBefehlsOffset = (comb_BlkNummer.SelectedIndex + 10) - myowner.o_stoarage.get_byte(0, 10)
        ' The same difference is kept on the owner before each ds_fbo1000 panel reloads, so
        ' LoadBlockNumber must run after blknrMinusBefehlsOffset is updated.
        For Each tmp_ds As ds_fbo1000 In mywahlspeicher
            tmp_ds.LoadBlockNumber()

        Next

    End Sub

    Private Sub cbox_typ_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_typ.SelectedIndexChanged
        ' The resistent flag turns this handler off while code moves the combo box, such as the
        ' revert in the Else branch, so that move neither prompts again nor resets the
        ' configuration.
        If Not myowner.o_stoarage.resistent Then
            If MessageBox.Show(set_string(1295, "Eine Veränderung des Typs setzt alle Konfigurationen auf den Werkszustand zurück. Soll der Vorgang fortgesetzt werden?"), set_string(1065, "Achtung"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                ' Clears the stored values of pages 0 to sides, inclusive, but never past page 8,
                ' before the new type is set and standard() loads its defaults; reload_window then
                ' rebuilds the dialog for the new type.
                For int0 As Integer = 0 To Math.Min(myowner.o_stoarage.sides, 8)
                    myowner.o_stoarage.c_eepromvalues(int0).Clear()
                Next
                myowner.fbo_typ = cbox_typ.SelectedIndex
                myowner.standard()
                myowner.o_stoarage.Status = "e"c
                myowner.reload_window()
            Else
                ' The user declined, so the combo box is set back to the current type with the
                ' handler suppressed, and the flag is cleared again so later user changes are
                ' handled.
                myowner.o_stoarage.resistent = True
                cbox_typ.SelectedIndex = myowner.fbo_typ
                myowner.o_stoarage.resistent = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Also runs when the telephone-interface tab is entered, so the button state is rechecked
    ''' against the current device list. Only a TcuDevice whose serial number equals the text
    ''' counts; if several match, the last one found is kept in myasi. The programming button is
    ''' enabled only after a match, so the click handler always uses a device found here.
    ''' </summary>
    Private Sub tb_SN20bit_Parallel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabTelefonSchnittstelle.Enter, tb_SN20bit_Parallel.TextChanged
        Dim DeviceFound As Boolean = False
        Dim mygeraet As obdavio_device
        For Each mygeraet In myowner.myprojekt.geraeteliste
            If tb_SN20bit_Parallel.Text = mygeraet.serialnumber Then
                If mygeraet.GetType Is GetType(TcuDevice) Then
                    DeviceFound = True
                    myasi = mygeraet
                End If
            End If
        Next
        If DeviceFound Then
            b_ASIProgrammieren.Enabled = True
        Else
            b_ASIProgrammieren.Enabled = False
        End If
    End Sub

    Private Sub b_ASIProgrammieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_ASIProgrammieren.Click
        If MessageBox.Show(set_string(1294, "Es werden alle Tastenkonfigurationen im ASI11000 überschrieben. Soll der Vorgang fortgesetzt werden?"), set_string(1065, "Achtung"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            ' A selected device clears its page 0 directly; otherwise childs_anzahl_festlegen(0)
            ' is called. Either way the defaults from the FBO1100 ASI file are loaded next.
            If myasi.o_stoarage.selected Then
                myasi.o_stoarage.c_eepromvalues(0).Clear()
            Else
                myasi.childs_anzahl_festlegen(0)
            End If
            myasi.o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FBO1100\ASI_FBO1100.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")


            ' The sixteen key labels are removed before the Add calls below so those calls do not
            ' meet keys already present from an earlier run.
            If myasi.myklingeltastenbezeichnungen.Count > 0 Then
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "1;E>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "2;E>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "3;E>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "1;F>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "2;F>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "3;F>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "4;F>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "1;G>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "2;G>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "3;G>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "4;G>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "4;E>")

                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "1;H>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "2;H>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "3;H>")
                myasi.myklingeltastenbezeichnungen.Remove(set_string(403, "Taste <") & "4;H>")
            End If
            ' Each Add stores the label first and the key second; the keys E, F, G and H with
            ' positions 1 to 4 are given the dialling digits, '#', '*' and the dial-start, two
            ' speed-dial and end-of-call functions.
            myasi.myklingeltastenbezeichnungen.Add(set_string(1563, "WahlZiffer") & " 1", set_string(403, "Taste <") & "1;E>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1563, "WahlZiffer") & " 4", set_string(403, "Taste <") & "2;E>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1563, "WahlZiffer") & " 7", set_string(403, "Taste <") & "3;E>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1563, "WahlZiffer") & " 2", set_string(403, "Taste <") & "1;F>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1563, "WahlZiffer") & " 5", set_string(403, "Taste <") & "2;F>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1563, "WahlZiffer") & " 8", set_string(403, "Taste <") & "3;F>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1563, "WahlZiffer") & " 0", set_string(403, "Taste <") & "4;F>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1563, "WahlZiffer") & " 3", set_string(403, "Taste <") & "1;G>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1563, "WahlZiffer") & " 6", set_string(403, "Taste <") & "2;G>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1563, "WahlZiffer") & " 9", set_string(403, "Taste <") & "3;G>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1563, "WahlZiffer") & " #", set_string(403, "Taste <") & "4;G>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1563, "WahlZiffer") & " *", set_string(403, "Taste <") & "4;E>")

            myasi.myklingeltastenbezeichnungen.Add(set_string(1565, "Wahlstart"), set_string(403, "Taste <") & "1;H>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1564, "Kurzwahltaste") & " 1", set_string(403, "Taste <") & "2;H>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1564, "Kurzwahltaste") & " 2", set_string(403, "Taste <") & "3;H>")
            myasi.myklingeltastenbezeichnungen.Add(set_string(1566, "Sprechenendetaste"), set_string(403, "Taste <") & "4;H>")

            myasi.o_stoarage.Status = "e"c
            'Wahlspeicherinhalte einsetzen
            Dim mywahlspeicher_TB As ds_fbo1000
            Dim iter0 As Short
            Dim str0 As String
            Dim int1 As Short
            Dim number_of_cycles As Short
            Dim start_from As Short
            ' Mode 1b programs one memory entry, taken from Wahlspeicher2, and writes fixed values
            ' to bytes 80, 81, 92 and 93; every other mode programs three entries taken from
            ' Wahlspeicher1 to Wahlspeicher3.
            If rb_ModeCTRL1b.Checked Then
                number_of_cycles = 0
                start_from = 1
                myasi.o_stoarage.set_byte(0, 80, 16, True)
                myasi.o_stoarage.set_byte(0, 81, &HFF, True)
                myasi.o_stoarage.set_byte(0, 92, 16, True)
                myasi.o_stoarage.set_byte(0, 93, &HFF, True)
            Else
                number_of_cycles = 2
                start_from = 0
            End If
            For iter0 = 0 To number_of_cycles
                mywahlspeicher_TB = DirectCast(TabWahlspeicher.Controls("Wahlspeicher" & CStr(iter0 + 1 + start_from)), ds_fbo1000)
                ' The serial number text is turned into hex, padded to six digits and cut to the
                ' last six, then written as three bytes, high byte first, at 26 + entry * 24:
                ' serial 300 gives "00012C" and the bytes 0x00, 0x01 and 0x2C, so the three
                ' entries start at bytes 26, 50 and 74.
                str0 = Modul_OBDAVIO.Right("000000" & Hex(CInt(mywahlspeicher_TB.tb_Seriennummer.Text)), 6)
                For int1 = 0 To 2
                    myasi.o_stoarage.set_byte(0, 26 + iter0 * 24 + int1, CInt("&h" & str0.Substring(int1 * 2, 2)), True)
                Next
            Next
            ' An open device window is closed and reopened so it shows the new bytes; otherwise
            ' only the project tree is refreshed.
            If myasi.is_visible Then
                myasi.myfenster.Close()
                myasi.display(myowner.myprojekt)
            Else
                form_main.UpdateTree(False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unchecking disables the serial-number box and resets its text to "0"; the other two
    ''' checkboxes repeat this for their own boxes.
    ''' </summary>
    Private Sub cb_InternSN1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_InternSN1.CheckedChanged
        tb_InternSN1.Enabled = cb_InternSN1.Checked
        If Not cb_InternSN1.Checked Then
            tb_InternSN1.Text = 0
        End If
    End Sub

    Private Sub cb_InternSN2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_InternSN2.CheckedChanged
        tb_InternSN2.Enabled = cb_InternSN2.Checked
        If Not cb_InternSN2.Checked Then
            tb_InternSN2.Text = 0
        End If
    End Sub

    Private Sub cb_InternSN3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_InternSN3.CheckedChanged
        tb_InternSN3.Enabled = cb_InternSN3.Checked
        If Not cb_InternSN3.Checked Then
            tb_InternSN3.Text = 0
        End If
    End Sub

End Class
