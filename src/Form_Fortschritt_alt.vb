' Reads a device's EEPROM over the serial bus, page by page and in small blocks, into
' myeeprom.c_eepromvalues while a progress bar and a cancel button are shown. The caller sets
' myeeprom and modus, then shows the form; the Shown handler runs load_eeprom (modus 1) or
' load_eeprom_fbi1210 (modus 2) and closes the form afterwards, while modus 0 only displays the
' form. load_eeprom hands an owner that is video-configured with virtualside 8 over to
' selective_load. Each loader takes a snapshot of the values first and calls Application.DoEvents
' after every block, so the cancel button or a close can clear b_continue; the loader then
' restores the snapshot. loadOK is set only after all pages are done, and Option Compare Text
' makes the = comparisons against reply and status strings case-insensitive.
Option Compare Text

Public Class Form_Fortschritt_alt
    ''' <summary>
    ''' Cleared by the cancel button and by closing. The block loops check it after DoEvents and,
    ''' once it is False, put the snapshot back and return.
    ''' </summary>
    Public b_continue As Boolean = False
    ''' <summary>
    ''' Memory the loaders read from and write into. It must be set before the form is shown with
    ''' modus 1 or 2, because every loader uses it at once.
    ''' </summary>
    Public myeeprom As eeprom
    ''' <summary>
    ''' Reset to False by Shown and set True only when a loader finishes every page, so a cancelled,
    ''' refused or failed read leaves it False.
    ''' </summary>
    Public loadOK As Boolean
    ''' <summary>
    ''' Shown resets it to 0 after a load, so showing the form again without setting it only
    ''' displays the form.
    ''' </summary>
    Public modus As Integer = 0 '(0= init) (1= load, 2= fbi1210)
    ''' <summary>
    ''' This does not interrupt the current request; the loop sees b_continue at its next check
    ''' after DoEvents. It also clears form_main.werkszustand_laden.
    ''' </summary>
    Private Sub abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_abbrechen.Click
        b_continue = False
        form_main.werkszustand_laden = False
    End Sub


    ''' <summary>
    ''' b_continue and loadOK are reset on every showing. The loaders run inside this handler on the
    ''' UI thread, so only their DoEvents calls let the form repaint and react to the cancel button.
    ''' </summary>
    Private Sub Form_Fortschritt_alt_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        b_continue = True
        loadOK = False
        b_abbrechen.Text = set_string(8, "Abbrechen")

        ' Modes 1 and 2 close the form as soon as the loader returns, whatever the outcome;
        ' callers read loadOK for the result.
        If modus = 1 Then
            load_eeprom()
            modus = 0
            Me.Close()
        ElseIf modus = 0 Then
            ' Mode 0 has no load to stop, so the cancel button and the window buttons are hidden,
            ' and the form is not closed here.
            b_abbrechen.Visible = False
            Me.ControlBox = False
        ElseIf modus = 2 Then
            load_eeprom_fbi1210()
            modus = 0
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Closing the form, including the Me.Close calls inside the loaders, also stops any running
    ''' loop.
    ''' </summary>
    Private Sub Form_Fortschritt_alt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        b_continue = False
    End Sub
    ''' <summary>
    ''' Reads pages 0 to maxside in 4-byte blocks. Each block is requested with speicher_lesen, and
    ''' its reply is taken from form_main.s_QBuf. For some device types, flagged areas are filled
    ''' with FF instead of being read.
    ''' </summary>
    Sub load_eeprom()
        ' Here the owner is matched by its string form, while the checks below use the exact type.
        ' A video-configured owner with virtualside 8 is read by selective_load instead.
        If myeeprom.o_owner.ToString.Contains("VideoConfigDevice") Then
            If CType(myeeprom.o_owner, VideoConfigDevice).videokonfiguration Then
                If myeeprom.virtualside = 8 Then
                    selective_load()
                    Exit Sub
                End If
            End If
        End If

        If myeeprom.o_owner.ToString.Contains("FboDevice") Then
            ' For an FboDevice both lengths become 255. The Short block counter still gives 64
            ' blocks of 4 bytes, because the loop bound 255 / 4 - 1 = 62.75 rounds to 63.
            myeeprom.lenght1 = 255
            myeeprom.lenght2 = 255
        End If

        Dim temp(8) As Collection
        ' Snapshot of all page collections, put back into c_eepromvalues when the user cancels.
        temp = myeeprom.copy_values()
        ' Passed to every speicher_lesen call. It is 0 at the start of a page, goes up by one on
        ' each "weiter", becomes 2 after a block is taken or "%0" arrives, and becomes 1 before
        ' most repeats.
        Dim wdh As Short = 0
        Dim ii As Short
        Dim b_skip As Boolean
        Dim i_side As Short
        Dim i As Short
        ' Flags per page and byte offset: True means the block is not read but filled with FF.
        ' Only the first byte of each block is checked, and only the Ami11603Module and
        ' Ami11110Module/W2StationConfig rules below set flags.
        Dim EEbyte_written(255, 256) As Boolean
        Dim skipped As Boolean = False

        ' With the bus closed, nothing is read and loadOK stays False.
        If form_main.SP_Bus.IsOpen = False Then
            MessageBox.Show(set_string(422, "Daten noch nicht ausgelesen. Bitte in den Online-Modus gehen."))
            Exit Sub
        End If
        Dim maxside As Integer
        ' maxside is the last page index visited. Example for non-continual pages with ssides "0":
        ' sides 135 gives maxside 5, and pages 2 and 4 are skipped below because their digits are
        ' not in "135".
        If myeeprom.sides_are_continual Then
            maxside = myeeprom.sides
        ElseIf myeeprom.ssides = "0" Then
            ' Only the last decimal digit of sides is taken, so maxside is at most 9 on this path.
            maxside = Modul_OBDAVIO.Right(myeeprom.sides.ToString, 1)
        Else
            ' With a page list in ssides, pages 0 to sides are visited, and each one is checked
            ' against that list below.
            maxside = myeeprom.sides
        End If

        ' Exact type match, so only PagedDevice itself gets the page dialog.
        If myeeprom.o_owner.GetType Is GetType(PagedDevice) Then
            If dialogSelectReadPages.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The chosen index n limits reading to pages 0 to 6n + 1, capped at sides, and
                ' sets loadSides to 5n. Example: index 2 reads up to page 13 and sets loadSides to
                ' 10.
                maxside = Math.Min(dialogSelectReadPages.cbPageNumber.SelectedIndex * 6 + 1, myeeprom.sides)
                CType(myeeprom.o_owner, PagedDevice).loadSides = dialogSelectReadPages.cbPageNumber.SelectedIndex * 5
            Else
                ' Cancelling the dialog closes the form without reading anything; loadOK stays
                ' False.
                Me.Close()
                Exit Sub
            End If
        End If
        ' The upper bound is inclusive, so page maxside is read too.
        For i_side = 0 To maxside
            If myeeprom.o_owner.GetType() Is GetType(Ami11603Module) Then
                ' On reaching page 2, the map for the following pages is built from pages 0 and 1,
                ' which are already read. Pages 0 to 76 start fully flagged. Then each byte at
                ' page 0 offsets 128 to 255 and page 1 offsets 0 to 127 clears one 32-byte slot,
                ' so that slot is read.
                If i_side = 2 Then
                    For x = 0 To 76
                        For xx = 0 To 255
                            EEbyte_written(x, xx) = True
                        Next
                    Next
                    For x = 0 To 255
                        Dim mybyte As Byte
                        If x <= 127 Then
                            mybyte = myeeprom.get_byte(0, 128 + x)
                        Else
                            mybyte = myeeprom.get_byte(1, x - 128)
                        End If

                        For xx = 0 To 31
                            ' A byte value v clears page 2 + v \ 8 at offset (v Mod 8) * 32.
                            ' Example: 19 clears page 4, bytes 96 to 127. The largest value, 255,
                            ' reaches page 33.
                            EEbyte_written(2 + mybyte \ 8, (mybyte Mod 8) * 32 + xx) = False


                        Next
                    Next

                    ' When bit value 4 of page 0 byte 3 is set, pages 70 to 76 are read as well.
                    ' The exception is the first 24 bytes of page 70: the jump of xx to 24 leaves
                    ' them flagged.
                    If (myeeprom.get_byte(0, 3) And 4) = 4 Then
                        For fx = 70 To 76
                            For xx = 0 To 255
                                If fx = 70 And xx = 0 Then xx = 24
                                EEbyte_written(fx, xx) = False
                            Next
                        Next
                    End If
                End If
            End If
            If myeeprom.o_owner.GetType() Is GetType(Ami11110Module) Or myeeprom.o_owner.GetType() Is GetType(W2StationConfig) Then
                ' On reaching page 16, every flag is set. Then the 32 bytes at page 15 offsets 0
                ' to 31 clear blocks in pages 16 to 31, and the 32 bytes at offsets 128 to 159
                ' clear blocks in pages 64 to 79.
                If i_side = 16 Then
                    For x = 0 To 255
                        For xx = 0 To 255
                            EEbyte_written(x, xx) = True
                        Next
                    Next

                    For x = 0 To 31
                        ' Two bytes of page 15 cover one page: x \ 2 picks the page, x Mod 2 picks
                        ' its half, and each bit y picks a 16-byte block. Example: byte 5 with bit
                        ' 3 False clears page 18, bytes 176 to 191.
                        Dim w_number As Short = 16 + ((x * 8) \ 16)
                        For y = 0 To 7
                            ' A bit for which get_bit returns False means its block is read; True
                            ' leaves the block to be filled with FF.
                            If myeeprom.get_bit(15, x, y) = False Then
                                For xx = 0 To 15
                                    EEbyte_written(w_number, (((x Mod 2) * 128) + (y * 16) + xx) Mod 256) = False
                                Next
                            End If
                        Next
                    Next
                    For x = 0 To 31
                        ' Same mapping for page 15 bytes 128 to 159, onto pages 64 to 79.
                        Dim w_number As Short = 64 + ((x * 8) \ 16)
                        For y = 0 To 7
                            If myeeprom.get_bit(15, x + 128, y) = False Then
                                For xx = 0 To 15
                                    EEbyte_written(w_number, (((x Mod 2) * 128) + (y * 16) + xx)) = False
                                Next
                            End If
                        Next
                    Next
                End If

            End If
            b_skip = False
            ii = i_side
            ' ii is the page number requested from the device. Example: virtualside 2 and i_side 3
            ' request page 23, and its bytes are stored in page 0 from key 768 on.
            If myeeprom.virtualside > 0 Then
                ii = 10 * myeeprom.virtualside + i_side
            ElseIf Not myeeprom.sides_are_continual And i_side <> 0 Then
                If myeeprom.ssides = "0" Then
                    ' The page digit must appear in the decimal form of sides. Page 0 is never
                    ' skipped, because this test only runs when i_side is not 0.
                    If myeeprom.sides.ToString.Contains(i_side) = False Then
                        b_skip = True
                    End If
                Else
                    ' Otherwise the page, as two uppercase hex digits, must occur somewhere in
                    ' ssides. Example: page 10 looks for "0A".
                    Dim i_tempside As String = Modul_OBDAVIO.Right("00" & Hex(i_side), 2)
                    If Not myeeprom.ssides.Contains(i_tempside) Then
                        b_skip = True
                    End If
                End If
            End If
            If Not b_skip Then
                Dim iLen As Integer
                ' When lenght2 is set, it applies to every page after page 0; otherwise every page
                ' uses lenght1.
                If i_side > 0 And myeeprom.lenght2 > 0 Then
                    iLen = myeeprom.lenght2
                Else
                    iLen = myeeprom.lenght1
                End If


                ProgressBar1.Value = 0
                Me.Text = set_string(641, "Datenübertragung")
                Me.Label1.Text = set_string(423, "Gerät: ") & myeeprom.o_owner.GetName()
                Me.Label2.Text = set_string(424, "Daten vom EEPROM Seite: ") & ii & set_string(425, " werden gelesen")
                ' One progress step per 4-byte block, whether the block is read or filled.
                ProgressBar1.Maximum = CInt(iLen / 4)
                ProgressBar1.Step = 1
                Me.StartPosition = FormStartPosition.CenterScreen
                form_main.Cursor = System.Windows.Forms.Cursors.Default
                ' i is lowered in the reply handling below to repeat a block. At block 0 it drops
                ' to -1, so Next restarts at 0.
                For i = 0 To iLen / 4 - 1
                    ' A flagged block gets four FF cells, keyed by byte offset in
                    ' c_eepromvalues(ii), replacing any old cells, and no bus request is made.
                    If (myeeprom.o_owner.GetType Is GetType(Ami11603Module)) AndAlso (i_side >= 2) Then
                        If EEbyte_written(ii, i * 4) = True Then

                            If myeeprom.c_eepromvalues(ii).Contains((4 * i).ToString) Then
                                myeeprom.c_eepromvalues(ii).Remove((4 * i).ToString)
                            End If
                            If myeeprom.c_eepromvalues(ii).Contains((1 + 4 * i).ToString) Then
                                myeeprom.c_eepromvalues(ii).Remove((1 + 4 * i).ToString)
                            End If
                            If myeeprom.c_eepromvalues(ii).Contains((2 + 4 * i).ToString) Then
                                myeeprom.c_eepromvalues(ii).Remove((2 + 4 * i).ToString)
                            End If
                            If myeeprom.c_eepromvalues(ii).Contains((3 + 4 * i).ToString) Then
                                myeeprom.c_eepromvalues(ii).Remove((3 + 4 * i).ToString)
                            End If
                            Dim temp_cell As New memory_cell("FF")
                            myeeprom.c_eepromvalues(ii).Add(temp_cell, (4 * i).ToString)
                            Dim temp_cell2 As New memory_cell("FF")
                            myeeprom.c_eepromvalues(ii).Add(temp_cell2, (1 + 4 * i).ToString)
                            Dim temp_cell3 As New memory_cell("FF")
                            myeeprom.c_eepromvalues(ii).Add(temp_cell3, (2 + 4 * i).ToString)
                            Dim temp_cell4 As New memory_cell("FF")
                            myeeprom.c_eepromvalues(ii).Add(temp_cell4, (3 + 4 * i).ToString)

                            ProgressBar1.PerformStep()
                            Application.DoEvents()
                            Continue For
                        End If
                    ElseIf (myeeprom.o_owner.GetType Is GetType(Ami11110Module)) Or (myeeprom.o_owner.GetType Is GetType(W2StationConfig)) Then
                        ' For these types the flags are only checked on pages 16 to 31 and 64 to
                        ' 79, the areas the page 15 map covers.
                        If ((i_side >= 16 And i_side <= 31) Or (i_side >= 64 And i_side <= 79)) Then
                            If EEbyte_written(ii, i * 4) = True Then

                                If myeeprom.c_eepromvalues(ii).Contains((4 * i).ToString) Then
                                    myeeprom.c_eepromvalues(ii).Remove((4 * i).ToString)
                                End If
                                If myeeprom.c_eepromvalues(ii).Contains((1 + 4 * i).ToString) Then
                                    myeeprom.c_eepromvalues(ii).Remove((1 + 4 * i).ToString)
                                End If
                                If myeeprom.c_eepromvalues(ii).Contains((2 + 4 * i).ToString) Then
                                    myeeprom.c_eepromvalues(ii).Remove((2 + 4 * i).ToString)
                                End If
                                If myeeprom.c_eepromvalues(ii).Contains((3 + 4 * i).ToString) Then
                                    myeeprom.c_eepromvalues(ii).Remove((3 + 4 * i).ToString)
                                End If
                                Dim temp_cell As New memory_cell("FF")
                                myeeprom.c_eepromvalues(ii).Add(temp_cell, (4 * i).ToString)
                                Dim temp_cell2 As New memory_cell("FF")
                                myeeprom.c_eepromvalues(ii).Add(temp_cell2, (1 + 4 * i).ToString)
                                Dim temp_cell3 As New memory_cell("FF")
                                myeeprom.c_eepromvalues(ii).Add(temp_cell3, (2 + 4 * i).ToString)
                                Dim temp_cell4 As New memory_cell("FF")
                                myeeprom.c_eepromvalues(ii).Add(temp_cell4, (3 + 4 * i).ToString)

                                ProgressBar1.PerformStep()
                                Application.DoEvents()
                                Continue For
                            End If
                        End If
                    End If

                    ProgressBar1.PerformStep()
                    Application.DoEvents()
                    ' Cancel takes effect here, before the next request. The snapshot replaces
                    ' everything read so far in this call.
                    If b_continue = False Then
                        wdh = 0
                        myeeprom.c_eepromvalues = CType(temp.Clone, Collection())
                        Exit Sub
                    End If
                    ' speicher_lesen is called again until it returns "fertig" or an ending
                    ' status. "weiter" retries with a higher wdh, and any unrecognised string
                    ' retries with wdh unchanged.
                    Do
                        ' The address is the block's byte offset as two hex digits; block 3 gives
                        ' "0C". The first letter of s_class and the serial number are passed along
                        ' with the page.
                        Dim str As String = speicher_lesen(ii, Modul_OBDAVIO.Right("00" & Hex(i * 4), 2), myeeprom.o_owner.s_class.Substring(0, 1), myeeprom.o_owner.serialnumber, wdh)
                        If str = "weiter" Then
                            wdh += 1
                            Application.DoEvents()
                        ElseIf str = "fehler" Then
                            ' "fehler" is turned into the "error" reply, so the shared error
                            ' branch below handles it.
                            form_main.s_QBuf = "error"
                            Exit Do
                        ElseIf str = "stop" Then
                            wdh = 0
                            MessageBox.Show(set_string(428, "Übertragungsfehler"))
                            ' A transfer stop or a missing programming mode ends the whole read.
                            ' Cells already stored stay in place, and loadOK stays False.
                            Me.Close()
                            Exit Sub
                        ElseIf (str = "needProgM") Then
                            wdh = 0
                            MessageBox.Show(Module_MultiLanguage.set_string(1463, "Programmiermodus aktivieren"))
                            Me.Close()
                            Exit Sub
                        ElseIf str = "fertig" Then
                            Exit Do
                        End If
                    Loop
                    ' The first block of a page clears the collection at index i_side before
                    ' anything is stored. A repeat of block 0 clears it again.
                    If i = 0 Then
                        myeeprom.c_eepromvalues(i_side).Clear()
                    End If
                    Dim i_again As Short = 0
                    ' While the reply is "%8", the loop waits up to 20 × 200 ms = 4 s for s_QBuf
                    ' to change, blocking the UI thread meanwhile.
                    While form_main.s_QBuf = "%8"
                        Threading.Thread.Sleep(200)
                        i_again += 1
                        If i_again = 20 Then
                            Exit While
                        End If
                    End While
                    ' After 4 s still at "%8", the trace buffer is emptied, b_QOk is set and the
                    ' block is repeated with wdh 1.
                    If i_again = 20 Then
                        form_main.s_TraceBuf = ""
                        form_main.b_QOk = True
                        i -= 1
                        wdh = 1
                    ElseIf form_main.s_QBuf.Length = 9 Then
                        ' A good block ends an error run, so the next error steps back an extra
                        ' block again.
                        skipped = False
                        Dim side As Short
                        Dim offset As Short
                        ' All virtual pages live in collection 0, each shifted by i_side * 256
                        ' keys.
                        If myeeprom.virtualside > 0 Then
                            side = 0
                            offset = i_side
                        Else
                            side = i_side
                            offset = 0
                        End If

                        ' Collection.Add throws on a key that already exists, so any old cell
                        ' under each of the four keys is removed first.
                        If myeeprom.c_eepromvalues(side).Contains((offset * 256 + 0 + 4 * i).ToString) Then
                            myeeprom.c_eepromvalues(side).Remove((offset * 256 + 0 + 4 * i).ToString)
                        End If
                        If myeeprom.c_eepromvalues(side).Contains((offset * 256 + 1 + 4 * i).ToString) Then
                            myeeprom.c_eepromvalues(side).Remove((offset * 256 + 1 + 4 * i).ToString)
                        End If
                        If myeeprom.c_eepromvalues(side).Contains((offset * 256 + 2 + 4 * i).ToString) Then
                            myeeprom.c_eepromvalues(side).Remove((offset * 256 + 2 + 4 * i).ToString)
                        End If
                        If myeeprom.c_eepromvalues(side).Contains((offset * 256 + 3 + 4 * i).ToString) Then
                            myeeprom.c_eepromvalues(side).Remove((offset * 256 + 3 + 4 * i).ToString)
                        End If
                        Dim temp_cell As New memory_cell(form_main.s_QBuf.Substring(1, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell, (offset * 256 + 0 + 4 * i).ToString)
                        Dim temp_cell2 As New memory_cell(form_main.s_QBuf.Substring(3, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell2, (offset * 256 + 1 + 4 * i).ToString)
                        Dim temp_cell3 As New memory_cell(form_main.s_QBuf.Substring(5, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell3, (offset * 256 + 2 + 4 * i).ToString)
                        Dim temp_cell4 As New memory_cell(form_main.s_QBuf.Substring(7, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell4, (offset * 256 + 3 + 4 * i).ToString)

                        wdh = 2
                        ' Right after the first block of page 0, an FboDevice takes its fbo_typ
                        ' from byte 0 of its o_stoarage.
                        If ((offset = 0) And (i = 0)) Then
                            If myeeprom.o_owner.ToString.Contains("FboDevice") Then
                                With CType(myeeprom.o_owner, FboDevice)
                                    .fbo_typ = .o_stoarage.get_byte(0, 0)
                                    maxside = myeeprom.sides
                                End With
                            End If
                        End If
                    ElseIf form_main.s_QBuf = "%0" Then
                        ' "%0" repeats the block with wdh 2.
                        i -= 1
                        wdh = 2
                    ElseIf form_main.s_TraceBuf.StartsWith("$28") Then
                        ' A trace that starts with "$28" empties the trace, sets b_QOk and repeats
                        ' the block with wdh 1.
                        form_main.s_TraceBuf = ""
                        form_main.b_QOk = True
                        i -= 1
                        wdh = 1
                    ElseIf form_main.s_QBuf = "error" Then
                        ' The first error after a good block steps back two blocks (one on block
                        ' 0), so the previous block is read again as well. Further errors in a
                        ' row repeat only the current block.
                        If Not (skipped) AndAlso i > 0 Then
                            i -= 1
                            skipped = True
                        End If
                        ' s_QBuf is set to an FF reply and b_QOk to True before the repeat. The
                        ' block is then requested again and is not stored as FF.
                        form_main.s_QBuf = "%FFFFFFFF"
                        form_main.b_QOk = True
                        i -= 1
                        wdh = 1
                    ElseIf form_main.s_QBuf = "%1" Then
                        ' "%1" repeats the block and keeps wdh. Any other reply moves on and
                        ' leaves that block's cells as they were.
                        i -= 1
                    End If

                Next
                ' Each page starts its requests with wdh 0.
                wdh = 0
            End If
        Next
        ' This point is reached only after every page: the memory is marked selected with status
        ' "a", the tree is refreshed and loadOK is set.
        myeeprom.b_selected = True
        myeeprom.Status = "a"
        form_main.UpdateTree(False)
        loadOK = True
        ' After a full read, a PakOutdoorStation with pakversion 3 is also sent " 5100".
        If myeeprom.o_owner.GetType Is GetType(PakOutdoorStation) Then
            If CType(myeeprom.o_owner, PakOutdoorStation).pakversion = 3 Then
                SerialPort_senden(" 5100")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Reads an owner with virtualside 8 in fixed 256-byte pages and stores each page in collection
    ''' 0 at i_side * 256, stopping after cell 2324. The block at cells 16 to 19 decides which
    ''' record slots are read. The other slots are filled with 00 without a bus request.
    ''' </summary>
    Private Sub selective_load()
        Dim temp(8) As Collection
        temp = myeeprom.copy_values()
        Dim wdh As Short = 0
        Dim ii As Short
        Dim b_skip As Boolean
        Dim i_side As Short
        Dim i As Short
        ' Cell numbers, as string keys, to fill with 00 instead of reading. The set is filled once
        ' the block at cell 16 arrives.
        Dim EEbyte_written As New Collection

        If form_main.SP_Bus.IsOpen = False Then
            MessageBox.Show(set_string(422, "Daten noch nicht ausgelesen. Bitte in den Online-Modus gehen."))
            Exit Sub
        End If
        Dim maxside As Integer
        If myeeprom.sides_are_continual Then
            maxside = myeeprom.sides
        Else
            ' Without continual pages only the last digit of sides is used; ssides is not
            ' consulted here.
            maxside = Modul_OBDAVIO.Right(myeeprom.sides.ToString, 1)
        End If
        For i_side = 0 To maxside
            b_skip = False
            ii = i_side
            If myeeprom.virtualside > 0 Then
                ' Virtual pages are 16 apart here. With virtualside 8, page i_side is requested as
                ' 128 + i_side, and the label shows that number in hex.
                ii = 16 * myeeprom.virtualside + i_side
            ElseIf Not myeeprom.sides_are_continual And i_side <> 0 Then
                If Not myeeprom.sides.ToString.Contains(i_side) Then
                    b_skip = True
                End If
            End If
            If Not b_skip Then
                ' The page length is fixed at 256 bytes, or 64 blocks, whatever lenght1 and
                ' lenght2 hold.
                Dim iLen As Integer = 256
                ProgressBar1.Value = 0
                Me.Text = set_string(641, "Datenübertragung")
                Me.Label1.Text = set_string(423, "Gerät: ") & myeeprom.o_owner.GetName()
                Me.Label2.Text = set_string(424, "Daten vom EEPROM Seite: ") & Hex(ii) & set_string(425, " werden gelesen")
                ProgressBar1.Maximum = CInt(iLen / 4)
                ProgressBar1.Step = 1
                Me.StartPosition = FormStartPosition.CenterScreen
                form_main.Cursor = System.Windows.Forms.Cursors.Default
                For i = 0 To iLen / 4 - 1
                    ProgressBar1.PerformStep()
                    Application.DoEvents()
                    If b_continue = False Then
                        wdh = 0
                        myeeprom.c_eepromvalues = CType(temp.Clone, Collection())
                        Exit Sub
                    End If


                    Dim side As Short
                    Dim offset As Short
                    ' With virtualside 8, side is 0 and offset is i_side.
                    If myeeprom.virtualside > 0 Then
                        side = 0
                        offset = i_side
                    Else
                        side = i_side
                        offset = 0
                    End If
                    Dim cellNo As Long
                    cellNo = offset * 256 + 0 + 4 * i
                    ' Reading ends after the block at cell 2324. Example: page 9 reads cells 2304
                    ' to 2327 in six blocks, and every later page starts above 2324, so it
                    ' requests nothing.
                    If cellNo > 2324 Then Exit For
                    ' Slots marked from the header get four 00 cells and no request. wdh is set to
                    ' 1 for the next request.
                    If EEbyte_written.Contains(cellNo) Then
                        Dim temp_cell As New memory_cell("00")
                        myeeprom.c_eepromvalues(side).Add(temp_cell, cellNo.ToString)
                        Dim temp_cell2 As New memory_cell("00")
                        myeeprom.c_eepromvalues(side).Add(temp_cell2, (cellNo + 1).ToString)
                        Dim temp_cell3 As New memory_cell("00")
                        myeeprom.c_eepromvalues(side).Add(temp_cell3, (cellNo + 2).ToString)
                        Dim temp_cell4 As New memory_cell("00")
                        myeeprom.c_eepromvalues(side).Add(temp_cell4, (cellNo + 3).ToString)
                        wdh = 1
                        Continue For
                    End If
                    ' Same request loop and status handling as in load_eeprom.
                    Do
                        Dim str As String = speicher_lesen(ii, Modul_OBDAVIO.Right("00" & Hex(i * 4), 2), myeeprom.o_owner.s_class.Substring(0, 1), myeeprom.o_owner.serialnumber, wdh)
                        If str = "weiter" Then
                            wdh += 1
                            Application.DoEvents()
                        ElseIf str = "fehler" Then
                            form_main.s_QBuf = "error"
                            Exit Do
                        ElseIf str = "stop" Then
                            wdh = 0
                            MessageBox.Show(set_string(428, "Übertragungsfehler"))
                            Me.Close()
                            Exit Sub
                        ElseIf (str = "needProgM") Then
                            wdh = 0
                            MessageBox.Show(Module_MultiLanguage.set_string(1463, "Programmiermodus aktivieren"))
                            Me.Close()
                            Exit Sub
                        ElseIf str = "fertig" Then
                            Exit Do
                        End If
                    Loop
                    ' For page 0 this empties collection 0, where every page of this read is
                    ' stored.
                    If i = 0 Then
                        myeeprom.c_eepromvalues(i_side).Clear()
                    End If
                    Dim i_again As Short = 0
                    While form_main.s_QBuf = "%8"
                        Threading.Thread.Sleep(200)
                        i_again += 1
                        If i_again = 20 Then
                            Exit While
                        End If
                    End While
                    If i_again = 20 Then
                        form_main.s_TraceBuf = ""
                        form_main.b_QOk = True
                        i -= 1
                        wdh = 1
                    ElseIf form_main.s_QBuf.Length = 9 Then
                        ' The four bytes go to keys cellNo to cellNo + 3 of collection 0.
                        Dim temp_cell As New memory_cell(form_main.s_QBuf.Substring(1, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell, cellNo.ToString)
                        Dim temp_cell2 As New memory_cell(form_main.s_QBuf.Substring(3, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell2, (cellNo + 1).ToString)
                        Dim temp_cell3 As New memory_cell(form_main.s_QBuf.Substring(5, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell3, (cellNo + 2).ToString)
                        Dim temp_cell4 As New memory_cell(form_main.s_QBuf.Substring(7, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell4, (cellNo + 3).ToString)
                        wdh = 2
                        ' Cells 16 to 19 hold four values t1 to t4, one per area of 704 bytes (16
                        ' slots of 44 bytes): 40 to 743, 744 to 1447, 1448 to 2151, and from 2152
                        ' on. The first t slots of each area are read, and the rest are marked for
                        ' 00. Example: t1 = 3 marks cells 172, 176, ... 740. A value of 16 or more
                        ' marks nothing in its area.
                        If cellNo = 16 Then
                            Dim t1 As Short = CInt("&H" & form_main.s_QBuf.Substring(1, 2))
                            Dim t2 As Short = CInt("&H" & form_main.s_QBuf.Substring(3, 2))
                            Dim t3 As Short = CInt("&H" & form_main.s_QBuf.Substring(5, 2))
                            Dim t4 As Short = CInt("&H" & form_main.s_QBuf.Substring(7, 2))
                            Dim ia As Short

                            ' The bases and 44 are multiples of 4, so every marked cell lines up
                            ' with a block start. Cell 16 arrives before any area cell, so the set
                            ' is complete in time.
                            For ia = 40 + 44 * t1 To 743 Step 4
                                EEbyte_written.Add(ia, ia.ToString)
                            Next
                            For ia = 744 + 44 * t2 To 1447 Step 4
                                EEbyte_written.Add(ia, ia.ToString)
                            Next
                            For ia = 1448 + 44 * t3 To 2151 Step 4
                                EEbyte_written.Add(ia, ia.ToString)
                            Next
                            ' This range runs to 2556, but cells above 2324 are never reached.
                            For ia = 2152 + 44 * t4 To 2556 Step 4
                                EEbyte_written.Add(ia, ia.ToString)
                            Next

                        End If

                    ElseIf form_main.s_QBuf = "%0" Then
                        i -= 1
                        wdh = 2
                    ElseIf form_main.s_TraceBuf.StartsWith("$28") Then
                        form_main.s_TraceBuf = ""
                        form_main.b_QOk = True
                        i -= 1
                        wdh = 1
                    ElseIf form_main.s_QBuf = "error" Then
                        ' An error here only repeats the block, without the extra step back that
                        ' load_eeprom takes.
                        form_main.s_QBuf = "%FFFFFFFF"
                        form_main.b_QOk = True
                        i -= 1
                        wdh = 1
                    End If

                Next
                wdh = 0
            End If
        Next
        ' Reached only after every page; this marks the memory as loaded and sets loadOK.
        myeeprom.b_selected = True
        myeeprom.Status = "a"
        form_main.UpdateTree(False)
        loadOK = True
    End Sub
    ''' <summary>
    ''' Reads through the FBI1210 adapter in 8-byte blocks, with a fixed 100 ms wait per request and
    ''' no retries. The adapter is opened with "(0101". "(0100" is sent at the end of a full read,
    ''' on cancel and when the chip check fails.
    ''' </summary>
    Private Sub load_eeprom_fbi1210()
        ' Snapshot restored on cancel, as in load_eeprom.
        Dim temp(8) As Collection
        temp = myeeprom.copy_values()
        Dim ii As Short
        Dim b_skip As Boolean
        Dim i_side As Short
        Dim i As Short
        Dim EEbyte_written(255, 256) As Boolean

        If form_main.SP_Bus.IsOpen = False Then
            MessageBox.Show(set_string(422, "Daten noch nicht ausgelesen. Bitte in den Online-Modus gehen."))
            Exit Sub
        End If
        Dim maxside As Integer
        If myeeprom.sides_are_continual Then
            maxside = myeeprom.sides
        Else
            ' maxside is sides, or only the last digit of sides; ssides is not used.
            maxside = Modul_OBDAVIO.Right(myeeprom.sides.ToString, 1)
        End If

        i_side = 0
        SerialPort_senden("(0101")
        Threading.Thread.Sleep(100)
        Dim temp_ASCII As Char = "3"
        ' The chip letter used in every command depends on the owner type: C for Ami11110Module
        ' and Ami11603Module, 7 for TcuDevice, and 3 for all others.
        Select Case myeeprom.o_owner.GetType
            Case GetType(Ami11110Module), GetType(Ami11603Module)
                temp_ASCII = "C"
            Case GetType(TcuDevice)
                temp_ASCII = "7"
            Case Else
                temp_ASCII = "3"
        End Select

        ' Chip check: the command "-0" + letter + "A" + 20 zeros must leave "-00" in s_QBuf within
        ' the 100 ms wait. Otherwise nothing is read and loadOK stays False.
        SerialPort_senden("-0" & temp_ASCII & "A000000000000000000000")
        Threading.Thread.Sleep(100)
        If form_main.s_QBuf = "-00" Then
        Else
            MessageBox.Show("Kein passender EEPROM im FBI1210")
            SerialPort_senden("(0100")
            Me.Close()
            Exit Sub
        End If

        For i_side = 0 To maxside

            If myeeprom.o_owner.GetType() Is GetType(Ami11603Module) Then
                If i_side = 2 Then
                    ' Same area map as in load_eeprom, with two differences: only pages 0 to 34
                    ' start flagged, and when bit value 4 of page 0 byte 3 is set, pages 70 to 76
                    ' (from byte 24 of page 70) are flagged instead of cleared.
                    For x = 0 To 34
                        For xx = 0 To 255
                            EEbyte_written(x, xx) = True
                        Next
                    Next
                    For x = 0 To 255
                        Dim mybyte As Byte
                        If x <= 127 Then
                            mybyte = myeeprom.get_byte(0, 128 + x)
                        Else
                            mybyte = myeeprom.get_byte(1, x - 128)
                        End If

                        For xx = 0 To 31
                            EEbyte_written(2 + mybyte \ 8, (mybyte Mod 8) * 32 + xx) = False


                        Next
                    Next

                    If (myeeprom.get_byte(0, 3) And 4) = 4 Then
                        For fx = 70 To 76
                            For xx = 0 To 255
                                If fx = 70 And xx = 0 Then xx = 24
                                EEbyte_written(fx, xx) = True
                            Next
                        Next
                    End If
                End If
            End If
            If myeeprom.o_owner.GetType() Is GetType(Ami11110Module) Or myeeprom.o_owner.GetType() Is GetType(W2StationConfig) Then
                ' Same page 15 map as in load_eeprom, for pages 16 to 31 and 64 to 79.
                If i_side = 16 Then
                    For x = 0 To 255
                        For xx = 0 To 255
                            EEbyte_written(x, xx) = True
                        Next
                    Next

                    For x = 0 To 31
                        Dim w_number As Short = 16 + ((x * 8) \ 16)
                        For y = 0 To 7
                            If myeeprom.get_bit(15, x, y) = False Then
                                For xx = 0 To 15
                                    EEbyte_written(w_number, (((x Mod 2) * 128) + (y * 16) + xx) Mod 256) = False
                                Next
                            End If
                        Next
                    Next
                    For x = 0 To 31
                        Dim w_number As Short = 64 + ((x * 8) \ 16)
                        For y = 0 To 7
                            If myeeprom.get_bit(15, x + 128, y) = False Then
                                For xx = 0 To 15
                                    EEbyte_written(w_number, (((x Mod 2) * 128) + (y * 16) + xx)) = False
                                Next
                            End If
                        Next
                    Next
                End If

            End If
            b_skip = False
            ii = i_side
            If myeeprom.virtualside > 0 Then
                ' As in load_eeprom, ii is the page read; its bytes go into page 0 at offset
                ' i_side * 256.
                ii = 10 * myeeprom.virtualside + i_side
            ElseIf Not myeeprom.sides_are_continual And i_side <> 0 Then
                ' The page digit must appear in the decimal form of sides; ssides is ignored here.
                If Not myeeprom.sides.ToString.Contains(i_side) Then
                    b_skip = True
                End If
            End If
            If Not b_skip Then
                Dim iLen As Integer
                ' When lenght2 is set, it applies to every page after page 0; otherwise lenght1 is
                ' used.
                If i_side > 0 And myeeprom.lenght2 > 0 Then
                    iLen = myeeprom.lenght2
                Else
                    iLen = myeeprom.lenght1
                End If


                ProgressBar1.Value = 0
                Me.Text = set_string(641, "Datenübertragung")
                Me.Label1.Text = set_string(423, "Gerät: ") & "FBI1210"
                Me.Label2.Text = set_string(424, "Daten vom EEPROM Seite: ") & ii & set_string(425, " werden gelesen")
                ' One step per 8-byte block. A length of 255 still gives 32 blocks, because 255 /
                ' 8 - 1 = 30.875 rounds to 31 for the Short counter.
                ProgressBar1.Maximum = CInt(iLen / 8)
                ProgressBar1.Step = 1
                Me.StartPosition = FormStartPosition.CenterScreen
                form_main.Cursor = System.Windows.Forms.Cursors.Default
                For i = 0 To iLen / 8 - 1
                    If (myeeprom.o_owner.GetType Is GetType(Ami11603Module)) AndAlso (i_side >= 2) Then
                        ' A flagged block gets eight FF cells at keys 8i to 8i + 7 of
                        ' c_eepromvalues(ii), and no request is sent.
                        If EEbyte_written(ii, i * 8) = True Then
                            If myeeprom.c_eepromvalues(ii).Contains((8 * i).ToString) Then
                                myeeprom.c_eepromvalues(ii).Remove((8 * i).ToString)
                            End If
                            If myeeprom.c_eepromvalues(ii).Contains((1 + 8 * i).ToString) Then
                                myeeprom.c_eepromvalues(ii).Remove((1 + 8 * i).ToString)
                            End If
                            If myeeprom.c_eepromvalues(ii).Contains((2 + 8 * i).ToString) Then
                                myeeprom.c_eepromvalues(ii).Remove((2 + 8 * i).ToString)
                            End If
                            If myeeprom.c_eepromvalues(ii).Contains((3 + 8 * i).ToString) Then
                                myeeprom.c_eepromvalues(ii).Remove((3 + 8 * i).ToString)
                            End If
                            Dim temp_cell As New memory_cell("FF")
                            myeeprom.c_eepromvalues(ii).Add(temp_cell, (8 * i).ToString)
                            Dim temp_cell2 As New memory_cell("FF")
                            myeeprom.c_eepromvalues(ii).Add(temp_cell2, (1 + 8 * i).ToString)
                            Dim temp_cell3 As New memory_cell("FF")
                            myeeprom.c_eepromvalues(ii).Add(temp_cell3, (2 + 8 * i).ToString)
                            Dim temp_cell4 As New memory_cell("FF")
                            myeeprom.c_eepromvalues(ii).Add(temp_cell4, (3 + 8 * i).ToString)
                            For ic As Integer = 4 To 7
                                If myeeprom.c_eepromvalues(ii).Contains((ic + 8 * i).ToString) Then
                                    myeeprom.c_eepromvalues(ii).Remove((ic + 8 * i).ToString)
                                End If
                                myeeprom.c_eepromvalues(ii).Add(New memory_cell("FF"), (ic + 8 * i).ToString)
                            Next
                            ProgressBar1.PerformStep()
                            Application.DoEvents()
                            Continue For
                        End If
                    ElseIf (myeeprom.o_owner.GetType Is GetType(Ami11110Module)) Or (myeeprom.o_owner.GetType Is GetType(W2StationConfig)) Then
                        If ((i_side >= 16 And i_side <= 31) Or (i_side >= 64 And i_side <= 79)) Then
                            If EEbyte_written(ii, i * 8) = True Then
                                If myeeprom.c_eepromvalues(ii).Contains((8 * i).ToString) Then
                                    myeeprom.c_eepromvalues(ii).Remove((8 * i).ToString)
                                End If
                                If myeeprom.c_eepromvalues(ii).Contains((1 + 8 * i).ToString) Then
                                    myeeprom.c_eepromvalues(ii).Remove((1 + 8 * i).ToString)
                                End If
                                If myeeprom.c_eepromvalues(ii).Contains((2 + 8 * i).ToString) Then
                                    myeeprom.c_eepromvalues(ii).Remove((2 + 8 * i).ToString)
                                End If
                                If myeeprom.c_eepromvalues(ii).Contains((3 + 8 * i).ToString) Then
                                    myeeprom.c_eepromvalues(ii).Remove((3 + 8 * i).ToString)
                                End If
                                Dim temp_cell As New memory_cell("FF")
                                myeeprom.c_eepromvalues(ii).Add(temp_cell, (8 * i).ToString)
                                Dim temp_cell2 As New memory_cell("FF")
                                myeeprom.c_eepromvalues(ii).Add(temp_cell2, (1 + 8 * i).ToString)
                                Dim temp_cell3 As New memory_cell("FF")
                                myeeprom.c_eepromvalues(ii).Add(temp_cell3, (2 + 8 * i).ToString)
                                Dim temp_cell4 As New memory_cell("FF")
                                myeeprom.c_eepromvalues(ii).Add(temp_cell4, (3 + 8 * i).ToString)
                                For ic As Integer = 4 To 7
                                    If myeeprom.c_eepromvalues(ii).Contains((ic + 8 * i).ToString) Then
                                        myeeprom.c_eepromvalues(ii).Remove((ic + 8 * i).ToString)
                                    End If
                                    myeeprom.c_eepromvalues(ii).Add(New memory_cell("FF"), (ic + 8 * i).ToString)
                                Next
                                ProgressBar1.PerformStep()
                                Application.DoEvents()
                                Continue For
                            End If
                        End If
                    End If

                    ProgressBar1.PerformStep()
                    Application.DoEvents()
                    ' Cancel restores the snapshot taken before the chip check.
                    If b_continue = False Then
                        myeeprom.c_eepromvalues = CType(temp.Clone, Collection())
                        SerialPort_senden("(0100")
                        Exit Sub
                    End If
                    ' The address is the page followed by the block offset, two hex digits each.
                    ' Example: page 18, block 3 gives "1218", so for an Ami11110Module the command
                    ' is "-2CA01218" followed by 16 zeros.
                    Dim sAdresse As String = Modul_OBDAVIO.Right("00" & Hex(ii), 2) & Modul_OBDAVIO.Right("00" & Hex(i * 8), 2)
                    SerialPort_senden("-2" & temp_ASCII & "A0" & sAdresse & "0000000000000000")
                    Threading.Thread.Sleep(100)
                    ' The first block of a page clears the collection at index i_side before
                    ' storing.
                    If i = 0 Then
                        myeeprom.c_eepromvalues(i_side).Clear()
                    End If
                    ' A 17-character reply carries eight two-digit hex bytes after its first
                    ' character. Any other length leaves that block's cells untouched, and the
                    ' read goes on to the next block.
                    If form_main.s_QBuf.Length = 17 Then
                        Dim side As Short
                        Dim offset As Short
                        ' Virtual pages go into collection 0 at i_side * 256, as in load_eeprom.
                        If myeeprom.virtualside > 0 Then
                            side = 0
                            offset = i_side
                        Else
                            side = i_side
                            offset = 0
                        End If

                        ' Old cells under the eight keys are removed first, because Collection.Add
                        ' throws on an existing key.
                        If myeeprom.c_eepromvalues(side).Contains((offset * 256 + 0 + 8 * i).ToString) Then
                            myeeprom.c_eepromvalues(side).Remove((offset * 256 + 0 + 8 * i).ToString)
                        End If
                        If myeeprom.c_eepromvalues(side).Contains((offset * 256 + 1 + 8 * i).ToString) Then
                            myeeprom.c_eepromvalues(side).Remove((offset * 256 + 1 + 8 * i).ToString)
                        End If
                        If myeeprom.c_eepromvalues(side).Contains((offset * 256 + 2 + 8 * i).ToString) Then
                            myeeprom.c_eepromvalues(side).Remove((offset * 256 + 2 + 8 * i).ToString)
                        End If
                        If myeeprom.c_eepromvalues(side).Contains((offset * 256 + 3 + 8 * i).ToString) Then
                            myeeprom.c_eepromvalues(side).Remove((offset * 256 + 3 + 8 * i).ToString)
                        End If
                        If myeeprom.c_eepromvalues(side).Contains((offset * 256 + 4 + 8 * i).ToString) Then
                            myeeprom.c_eepromvalues(side).Remove((offset * 256 + 4 + 8 * i).ToString)
                        End If
                        If myeeprom.c_eepromvalues(side).Contains((offset * 256 + 5 + 8 * i).ToString) Then
                            myeeprom.c_eepromvalues(side).Remove((offset * 256 + 5 + 8 * i).ToString)
                        End If
                        If myeeprom.c_eepromvalues(side).Contains((offset * 256 + 6 + 8 * i).ToString) Then
                            myeeprom.c_eepromvalues(side).Remove((offset * 256 + 6 + 8 * i).ToString)
                        End If
                        If myeeprom.c_eepromvalues(side).Contains((offset * 256 + 7 + 8 * i).ToString) Then
                            myeeprom.c_eepromvalues(side).Remove((offset * 256 + 7 + 8 * i).ToString)
                        End If

                        Dim temp_cell As New memory_cell(form_main.s_QBuf.Substring(1, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell, (offset * 256 + 0 + 8 * i).ToString)
                        Dim temp_cell2 As New memory_cell(form_main.s_QBuf.Substring(3, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell2, (offset * 256 + 1 + 8 * i).ToString)
                        Dim temp_cell3 As New memory_cell(form_main.s_QBuf.Substring(5, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell3, (offset * 256 + 2 + 8 * i).ToString)
                        Dim temp_cell4 As New memory_cell(form_main.s_QBuf.Substring(7, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell4, (offset * 256 + 3 + 8 * i).ToString)
                        Dim temp_cell5 As New memory_cell(form_main.s_QBuf.Substring(9, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell5, (offset * 256 + 4 + 8 * i).ToString)
                        Dim temp_cell6 As New memory_cell(form_main.s_QBuf.Substring(11, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell6, (offset * 256 + 5 + 8 * i).ToString)
                        Dim temp_cell7 As New memory_cell(form_main.s_QBuf.Substring(13, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell7, (offset * 256 + 6 + 8 * i).ToString)
                        Dim temp_cell8 As New memory_cell(form_main.s_QBuf.Substring(15, 2))
                        myeeprom.c_eepromvalues(side).Add(temp_cell8, (offset * 256 + 7 + 8 * i).ToString)
                    End If

                Next
            End If
        Next
        ' Reached only after every page; this marks the memory as loaded, sets loadOK and then
        ' releases the adapter.
        myeeprom.b_selected = True
        myeeprom.Status = "a"
        form_main.UpdateTree(False)
        loadOK = True
        SerialPort_senden("(0100")
    End Sub
End Class
