' Reads a device's EEPROM pages over the serial bus into myeeprom.c_eepromvalues while showing
' progress, with a cancel button that rolls the data back. When the form is shown, modus picks the
' work: 0 only displays the form with no way to cancel, 1 runs load_eeprom (which hands a
' video-config device at virtualside 8 to selective_load), and 2 runs load_eeprom_fbi1210; after a
' load the form sets modus back to 0 and closes itself. Each loader first takes a snapshot of the
' page collections and then walks pages and fixed-size blocks. After each Application.DoEvents it
' polls b_continue, so a cancel click or closing the form stops it; on success it marks the EEPROM
' loaded and refreshes form_main's tree. Replies arrive through form_main.s_QBuf, s_TraceBuf and
' b_QOk, which the loaders both read and reset, and under Option Compare Text every = comparison
' of those strings ignores case.
Option Compare Text

Public Class Form_Fortschritt

    ''' <summary>
    ''' Run flag polled by the loaders after each block's DoEvents. It is True only from Shown until
    ''' the cancel button or FormClosing clears it. Reading False makes a loader put back its
    ''' snapshot and return.
    ''' </summary>
    Public b_continue As Boolean = False
    ''' <summary>
    ''' EEPROM model the loaders fill. It must be assigned before the form is shown with modus 1 or
    ''' 2, because every loader dereferences it, its owner device and its page collections without a
    ''' check.
    ''' </summary>
    Public myeeprom As eeprom

    ''' <summary>
    ''' Only lowers flags and closes nothing. The running loader sees b_continue = False at its next
    ''' DoEvents, restores the snapshot and returns, and the Shown handler then closes the form.
    ''' </summary>
    Private Sub abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_abbrechen.Click
        b_continue = False
        form_main.werkszustand_laden = False

    End Sub

    ''' <summary>
    ''' The chosen load runs synchronously inside the Shown event, so the form is already visible
    ''' while the DoEvents calls in the loaders keep it and its cancel button responsive. b_continue
    ''' and loadOK are reset first, so an instance shown again after a cancel starts fresh.
    ''' </summary>
    Private Sub Form_Fortschritt_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        b_continue = True
        loadOK = False
        b_abbrechen.Text = Module_MultiLanguage.set_string(8, "Abbrechen")

        ' With the read/write protocol suppressed, form_main.datatransfer stays True for the whole
        ' transfer. FormClosing sets it back to False in every case, so the flag never outlives
        ' the form.
        If My.Settings.suppressReadWriteProtocol Then
            form_main.datatransfer = True
        End If
        Select Case modus
            ' Display-only mode: hiding both the cancel button and the control box leaves the user
            ' no way to abort from this form.
            Case 0
                b_abbrechen.Visible = False
                Me.ControlBox = False
            Case 1
                ' Mode 1 reads through speicher_lesen with reply-code retries; mode 2 reads
                ' through the FBI1210 interface in load_eeprom_fbi1210.
                load_eeprom()
                ' modus is reset before Close so that the next Show of this instance falls back to
                ' display-only mode. Close raises FormClosing, which clears b_continue and
                ' datatransfer.
                modus = 0
                Me.Close()
            Case 2
                load_eeprom_fbi1210()
                modus = 0
                Me.Close()
        End Select

    End Sub

    ''' <summary>
    ''' Set False on Shown and True only when a loader reaches its normal end. After the form closes
    ''' it therefore separates a completed read from a cancel, an abort, a closed bus or a cancelled
    ''' page dialog.
    ''' </summary>
    Public loadOK As Boolean
    ''' <summary>
    ''' 0 = display only, 1 = load_eeprom, 2 = load_eeprom_fbi1210. Any other value does nothing in
    ''' Shown.
    ''' </summary>
    Public modus As Integer = 0

    ''' <summary>
    ''' Whatever closes the form, this stops any loader still polling b_continue and ends
    ''' form_main's datatransfer state.
    ''' </summary>
    Private Sub Form_Fortschritt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        b_continue = False
        form_main.datatransfer = False
    End Sub

    ''' <summary>
    ''' Reads every existing page in 4-byte blocks through speicher_lesen, retrying according to the
    ''' reply code, and stores each byte as a memory_cell keyed by its decimal offset. Blocks that
    ''' the device's function tables mark as deleted are filled with FF without a bus request.
    ''' </summary>
    Public Sub load_eeprom()
        ' The owner is matched on its ToString text. Only an owner whose text contains
        ' VideoConfigDevice, with videokonfiguration set and virtualside 8, is read by
        ' selective_load instead.
        If myeeprom.o_owner.ToString.Contains("VideoConfigDevice") Then
            If DirectCast(myeeprom.o_owner, VideoConfigDevice).videokonfiguration Then
                If myeeprom.virtualside = 8 Then
                    selective_load()
                    Exit Sub
                End If
            End If
        End If
        ' FBO devices are read as 255 bytes on page 0 and on every other page, whatever lengths
        ' the model held before.
        If myeeprom.o_owner.ToString.Contains("FboDevice") Then
            myeeprom.lenght1 = 255
            myeeprom.lenght2 = 255
        End If

        'Backupvariable einführen um Rücksetzen zu ermöglichen
        Dim old_eepromvalues(8) As Collection
        ' Snapshot taken before any page changes, put back on cancel.
        old_eepromvalues = myeeprom.copy_values()
        ' Retry counter handed to speicher_lesen on every call. It is incremented on each
        ' "weiter", set to 1 or 2 by the reply handlers below, and set to 0 when a page ends or
        ' the read stops.
        Dim i_retries As Short = 0

        Dim j As Short
        Dim i_side As Short
        Dim side_doesnt_exist As Boolean
        Dim i_eeprom_page As Short
        ' Indexed by page and byte offset; True marks a byte whose block is written as FF instead
        ' of read. It is built only when the loop reaches page 2 (Ami11603Module) or page 16
        ' (Ami11110Module, W2StationConfig) and then holds for all later pages. The ascending page
        ' order guarantees that pages 0, 1 and 15, whose tables drive it, are already read.
        Dim deleted(255, 256) As Boolean
        ' True once an error reply has come since the last good 9-character reply; the error
        ' branch uses it to decide how far to step back.
        Dim error_occured As Boolean = False

        ' Without an open bus nothing is read and the snapshot is simply dropped; loadOK stays
        ' False.
        If Not form_main.SP_Bus.IsOpen Then
            MessageBox.Show(Module_MultiLanguage.set_string(422, "Daten noch nicht ausgelesen. Bitte in den Online-Modus gehen."))
            Exit Sub
        End If

        ' Highest page number to visit; the loop below includes it. With non-continual pages and
        ' ssides "0", the decimal digits of sides list the pages and the last digit is the
        ' highest. For example, sides 124 gives pages 0, 1, 2 and 4, and page 3 is skipped later
        ' because "124" has no "3".
        Dim i_navi_number_of_sides As Integer
        If myeeprom.sides_are_continual Then
            i_navi_number_of_sides = myeeprom.sides
        Else
            If myeeprom.ssides = "0" Then
                i_navi_number_of_sides = Modul_OBDAVIO.Right(myeeprom.sides.ToString, 1)
            Else
                i_navi_number_of_sides = myeeprom.sides
            End If
        End If
        ' Only the exact type matches, not subclasses. With dialog index n the read covers pages
        ' 0..min(6n + 1, sides) and loadSides becomes 5n; n = 2 gives pages 0..13 (if sides
        ' allows) and loadSides 10. Cancelling the dialog closes the form before any page changed.
        If myeeprom.o_owner.GetType Is GetType(PagedDevice) Then
            If dialogSelectReadPages.ShowDialog = Windows.Forms.DialogResult.OK Then
                i_navi_number_of_sides = Math.Min(dialogSelectReadPages.cbPageNumber.SelectedIndex * 6 + 1, myeeprom.sides)
                DirectCast(myeeprom.o_owner, PagedDevice).loadSides = dialogSelectReadPages.cbPageNumber.SelectedIndex * 5
            Else
                Close()
                Exit Sub
            End If
        End If
        ' The default button is No. Answering No reads only page 0 and sets loadSidesFromDatabase
        ' on the owner.
        If myeeprom.o_owner.GetType Is GetType(Cai2000Device) Then
            If MessageBox.Show(Module_MultiLanguage.set_string(1616, "Read out control functions and intern calls"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                i_navi_number_of_sides = 0
                DirectCast(myeeprom.o_owner, Cai2000Device).loadSidesFromDatabase = True
            End If
        End If
        ' Pages are visited in ascending order, which the deleted table relies on: its source
        ' pages come before the pages it covers.
        For i_side = 0 To i_navi_number_of_sides
            ' At page 2 the deleted table is rebuilt. Pages 0..76 start fully deleted, then each
            ' function number n found at page 0 offsets 128..255 and page 1 offsets 0..127 revives
            ' its 32-byte slot at page 2 + n \ 8, offset (n Mod 8) * 32. For n = 13 that is page
            ' 3, bytes 160..191.
            If (myeeprom.o_owner.GetType Is GetType(Ami11603Module)) AndAlso (i_side = 2) Then
                For j = 0 To 76 Step 1
                    For k = 0 To 255
                        deleted(j, k) = True
                    Next
                Next
                'Gelöschte Funktionen löschen
                For j = 0 To 255
                    Dim function_number As Byte
                    If j <= 127 Then
                        function_number = CType(myeeprom.get_byte(0, 128 + j), Byte)
                    Else
                        function_number = CType(myeeprom.get_byte(1, j - 128), Byte)
                    End If
                    ' Eight 32-byte slots fill one 256-byte page, so function numbers 0..255 map
                    ' onto pages 2..33.
                    For k = 0 To 31
                        deleted(2 + function_number \ 8, (function_number Mod 8) * 32 + k) = False
                    Next
                Next
                ' When bit value 4 of page 0 byte 3 is set, pages 70..76 are kept whole, except
                ' page 70 offsets 0..23: the jump to k = 24 skips them, so they stay deleted.
                If ((CType(myeeprom.get_byte(0, 3), Byte) And 4) = 4) Then
                    For j = 70 To 76 Step 1
                        For k = 0 To 255
                            If j = 70 And k = 0 Then
                                k = 24
                            End If
                            deleted(j, k) = False
                        Next
                    Next
                End If

            End If
            ' At page 16 every page starts deleted. Each bit of page 15 bytes 0..31 then stands
            ' for a 16-byte slot on pages 16..31, and bytes 128..159 do the same for pages 64..79;
            ' a clear bit keeps the slot. Byte j covers page 16 + j \ 2 (or 64 + j \ 2) from
            ' offset (j Mod 2) * 128, and bit k adds k * 16, so j = 5, k = 3 gives page 18, bytes
            ' 176..191.
            If ((myeeprom.o_owner.GetType Is GetType(Ami11110Module)) Or (myeeprom.o_owner.GetType Is GetType(W2StationConfig))) AndAlso (i_side = 16) Then
                For j = 0 To 255
                    For k = 0 To 255
                        deleted(j, k) = True
                    Next
                Next
                'Gelöschte Funktionen löschen
                For j = 0 To 31
                    Dim jside As Short = 16 + (j * 8) \ 16
                    For k = 0 To 7
                        If myeeprom.get_bit(15, CType(j, String), k) = False Then
                            For m = 0 To 15
                                deleted(jside, ((j Mod 2) * 128 + k * 16 + m) Mod 256) = False
                            Next
                        End If
                    Next
                Next
                For j = 0 To 31
                    Dim jside As Short = 64 + (j * 8) \ 16
                    For k = 0 To 7
                        If myeeprom.get_bit(15, CType(j + 128, String), k) = False Then
                            For m = 0 To 15
                                deleted((jside), ((j Mod 2) * 128 + k * 16 + m)) = False
                            Next
                        End If
                    Next
                Next

            End If
            ' With a virtualside, the requested page is shifted by 10 per virtual side and no
            ' existence check is made. Otherwise a non-continual page other than 0 must appear
            ' among the digits of sides or, when ssides is set, as a two-digit hex code inside
            ' ssides (page 10 looks for "0A").
            side_doesnt_exist = False
            i_eeprom_page = i_side
            If myeeprom.virtualside > 0 Then
                'Positionen durch virtualside verschieben
                i_eeprom_page = 10 * myeeprom.virtualside + i_side
            ElseIf Not myeeprom.sides_are_continual And i_side <> 0 Then
                'überprüfen ob die Seite existieren kann
                If myeeprom.ssides = "0" Then
                    ' The Short is turned into its decimal text for this substring test, so pages
                    ' of two or more digits match their digit sequence.
                    If Not myeeprom.sides.ToString.Contains(i_side) Then
                        side_doesnt_exist = True
                    End If
                Else
                    Dim hex_i_side As String = Modul_OBDAVIO.Right("00" & Hex(i_side), 2)
                    If Not myeeprom.ssides.Contains(hex_i_side) Then
                        side_doesnt_exist = True
                    End If
                End If
            End If

            If Not side_doesnt_exist Then

                Dim i_side_lenght As Integer
                'Längenbestimmung (in Abhängigkeit von der Seite)
                If i_side > 0 And myeeprom.lenght2 > 0 Then
                    i_side_lenght = myeeprom.lenght2
                Else
                    i_side_lenght = myeeprom.lenght1
                End If

                ' The labels and progress bar restart for every page. The maximum is the number of
                ' 4-byte blocks, and the fractional quotient is rounded when converted, so a
                ' 255-byte page gives 64 steps.
                ProgressBar1.Value = 0
                Me.Text = Module_MultiLanguage.set_string(641, "Datenübertragung")
                Label1.Text = Module_MultiLanguage.set_string(423, "Gerät: ") & myeeprom.o_owner.GetName()
                Label2.Text = Module_MultiLanguage.set_string(424, "Daten vom EEPROM Seite: ") & i_eeprom_page & Module_MultiLanguage.set_string(425, " werden gelesen")
                ProgressBar1.Maximum = i_side_lenght / 4
                ProgressBar1.Step = 1
                StartPosition = FormStartPosition.CenterScreen
                form_main.Cursor = Cursors.Default
                Dim j_ As Short
                ' j counts 4-byte blocks. The Double limit is rounded to the loop's Short type, so
                ' a 255-byte page also reads 64 blocks, offsets 0..252. Handlers below repeat a
                ' block by setting j = j - 1 before Next.
                For j = 0 To i_side_lenght / 4 - 1
                    'Wenn die Seite ein Beerbeiter ist, wurde dieser gelöscht
                    If (myeeprom.o_owner.GetType Is GetType(Ami11603Module)) AndAlso (i_side >= 2) AndAlso deleted(i_eeprom_page, j * 4) Then
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((4 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((4 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((1 + 4 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((1 + 4 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((2 + 4 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((2 + 4 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((3 + 4 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((3 + 4 * j).ToString)
                        End If

                        Dim tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (4 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (1 + 4 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (2 + 4 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (3 + 4 * j).ToString)
                        ProgressBar1.PerformStep()
                        Application.DoEvents()

                    ElseIf ((myeeprom.o_owner.GetType Is GetType(Ami11110Module)) Or (myeeprom.o_owner.GetType Is GetType(W2StationConfig))) AndAlso ((((i_side >= 16) And (i_side <= 31)) Or ((i_side >= 64) And (i_side <= 79)))) AndAlso deleted(i_eeprom_page, j * 4) Then
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((4 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((4 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((1 + 4 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((1 + 4 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((2 + 4 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((2 + 4 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((3 + 4 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((3 + 4 * j).ToString)
                        End If

                        Dim tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (4 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (1 + 4 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (2 + 4 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (3 + 4 * j).ToString)
                        ProgressBar1.PerformStep()
                        Application.DoEvents()

                    Else
                        ProgressBar1.PerformStep()
                        Application.DoEvents()
                        ' The cancel check follows DoEvents so that a click queued during the last
                        ' block is seen here. On cancel the snapshot array is put back (Clone
                        ' copies the array, not the collections it holds), and the method returns,
                        ' leaving Shown to close the form.
                        If Not b_continue Then
                            'ursprüngliche eeproms wieder herstellen; die geänderten verwerfen bis nix geschehen ist 
                            i_retries = 0
                            myeeprom.c_eepromvalues = CType(old_eepromvalues.Clone, Collection())
                            Exit Sub
                        End If
                        ' Retry loop. "weiter" calls again with a higher count, and "fehler" turns
                        ' into an error reply for the handling below. "stop" and "needProgM" show
                        ' a message, close the form and return without putting back the snapshot,
                        ' while "fertig" continues. Any other result repeats the call with the
                        ' same count.
                        Do
                            ' The block offset goes out as two zero-padded hex digits: block 2 is
                            ' offset 8, sent as "08", and block 63 is offset 252, sent as "FC".
                            Dim result As String = speicher_lesen(CShort(i_eeprom_page), _
                             Modul_OBDAVIO.Right("00" & Hex(j * 4), 2), _
                             CChar(myeeprom.o_owner.s_class.Substring(0, 1)), _
                             CInt(myeeprom.o_owner.serialnumber), i_retries)
                            If result = "weiter" Then
                                i_retries += 1
                                Application.DoEvents()
                            ElseIf result = "fehler" Then
                                form_main.s_QBuf = "error"
                                Exit Do
                            ElseIf result = "stop" Then
                                i_retries = 0
                                MessageBox.Show(Module_MultiLanguage.set_string(428, "Übertragungsfehler"))
                                Me.Close()
                                Exit Sub
                            ElseIf result = "needProgM" Then
                                i_retries = 0
                                MessageBox.Show(Module_MultiLanguage.set_string(1463, "Programmiermodus aktivieren"))
                                Me.Close()
                                Exit Sub
                            ElseIf result = "fertig" Then
                                Exit Do
                            End If
                        Loop
                        'Die Page wird komplett gelösch, wenn auch nur eine Adresse davon gelesen wird, der erste Eintrag ist immer vollständig
                        If j = 0 Then myeeprom.c_eepromvalues(CInt(i_side)).Clear()

                        ' A "%8" reply is waited out on this thread for up to 20 polls of 200 ms
                        ' each, about 4 seconds.
                        j_ = 0
                        Do While form_main.s_QBuf = "%8"
                            Threading.Thread.Sleep(200)
                            j_ += 1
                            If j_ = 20 Then
                                Exit Do
                            End If
                        Loop
                        ' After the wait runs out, the trace buffer is cleared, b_QOk is raised
                        ' and the same block is requested again with count 1.
                        If j_ = 20 Then
                            form_main.s_TraceBuf = ""
                            form_main.b_QOk = True

                            j = j - 1
                            i_retries = 1
                        ElseIf form_main.s_QBuf.Length = 9 Then
                            error_occured = False

                            ' With a virtualside, every page goes into collection 0 under key page
                            ' * 256 + offset, so page 2 block 3 lands at keys 524..527. Otherwise
                            ' each page has its own collection keyed by plain offset.
                            Dim i_koppelbyte As Short
                            Dim i_virtual_side As Short
                            If myeeprom.virtualside > 0 Then
                                i_koppelbyte = 0
                                i_virtual_side = i_side
                            Else
                                i_koppelbyte = i_side
                                i_virtual_side = 0
                            End If
                            ' Old cells are removed before Add because Collection.Add rejects an
                            ' existing key; a block that is read again therefore replaces its
                            ' earlier cells.
                            If (myeeprom.c_eepromvalues(i_koppelbyte).Contains((i_virtual_side * 256 + 0 + 4 * j).ToString)) Then
                                myeeprom.c_eepromvalues(i_koppelbyte).Remove((i_virtual_side * 256 + 0 + 4 * j).ToString)
                            End If
                            If myeeprom.c_eepromvalues(i_koppelbyte).Contains((i_virtual_side * 256 + 1 + 4 * j).ToString) Then
                                myeeprom.c_eepromvalues(i_koppelbyte).Remove((i_virtual_side * 256 + 1 + 4 * j).ToString)
                            End If
                            If myeeprom.c_eepromvalues(i_koppelbyte).Contains((i_virtual_side * 256 + 2 + 4 * j).ToString) Then
                                myeeprom.c_eepromvalues(i_koppelbyte).Remove((i_virtual_side * 256 + 2 + 4 * j).ToString)
                            End If
                            If myeeprom.c_eepromvalues(i_koppelbyte).Contains((i_virtual_side * 256 + 3 + 4 * j).ToString) Then
                                myeeprom.c_eepromvalues(i_koppelbyte).Remove((i_virtual_side * 256 + 3 + 4 * j).ToString)
                            End If

                            Dim tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(1, 2))
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 0 + 4 * j).ToString)
                            tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(3, 2))
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 1 + 4 * j).ToString)
                            tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(5, 2))
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 2 + 4 * j).ToString)
                            tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(7, 2))
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 3 + 4 * j).ToString)
                            i_retries = 2

                            ' After block 0 of page 0 of an FBO device, its fbo_typ is taken from
                            ' byte 0 of page 0 through o_stoarage, and i_navi_number_of_sides is
                            ' taken from sides again.
                            If ((i_virtual_side = 0) And (j = 0) AndAlso (myeeprom.o_owner.ToString.Contains("FboDevice"))) Then
                                Dim tmp_var As FboDevice = CType(myeeprom.o_owner, FboDevice)
                                tmp_var.fbo_typ = tmp_var.o_stoarage.get_byte(0, 0)
                                i_navi_number_of_sides = myeeprom.sides
                            End If
                        ElseIf form_main.s_QBuf = "%0" Then
                            j = j - 1
                            i_retries = 2
                        ElseIf form_main.s_TraceBuf.StartsWith("$28") Then
                            form_main.s_TraceBuf = ""
                            form_main.b_QOk = True
                            j = j - 1
                            i_retries = 1
                        ElseIf form_main.s_QBuf = "error" Then
                            ' On the first error since the last good reply, j drops by two (by one on
                            ' block 0), so the previous block is read again as well. Later errors
                            ' drop j by one and repeat only the current block. A good reply resets
                            ' error_occured.
                            If Not error_occured Then
                                If j > 0 Then j = j - 1
                                error_occured = True
                            End If
                            ' Before the repeat, the reply buffer holds a 9-character all-FF reply
                            ' instead of "error", and b_QOk is raised.
                            form_main.s_QBuf = "%FFFFFFFF"
                            form_main.b_QOk = True

                            j = j - 1
                            i_retries = 1

                        ElseIf form_main.s_QBuf = "%1" Then
                            j = j - 1
                        End If
                    End If
                Next
                'Ondemand wieder ausschalten
                i_retries = 0

            End If
        Next

        'Alles wurde gelesen; den Eintrag auf loaded und auf kein Change setzen
        myeeprom.b_selected = True
        ' Status "a" and b_selected are set on this normal end only; cancel, abort and early exits
        ' all return before this point.
        myeeprom.Status = "a"

        form_main.UpdateTree(False)
        loadOK = True

        ' The " 5100" command goes only to a version 3 PAK outdoor station, and only after a
        ' completed read.
        If myeeprom.o_owner.GetType Is GetType(PakOutdoorStation) Then
            If DirectCast(myeeprom.o_owner, PakOutdoorStation).pakversion = 3 Then
                SerialPort_senden(" 5100")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads a video-config EEPROM at virtualside 8 in 4-byte blocks of 256-byte pages and stores
    ''' everything in collection 0 under key page * 256 + offset. Each page stops past address 2324,
    ''' and blocks listed in addresses_to_transfer receive 00 cells without a read.
    ''' </summary>
    Private Sub selective_load()

        'Backupvariable einführen um Rücksetzen zu ermöglichen
        Dim old_eepromvalues(8) As Collection
        old_eepromvalues = myeeprom.copy_values()
        Dim i_retries As Short = 0

        Dim j As Short
        Dim i_side As Short
        Dim side_doesnt_exist As Boolean
        Dim i_eeprom_page As Short

        ' Addresses, keyed by their decimal text, whose 4-byte block gets 00 cells instead of a
        ' bus request. The list is empty until the block at address 16 has been read, so only
        ' later blocks can be skipped.
        Dim addresses_to_transfer As New Collection

        If Not form_main.SP_Bus.IsOpen Then
            MessageBox.Show(Module_MultiLanguage.set_string(422, "Daten noch nicht ausgelesen. Bitte in den Online-Modus gehen."))
            Exit Sub
        End If

        ' Whenever pages are not continual, the last decimal digit of sides is the top page;
        ' ssides is not consulted here.
        Dim i_navi_number_of_sides As Integer
        If myeeprom.sides_are_continual Then
            i_navi_number_of_sides = myeeprom.sides
        Else
            i_navi_number_of_sides = Modul_OBDAVIO.Right(myeeprom.sides.ToString, 1)
        End If

        For i_side = 0 To i_navi_number_of_sides
            side_doesnt_exist = False
            i_eeprom_page = i_side
            ' This method only runs with virtualside 8, so pages are requested as 16 * 8 + page,
            ' that is from 128 upward, and the digit check never applies.
            If myeeprom.virtualside > 0 Then
                'Positionen durch virtualside verschieben
                i_eeprom_page = 16 * myeeprom.virtualside + i_side
            ElseIf Not myeeprom.sides_are_continual And i_side <> 0 Then
                'überprüfen ob die Seite existieren kann
                If Not myeeprom.sides.ToString.Contains(i_side) Then
                    side_doesnt_exist = True
                End If
            End If

            If Not side_doesnt_exist Then

                Dim i_side_lenght As Integer = 256

                ProgressBar1.Value = 0
                Me.Text = Module_MultiLanguage.set_string(641, "Datenübertragung")
                Label1.Text = Module_MultiLanguage.set_string(423, "Gerät: ") & myeeprom.o_owner.GetName()
                Label2.Text = Module_MultiLanguage.set_string(424, "Daten vom EEPROM Seite: ") & Hex(i_eeprom_page) & Module_MultiLanguage.set_string(425, " werden gelesen")
                ProgressBar1.Maximum = i_side_lenght / 4
                ProgressBar1.Step = 1
                StartPosition = FormStartPosition.CenterScreen
                form_main.Cursor = Cursors.Default
                For j = 0 To i_side_lenght / 4 - 1
                    ProgressBar1.PerformStep()
                    Application.DoEvents()
                    If Not b_continue Then
                        'ursprüngliche eeproms wieder herstellen; die geänderten verwerfen bis nix geschehen ist 
                        i_retries = 0
                        ' Cancel puts back the snapshot array and returns, as in load_eeprom.
                        myeeprom.c_eepromvalues = CType(old_eepromvalues.Clone, Collection())
                        Exit Sub
                    End If
                    Dim i_koppelbyte As Short
                    Dim i_virtual_side As Short
                    If myeeprom.virtualside > 0 Then
                        i_koppelbyte = 0
                        i_virtual_side = i_side
                    Else
                        i_koppelbyte = i_side
                        i_virtual_side = 0
                    End If

                    ' adr is the block's key in collection 0. A page stops at its first block past
                    ' 2324: page 9 reads only addresses 2304..2324 (j 0..5), and pages 10 and
                    ' above read nothing. Exit For leaves only the block loop, so the page loop
                    ' goes on.
                    Dim adr As Long = i_virtual_side * 256 + 0 + 4 * j
                    If adr > 2324 Then
                        Exit For
                    Else
                        ' A listed block gets four 00 cells and count 1, with no bus request.
                        If addresses_to_transfer.Contains(CStr(adr)) Then
                            Dim tmp_memory_cell = New memory_cell("00")
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, CStr(adr))
                            tmp_memory_cell = New memory_cell("00")
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, CStr(adr + 1))
                            tmp_memory_cell = New memory_cell("00")
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, CStr(adr + 2))
                            tmp_memory_cell = New memory_cell("00")
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, CStr(adr + 3))
                            i_retries = 1
                        Else
                            ' The same reply-code loop as in load_eeprom, with the same aborts on
                            ' "stop" and "needProgM".
                            Do
                                Dim result As String = speicher_lesen(CShort(i_eeprom_page), _
                                Modul_OBDAVIO.Right("00" & Hex(j * 4), 2), _
                                CChar(myeeprom.o_owner.s_class.Substring(0, 1)), _
                                CInt(myeeprom.o_owner.serialnumber), i_retries)
                                If result = "weiter" Then
                                    i_retries += 1
                                    Application.DoEvents()
                                ElseIf result = "fehler" Then
                                    form_main.s_QBuf = "error"
                                    Exit Do
                                ElseIf result = "stop" Then
                                    i_retries = 0
                                    MessageBox.Show(Module_MultiLanguage.set_string(428, "Übertragungsfehler"))
                                    Me.Close()
                                    Exit Sub
                                ElseIf result = "needProgM" Then
                                    i_retries = 0
                                    MessageBox.Show(Module_MultiLanguage.set_string(1463, "Programmiermodus aktivieren"))
                                    Me.Close()
                                    Exit Sub
                                ElseIf result = "fertig" Then
                                    Exit Do
                                End If
                            Loop
                            'Die Page wird komplett gelösch, wenn auch nur eine Adresse davon gelesen wird, der erste Eintrag ist immer vollständig
                            If j = 0 Then myeeprom.c_eepromvalues(CInt(i_side)).Clear()

                            ' The same "%8" wait, up to 20 polls of 200 ms, with the block
                            ' repeated at count 1 when it runs out.
                            Dim j_ As Short = 0
                            Do While form_main.s_QBuf = "%8"
                                Threading.Thread.Sleep(200)
                                j_ += 1
                                If j_ = 20 Then
                                    Exit Do
                                End If
                            Loop
                            If j_ = 20 Then
                                form_main.s_TraceBuf = ""
                                form_main.b_QOk = True

                                j = j - 1
                                i_retries = 1
                            ElseIf form_main.s_QBuf.Length = 9 Then
                                Dim tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(1, 2))
                                myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 0 + 4 * j).ToString)
                                tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(3, 2))
                                myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 1 + 4 * j).ToString)
                                tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(5, 2))
                                myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 2 + 4 * j).ToString)
                                tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(7, 2))
                                myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 3 + 4 * j).ToString)
                                i_retries = 2
                                ' The block at address 16 (page 0, block 4) holds four counts
                                ' x1..x4, one for each area of 16 records of 44 bytes starting at
                                ' 40, 744, 1448 and 2152. From record x onward, every 4-byte block
                                ' address in that area is added to the skip list; with x1 = 10,
                                ' the first area adds 480, 484, ..., 740. Since 40 and 44 are
                                ' multiples of 4, each added k equals some block's adr, and a
                                ' count of 16 or more adds nothing for its area.
                                If adr = 16 Then
                                    Dim x1 As Short = CInt("&H" & form_main.s_QBuf.Substring(1, 2))
                                    Dim x2 As Short = CInt("&H" & form_main.s_QBuf.Substring(3, 2))
                                    Dim x3 As Short = CInt("&H" & form_main.s_QBuf.Substring(5, 2))
                                    Dim x4 As Short = CInt("&H" & form_main.s_QBuf.Substring(7, 2))

                                    Dim k As Short = CType(40 + 44 * x1, Short)
                                    Do While k <= 743   ' 40 + 44 * 16 - 1
                                        addresses_to_transfer.Add(k, CStr(k))
                                        k += 4
                                    Loop

                                    k = CType(744 + 44 * x2, Short)
                                    Do While k <= 1447  ' 744 + 44 * 16 - 1
                                        addresses_to_transfer.Add(k, CStr(k))
                                        k += 4
                                    Loop

                                    k = CType(1448 + 44 * x3, Short)
                                    Do While k <= 2151  ' 1448 + 44 * 16 - 1
                                        addresses_to_transfer.Add(k, CStr(k))
                                        k += 4
                                    Loop

                                    ' The fourth area's list runs up to 2556.
                                    k = CType(2152 + 44 * x4, Short)
                                    Do While k <= 2556
                                        addresses_to_transfer.Add(k, CStr(k))
                                        k += 4
                                    Loop
                                End If
                            ElseIf form_main.s_QBuf = "%0" Then
                                j = j - 1
                                i_retries = 2
                            ElseIf form_main.s_TraceBuf.StartsWith("$28") Then
                                form_main.s_TraceBuf = ""
                                form_main.b_QOk = True
                                j = j - 1
                                i_retries = 1
                            ElseIf form_main.s_QBuf = "error" Then
                                form_main.s_QBuf = "%FFFFFFFF"
                                form_main.b_QOk = True

                                j = j - 1
                                i_retries = 1
                            End If
                        End If
                    End If
                Next
                'Ondemand wieder ausschalten
                i_retries = 0

            End If
        Next

        'Alles wurde gelesen; den Eintrag auf loaded und auf kein Change setzen
        myeeprom.b_selected = True
        myeeprom.Status = "a"

        form_main.UpdateTree(False)
        loadOK = True
    End Sub

    ''' <summary>
    ''' Reads through the FBI1210 interface in 8-byte blocks. It switches the interface on with
    ''' "(0101", checks that the interface holds a matching EEPROM, sends one "-2" request per block
    ''' and takes whatever reply is there after a fixed 100 ms wait, with no retries. Every exit
    ''' after the switch-on sends "(0100", including cancel and the mismatch exit.
    ''' </summary>
    Private Sub load_eeprom_fbi1210()
        'Backupvariable einführen um Rücksetzen zu ermöglichen
        Dim old_eepromvalues(8) As Collection
        old_eepromvalues = myeeprom.copy_values()

        Dim j As Short
        Dim side_doesnt_exist As Boolean
        Dim i_eeprom_page As Short
        ' The same deleted table as in load_eeprom, here checked at the first byte of each 8-byte
        ' block.
        Dim deleted(255, 256) As Boolean

        If Not form_main.SP_Bus.IsOpen Then
            MessageBox.Show(Module_MultiLanguage.set_string(422, "Daten noch nicht ausgelesen. Bitte in den Online-Modus gehen."))
            Exit Sub
        End If

        Dim i_navi_number_of_sides As Integer
        If myeeprom.sides_are_continual Then
            i_navi_number_of_sides = myeeprom.sides
        Else
            ' Whenever pages are not continual, the last digit of sides is the top page; ssides is
            ' not used on this path.
            i_navi_number_of_sides = Modul_OBDAVIO.Right(myeeprom.sides.ToString, 1)
        End If
        Dim i As Short = 0
        ' The 100 ms pause after each command gives the reply time to reach form_main.s_QBuf
        ' before it is read.
        SerialPort_senden("(0101")
        System.Threading.Thread.Sleep(100)
        ' The direct-command character is C for Ami11110Module and Ami11603Module, 7 for TcuDevice
        ' and 3 for any other owner. It is sent both in the check and in every block request.
        Dim direktbefehl As Char = CChar("3")
        Select Case myeeprom.o_owner.GetType
            Case GetType(Ami11110Module), GetType(Ami11603Module)
                direktbefehl = CChar("C")
            Case GetType(TcuDevice)
                direktbefehl = CChar("7")
            Case Else
                direktbefehl = CChar("3")
        End Select
        SerialPort_senden("-0" & direktbefehl & "A000000000000000000000")
        System.Threading.Thread.Sleep(100)
        ' The buffer must read exactly "-00" (case ignored) after 100 ms; any other content counts
        ' as no matching EEPROM, and the interface is switched off before the form closes.
        If form_main.s_QBuf <> "-00" Then
            MessageBox.Show("Kein passender EEPROM im FBI1210")
            SerialPort_senden("(0100")
            Me.Close()
            Exit Sub
        End If
        ' A While loop over page i, advanced by hand at the bottom, including for pages that are
        ' skipped.
        While i <= i_navi_number_of_sides

            side_doesnt_exist = False
            i_eeprom_page = i 'Normalfall

            ' At page 2, only pages 0..34 start deleted before the function slots are revived;
            ' function numbers still map to pages 2..33.
            If (myeeprom.o_owner.GetType Is GetType(Ami11603Module)) AndAlso (i = 2) Then
                For j = 0 To 34 Step 1
                    For k = 0 To 255
                        deleted(j, k) = True
                    Next
                Next
                'Gelöschte Funktionen löschen
                For j = 0 To 255
                    Dim function_number As Byte
                    If j <= 127 Then
                        function_number = CType(myeeprom.get_byte(0, 128 + j), Byte)
                    Else
                        function_number = CType(myeeprom.get_byte(1, j - 128), Byte)
                    End If
                    For k = 0 To 31
                        deleted(2 + function_number \ 8, (function_number Mod 8) * 32 + k) = False
                    Next
                Next
                ' When bit value 4 of page 0 byte 3 is set, pages 70..76 are marked deleted, page
                ' 70 only from offset 24.
                If ((CType(myeeprom.get_byte(0, 3), Byte) And 4) = 4) Then
                    For j = 70 To 76 Step 1
                        For k = 0 To 255
                            If j = 70 And k = 0 Then
                                k = 24
                            End If
                            deleted(j, k) = True
                        Next
                    Next
                End If

            End If
            ' The same page 15 bit table as in load_eeprom, for pages 16..31 and 64..79.
            If ((myeeprom.o_owner.GetType Is GetType(Ami11110Module)) Or (myeeprom.o_owner.GetType Is GetType(W2StationConfig))) AndAlso (i = 16) Then
                For j = 0 To 255
                    For k = 0 To 255
                        deleted(j, k) = True
                    Next
                Next
                'Gelöschte Funktionen löschen
                For j = 0 To 31
                    Dim jside As Short = 16 + (j * 8) \ 16
                    For k = 0 To 7
                        If myeeprom.get_bit(15, CType(j, String), k) = False Then
                            For m = 0 To 15
                                deleted(jside, ((j Mod 2) * 128 + k * 16 + m) Mod 256) = False
                            Next
                        End If
                    Next
                Next
                For j = 0 To 31
                    Dim jside As Short = 64 + (j * 8) \ 16
                    For k = 0 To 7
                        If myeeprom.get_bit(15, CType(j + 128, String), k) = False Then
                            For m = 0 To 15
                                deleted((jside), ((j Mod 2) * 128 + k * 16 + m)) = False
                            Next
                        End If
                    Next
                Next

            End If

            ' Virtual sides shift the requested page by 10 per side. Otherwise the existence check
            ' uses only the digits of sides.
            If myeeprom.virtualside > 0 Then
                'Positionen durch virtualside verschieben
                i_eeprom_page = 10 * myeeprom.virtualside + i
            ElseIf Not myeeprom.sides_are_continual And i <> 0 Then
                'überprüfen ob die Seite existieren kann
                If Not myeeprom.sides.ToString.Contains(i) Then
                    side_doesnt_exist = True
                End If
            End If

            If Not side_doesnt_exist Then

                Dim i_side_lenght As Integer
                'Längenbestimmung (in Abhängigkeit von der Seite)
                If i > 0 And myeeprom.lenght2 > 0 Then
                    i_side_lenght = myeeprom.lenght2
                Else
                    i_side_lenght = myeeprom.lenght1
                End If

                ProgressBar1.Value = 0
                Me.Text = Module_MultiLanguage.set_string(641, "Datenübertragung")
                Label1.Text = Module_MultiLanguage.set_string(423, "Gerät: ") & "FBI1210"
                Label2.Text = Module_MultiLanguage.set_string(424, "Daten vom EEPROM Seite: ") & i_eeprom_page & Module_MultiLanguage.set_string(425, " werden gelesen")
                ' Progress counts 8-byte blocks, so a 256-byte page takes 32 requests.
                ProgressBar1.Maximum = i_side_lenght / 8
                ProgressBar1.Step = 1
                StartPosition = FormStartPosition.CenterScreen
                form_main.Cursor = Cursors.Default
                For j = 0 To i_side_lenght / 8 - 1
                    'Wenn die Seite ein Beerbeiter ist, wurde dieser gelöscht
                    If (myeeprom.o_owner.GetType Is GetType(Ami11603Module)) AndAlso (i >= 2) AndAlso deleted(i_eeprom_page, j * 8) Then
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((1 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((1 + 8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((2 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((2 + 8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((3 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((3 + 8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((4 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((4 + 8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((5 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((5 + 8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((6 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((6 + 8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((7 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((7 + 8 * j).ToString)
                        End If

                        Dim tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (1 + 8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (2 + 8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (3 + 8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (4 + 8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (5 + 8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (6 + 8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (7 + 8 * j).ToString)
                        ProgressBar1.PerformStep()
                        Application.DoEvents()

                    ElseIf ((myeeprom.o_owner.GetType Is GetType(Ami11110Module)) Or (myeeprom.o_owner.GetType Is GetType(W2StationConfig))) AndAlso ((((i >= 16) And (i <= 31)) Or ((i >= 64) And (i <= 79)))) AndAlso deleted(i_eeprom_page, j * 8) Then
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((1 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((1 + 8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((2 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((2 + 8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((3 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((3 + 8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((4 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((4 + 8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((5 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((5 + 8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((6 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((6 + 8 * j).ToString)
                        End If
                        If myeeprom.c_eepromvalues(i_eeprom_page).Contains((7 + 8 * j).ToString) Then
                            myeeprom.c_eepromvalues(i_eeprom_page).Remove((7 + 8 * j).ToString)
                        End If

                        Dim tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (1 + 8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (2 + 8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (3 + 8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (4 + 8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (5 + 8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (6 + 8 * j).ToString)
                        tmp_memory_cell = New memory_cell("FF")
                        myeeprom.c_eepromvalues(CInt(i_eeprom_page)).Add(tmp_memory_cell, (7 + 8 * j).ToString)
                        ProgressBar1.PerformStep()
                        Application.DoEvents()
                    Else
                        ProgressBar1.PerformStep()
                        Application.DoEvents()
                        ' Cancel also switches the interface off before returning, unlike the
                        ' other loaders, which have no interface to release.
                        If Not b_continue Then
                            'ursprüngliche eeproms wieder herstellen; die geänderten verwerfen bis nix geschehen ist 
                            myeeprom.c_eepromvalues = CType(old_eepromvalues.Clone, Collection())
                            SerialPort_senden("(0100")
                            Exit Sub
                        End If

                        ' The request address is page then offset, two hex digits each: page 3,
                        ' block 5 gives "0328", offset 40.
                        Dim Side As String = Modul_OBDAVIO.Right("00" & Hex(i_eeprom_page), 2) & Modul_OBDAVIO.Right("00" & Hex(j * 8), 2)
                        SerialPort_senden("-2" & direktbefehl & "A0" & Side & "0000000000000000")
                        ' No retry follows: the buffer is inspected once, and a reply of any
                        ' length other than 17 leaves the block unread.
                        System.Threading.Thread.Sleep(100)
                        ' Collection i is emptied at block 0, right after the request and before
                        ' that block's reply is stored.
                        If j = 0 Then myeeprom.c_eepromvalues(CInt(i)).Clear()

                        ' 17 characters means one leading character plus 16 hex digits for 8
                        ' bytes. They are stored under the same keys as in load_eeprom, with
                        ' virtual sides in collection 0 at side * 256 + offset.
                        If form_main.s_QBuf.Length = 17 Then
                            Dim i_koppelbyte As Short
                            Dim i_virtual_side As Short
                            If myeeprom.virtualside > 0 Then
                                i_koppelbyte = 0
                                i_virtual_side = i
                            Else
                                i_koppelbyte = i
                                i_virtual_side = 0
                            End If
                            If myeeprom.c_eepromvalues(i_koppelbyte).Contains((i_virtual_side * 256 + 0 + 8 * j).ToString) Then
                                myeeprom.c_eepromvalues(i_koppelbyte).Remove((i_virtual_side * 256 + 0 + 8 * j).ToString)
                            End If
                            If myeeprom.c_eepromvalues(i_koppelbyte).Contains((i_virtual_side * 256 + 1 + 8 * j).ToString) Then
                                myeeprom.c_eepromvalues(i_koppelbyte).Remove((i_virtual_side * 256 + 1 + 8 * j).ToString)
                            End If
                            If myeeprom.c_eepromvalues(i_koppelbyte).Contains((i_virtual_side * 256 + 2 + 8 * j).ToString) Then
                                myeeprom.c_eepromvalues(i_koppelbyte).Remove((i_virtual_side * 256 + 2 + 8 * j).ToString)
                            End If
                            If myeeprom.c_eepromvalues(i_koppelbyte).Contains((i_virtual_side * 256 + 3 + 8 * j).ToString) Then
                                myeeprom.c_eepromvalues(i_koppelbyte).Remove((i_virtual_side * 256 + 3 + 8 * j).ToString)
                            End If
                            If myeeprom.c_eepromvalues(i_koppelbyte).Contains((i_virtual_side * 256 + 4 + 8 * j).ToString) Then
                                myeeprom.c_eepromvalues(i_koppelbyte).Remove((i_virtual_side * 256 + 4 + 8 * j).ToString)
                            End If
                            If myeeprom.c_eepromvalues(i_koppelbyte).Contains((i_virtual_side * 256 + 5 + 8 * j).ToString) Then
                                myeeprom.c_eepromvalues(i_koppelbyte).Remove((i_virtual_side * 256 + 5 + 8 * j).ToString)
                            End If
                            If myeeprom.c_eepromvalues(i_koppelbyte).Contains((i_virtual_side * 256 + 6 + 8 * j).ToString) Then
                                myeeprom.c_eepromvalues(i_koppelbyte).Remove((i_virtual_side * 256 + 6 + 8 * j).ToString)
                            End If
                            If myeeprom.c_eepromvalues(i_koppelbyte).Contains((i_virtual_side * 256 + 7 + 8 * j).ToString) Then
                                myeeprom.c_eepromvalues(i_koppelbyte).Remove((i_virtual_side * 256 + 7 + 8 * j).ToString)
                            End If

                            Dim tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(1, 2))
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 0 + 8 * j).ToString)
                            tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(3, 2))
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 1 + 8 * j).ToString)
                            tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(5, 2))
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 2 + 8 * j).ToString)
                            tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(7, 2))
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 3 + 8 * j).ToString)
                            tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(9, 2))
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 4 + 8 * j).ToString)
                            tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(11, 2))
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 5 + 8 * j).ToString)
                            tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(13, 2))
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 6 + 8 * j).ToString)
                            tmp_memory_cell = New memory_cell(form_main.s_QBuf.Substring(15, 2))
                            myeeprom.c_eepromvalues(i_koppelbyte).Add(tmp_memory_cell, (i_virtual_side * 256 + 7 + 8 * j).ToString)
                        End If

                    End If
                Next
            End If
            ' i advances for pages that were skipped as well, so the loop always ends after
            ' i_navi_number_of_sides.
            i = i + 1
        End While
        'Alles wurde gelesen; den Eintrag auf loaded und auf kein Change setzen
        myeeprom.b_selected = True
        ' The model is marked loaded and loadOK is raised before the interface is switched off.
        myeeprom.Status = "a"
        form_main.UpdateTree(False)
        loadOK = True
        ' Switching the interface off after a full read matches what the cancel and mismatch exits
        ' do.
        SerialPort_senden("(0100")
    End Sub


End Class
