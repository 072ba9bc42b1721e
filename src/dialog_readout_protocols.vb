' Reads the logged protocol records of a bus controller through speicher_lesen and appends them,
' with rebuilt times, to form_main.protocolListMonitor. On OK, loadBytelist reads an 8-byte header
' holding the start, end and buffer-end addresses, can narrow that range to the last N records,
' and then reads the range as 4-byte words into bytelist. The click handler then decodes bytelist
' as 12-byte records. timeStamp is shared between the two methods. closeMe lets Cancel stop a read
' in progress, since Application.DoEvents keeps handling clicks during the read. Option Compare
' Text makes the string tests on reply codes case-insensitive.
Option Compare Text

Public Class dialog_readout_protocols
    ''' <summary>
    ''' Raw bytes read from the device, added by loadBytelist in groups of four and decoded by the
    ''' OK handler.
    ''' </summary>
    Private bytelist As List(Of Byte)
    ''' <summary>
    ''' Set to the current time when reading starts, then walked backward and forward by the
    ''' per-record second deltas.
    ''' </summary>
    Private timeStamp As DateTime
    Public myowner As obdavio_device
    ''' <summary>
    ''' Set by Cancel and checked before every 4-byte read, so a click handled during
    ''' Application.DoEvents ends loadBytelist.
    ''' </summary>
    Dim closeMe As Boolean = False


    ''' <summary>
    ''' Runs the whole readout and decodes the records. In each record, byte 0 is the type, bytes 1
    ''' to 3 are a little-endian 24-bit count of seconds since the previous record, and the
    ''' remaining bytes are the payload. Any exception re-enables OK, and entries already added to
    ''' the monitor list stay there.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            OK_Button.Enabled = False
            loadBytelist()
            DialogResult = Windows.Forms.DialogResult.OK

            If form_main.MonitorPanel.Visible = False Then form_main.MonitorToolStripMenuItem.Checked = True

            ' add startsign
            Dim ende As New form_main.protocolWithDate
            ende.text = "--! " & set_string(1621, "Anfang ausgelesene Protokolle vom Bussteuergerät") & " !--"
            ende.time = DateTime.Now
            form_main.protocolListMonitor.Add(ende)

            ' timeStamp starts at the time of reading, so subtracting every delta gives the time
            ' before the oldest record. An unknown type byte moves the index back 8, so the next
            ' step advances only 4 and parsing resyncs on the next 4-byte word.
            For i As Int32 = 0 To bytelist.Count - 1 Step 12
                Select Case bytelist(i)
                    Case 3, 4, 5, 6, 7, 8, 9, 11
                        ' Example: bytes i+1 to i+3 of 10 00 00 give "&H000010", which is 16
                        ' seconds.
                        timeStamp = timeStamp.AddSeconds(-CInt("&H" & byteToHex(bytelist(i + 3)) & byteToHex(bytelist(i + 2)) & byteToHex(bytelist(i + 1))))
                    Case Else
                        i = i - 8
                End Select
            Next

            For i As Int32 = 0 To bytelist.Count - 1 Step 12
                Dim protokollEintrag As New form_main.protocolWithDate
                Dim protokollEintrag2 As New form_main.protocolWithDate

                ' The delta is added before decoding, so each record's time is the previous
                ' record's time plus its own delta; Case Else undoes this for positions that are
                ' not records.
                timeStamp = timeStamp.AddSeconds(CInt("&H" & byteToHex(bytelist(i + 3)) & byteToHex(bytelist(i + 2)) & byteToHex(bytelist(i + 1))))

                Select Case bytelist(i)
                    Case 3
                        protokollEintrag.text = " 5100"
                        protokollEintrag.time = timeStamp
                        form_main.protocolListMonitor.Add(protokollEintrag)
                    Case 4
                        Dim txt As String = ""
                        ' Codes outside 0 to 7 leave txt empty, so the entry reads only "***".
                        Select Case bytelist(i + 4)
                            Case Is = 0
                                txt = "End of EAb"
                            Case Is = 1
                                txt = "Start of EAb"
                            Case Is = 2
                                txt = "End of EPb"
                            Case Is = 3
                                txt = "Start of EPb"
                            Case Is = 4
                                txt = "End of EAP"
                            Case Is = 5
                                txt = "Start of EAP"
                            Case Is = 6
                                txt = "End of ELO"
                            Case Is = 7
                                txt = "Start of ELO"
                        End Select
                        protokollEintrag.text = "***" & txt
                        protokollEintrag.time = timeStamp
                        form_main.protocolListMonitor.Add(protokollEintrag)
                    ' Payload bytes are printed as hex in stored order. Types 6, 8, 9 and 11 add a
                    ' second entry with a "%" prefix that holds the bytes that follow.
                    Case 5
                        protokollEintrag.text = " " & byteToHex(bytelist(i + 4)) & byteToHex(bytelist(i + 5))
                        protokollEintrag.time = timeStamp
                        form_main.protocolListMonitor.Add(protokollEintrag)
                    Case 6
                        protokollEintrag.text = " " & byteToHex(bytelist(i + 4)) & byteToHex(bytelist(i + 5))
                        protokollEintrag.time = timeStamp
                        form_main.protocolListMonitor.Add(protokollEintrag)
                        protokollEintrag2.text = "%" & byteToHex(bytelist(i + 6))
                        protokollEintrag2.time = timeStamp
                        form_main.protocolListMonitor.Add(protokollEintrag2)
                    Case 7
                        protokollEintrag.text = " " & byteToHex(bytelist(i + 4)) & byteToHex(bytelist(i + 5)) & byteToHex(bytelist(i + 6)) & byteToHex(bytelist(i + 7))
                        protokollEintrag.time = timeStamp
                        form_main.protocolListMonitor.Add(protokollEintrag)
                    Case 8
                        protokollEintrag.text = " " & byteToHex(bytelist(i + 4)) & byteToHex(bytelist(i + 5)) & byteToHex(bytelist(i + 6)) & byteToHex(bytelist(i + 7))
                        protokollEintrag.time = timeStamp
                        form_main.protocolListMonitor.Add(protokollEintrag)
                        protokollEintrag2.text = "%" & byteToHex(bytelist(i + 8))
                        protokollEintrag2.time = timeStamp
                        form_main.protocolListMonitor.Add(protokollEintrag2)
                    Case 9
                        protokollEintrag.text = " " & byteToHex(bytelist(i + 4)) & byteToHex(bytelist(i + 5))
                        protokollEintrag.time = timeStamp
                        form_main.protocolListMonitor.Add(protokollEintrag)
                        protokollEintrag2.text = "%" & byteToHex(bytelist(i + 6)) & byteToHex(bytelist(i + 7)) & byteToHex(bytelist(i + 8)) & byteToHex(bytelist(i + 9))
                        protokollEintrag2.time = timeStamp
                        form_main.protocolListMonitor.Add(protokollEintrag2)
                    Case 11
                        protokollEintrag.text = " " & byteToHex(bytelist(i + 4)) & byteToHex(bytelist(i + 5)) & byteToHex(bytelist(i + 6)) & byteToHex(bytelist(i + 7))
                        protokollEintrag.time = timeStamp
                        form_main.protocolListMonitor.Add(protokollEintrag)
                        protokollEintrag2.text = "%" & byteToHex(bytelist(i + 8)) & byteToHex(bytelist(i + 9)) & byteToHex(bytelist(i + 10)) & byteToHex(bytelist(i + 11))
                        protokollEintrag2.time = timeStamp
                        form_main.protocolListMonitor.Add(protokollEintrag2)
                    Case Else
                        ' Removes the delta added above, because this position is not a record
                        ' start, and shifts the next index by 4 instead of 12.
                        timeStamp = timeStamp.AddSeconds(-CInt("&H" & byteToHex(bytelist(i + 3)) & byteToHex(bytelist(i + 2)) & byteToHex(bytelist(i + 1))))
                        i = i - 8
                End Select
            Next

            'add End sign
            Dim ende2 As New form_main.protocolWithDate
            ende2.text = "--! " & set_string(1622, "Ende ausgelesene Protokolle vom Bussteuergerät") & " !--"
            ende2.time = DateTime.Now
            form_main.protocolListMonitor.Add(ende2)

            Me.Close()
        Catch ex As Exception
            OK_Button.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Setting closeMe makes a read loop still running in loadBytelist return at its next 4-byte
    ''' step.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        closeMe = True
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Formats a byte as exactly two uppercase hex digits, e.g. 5 gives "05" and 171 gives "AB".
    ''' Concatenating bytes into multi-byte hex numbers depends on this fixed width.
    ''' </summary>
    Function byteToHex(ByVal b As Byte) As String
        Dim erg As String

        erg = Hex(b)
        If erg.Length < 2 Then
            erg = "0" & erg
        End If

        Return erg
    End Function

    ''' <summary>
    ''' Fills bytelist from device memory addressed as page (high byte) and position (low byte),
    ''' taking 4 bytes per speicher_lesen call. The region from page 1 position &amp;H10 (&amp;H110)
    ''' up to the buffer end is treated as a ring buffer.
    ''' </summary>
    Private Sub loadBytelist()
        Dim vs_in As New List(Of Byte)
        Dim iTraceLength As Short = 0
        Dim anzahl As Integer = 0

        ' Replaced by the header value before it is used.
        Dim proToRead As Integer = &H20FF

        Dim rund As Integer
        Dim byteAnz As Integer = 0

        ' Index 0 reads everything; any other choice turns the record count into bytes at 12 per
        ' record.
        If ComboBox1.SelectedIndex <> 0 Then anzahl = CInt(ComboBox1.SelectedItem) * 12

        timeStamp = DateTime.Now

        ' Reads the header words at page 1 positions 00 and 04. vs_in(0..1) is the start address,
        ' vs_in(2..3) the end address and vs_in(4..5) the buffer end, each stored low byte first.
        For rund = 0 To 1
            Dim stemp As String
            Dim inp As String = Modul_OBDAVIO.Right("00" & Hex(rund * 4), 2)
            Do
                stemp = speicher_lesen(1, inp, Me.myowner.s_class.Substring(0, 1), Me.myowner.serialnumber, iTraceLength)

                ' The loop repeats while the device answers "weiter". "stop" and "needProgM" show
                ' a message, close the dialog and return without filling bytelist.
                Select Case stemp
                    Case "weiter"
                        iTraceLength = iTraceLength + 1
                        Application.DoEvents()
                    Case "fehler"
                        form_main.s_QBuf = "error"
                        Exit Do
                    Case "stop"
                        iTraceLength = 0
                        MessageBox.Show(set_string(428, "Übertragungsfehler"))
                        Me.Close()
                        Exit Sub
                    Case "needProgM"
                        iTraceLength = 0
                        MessageBox.Show(set_string(1463, "Programmiermodus aktivieren"))
                        Me.Close()
                        Exit Sub
                    Case "fertig"
                        Exit Do
                End Select
            Loop

            ' A 9-character reply carries four bytes as hex pairs after its first character.
            If form_main.s_QBuf.Length = 9 Then
                vs_in.Add(CByte("&H" & form_main.s_QBuf.Substring(1, 2)))
                vs_in.Add(CByte("&H" & form_main.s_QBuf.Substring(3, 2)))
                vs_in.Add(CByte("&H" & form_main.s_QBuf.Substring(5, 2)))
                vs_in.Add(CByte("&H" & form_main.s_QBuf.Substring(7, 2)))
            End If
            iTraceLength = 2      'weitere Buchstaben
        Next

        ' Example: vs_in(5)=&H20 and vs_in(4)=&HFF give &H20FF.
        proToRead = CInt("&H" & byteToHex(vs_in(5)) & byteToHex(vs_in(4)))

        If anzahl > 0 Then
            ' This is the number of bytes from start to end inclusive when the buffer has not
            ' wrapped.
            Dim allAnz As Integer = CInt("&H" & byteToHex(vs_in(3)) & byteToHex(vs_in(2))) - CInt("&H" & byteToHex(vs_in(1)) & byteToHex(vs_in(0))) + 1

            If allAnz <= 0 Then
                ' When end is not after start, the count runs from start to the buffer end plus
                ' from &H110 to end. Example: start &H1F00, end &H0200 and buffer end &H20FF give
                ' &H1FF + &HF0 + 1 = 752.
                allAnz = proToRead - CInt("&H" & byteToHex(vs_in(1)) & byteToHex(vs_in(0))) + CInt("&H" & byteToHex(vs_in(3)) & byteToHex(vs_in(2))) - &H110 + 1
            End If

            If anzahl > allAnz Then anzahl = allAnz

            ' The new start (held in neuEndAdr) is end minus the requested bytes plus one. It
            ' wraps behind the buffer end when it falls below &H110. Example: end &H0200 with 300
            ' bytes gives &HD5, which becomes &H20FF - &H110 + &HD5 = &H20C4.
            Dim neuEndAdr As Integer = CInt("&H" & byteToHex(vs_in(3)) & byteToHex(vs_in(2))) - anzahl + 1
            If neuEndAdr < &H110 Then
                neuEndAdr = proToRead - &H110 + neuEndAdr
            End If

            ' The four hex digits are split so that vs_in(1) gets the page byte and vs_in(0) the
            ' position byte, as the read loop expects.
            Dim neuEndAdrStr As String = Modul_OBDAVIO.Right("0" & Hex(neuEndAdr), 4)

            vs_in(0) = CByte("&H" & neuEndAdrStr.Substring(2, 2))
            vs_in(1) = CByte("&H" & neuEndAdrStr.Substring(0, 2))
        End If

        bytelist = New List(Of Byte)

        Dim iStart As Integer = vs_in(1)
        Dim iStartPos As Integer = vs_in(0)

        Dim iEndRound As Integer
        Dim iEndPos As Integer
        Dim beyondZero As Boolean = False

        iEndRound = vs_in(3)
        ' And binds tighter than Or, so this tests whether start lies after end. In that case the
        ' first pass runs to the buffer-end page, capped at &H20.
        If vs_in(1) = vs_in(3) And vs_in(0) > vs_in(2) Or vs_in(1) > vs_in(3) Then
            If vs_in(5) > 0 And vs_in(5) < &H20 Then
                iEndRound = vs_in(5)
            Else
                iEndRound = &H20
            End If
            ' Wrapped case: counts the 4-byte words from start up to the buffer end, then adds the
            ' words up to the end address.
            byteAnz = ((-CShort(vs_in(0))) + ((iEndRound - vs_in(1)) * 255) + If(vs_in(4) > 0 And vs_in(4) < &HFF, CInt(vs_in(4)), &HFF)) / 4
            byteAnz = byteAnz + (vs_in(2) + (vs_in(3) - 1) * 255) / 4
            beyondZero = True
        Else
            ' byteAnz is the number of 4-byte reads for the progress bar, with each page counted
            ' as 255 bytes. Example: start &H0110 and end &H0220 give (255 + &H20 - &H10) / 4 =
            ' 67.75, which is rounded to 68 on assignment.
            byteAnz = (((vs_in(3) - vs_in(1)) * 255) + vs_in(2) - vs_in(0)) / 4
        End If


        ProgressBar1.Maximum = byteAnz
        ProgressBar1.Value = 0


        Do
            ' Each page is read from iStartPos to iEndPos in steps of 4. On the end page, the end
            ' position caps the range; on the last page of a wrapped first pass, the buffer-end
            ' low byte does.
            For i As Integer = iStart To iEndRound
                iEndPos = &HFF
                If i = vs_in(3) And iStartPos < vs_in(2) Then iEndPos = vs_in(2)
                If i = iEndRound And beyondZero = True Then
                    If vs_in(4) > 0 And vs_in(4) < &HFF Then
                        iEndPos = vs_in(4)
                    Else
                        iEndPos = &HFF
                    End If
                End If
                iTraceLength = 1
                For j As Integer = iStartPos To iEndPos Step 4
                    If closeMe = True Then Exit Sub
                    ProgressBar1.PerformStep()
                    Application.DoEvents()

                    Dim stemp As String
                    Dim inp As String = Modul_OBDAVIO.Right("00" & Hex(j), 2)
                    Do
                        ' iTraceLength is 1 at the start of each page, grows with each "weiter"
                        ' and is set again below according to the reply.
                        stemp = speicher_lesen(i, inp, Me.myowner.s_class.Substring(0, 1), Me.myowner.serialnumber, iTraceLength)

                        Select Case stemp
                            Case "weiter"
                                iTraceLength = iTraceLength + 1
                            Case "fehler"
                                form_main.s_QBuf = "error"
                                Exit Do
                            Case "stop"
                                iTraceLength = 0
                                MessageBox.Show(set_string(428, "Übertragungsfehler"))
                                Me.Close()
                                Exit Sub
                            Case "needProgM"
                                iTraceLength = 0
                                MessageBox.Show(set_string(1463, "Programmiermodus aktivieren"))
                                Me.Close()
                                Exit Sub
                            Case "fertig"
                                Exit Do
                        End Select
                    Loop

                    ' A failed read still adds four &HFF bytes, which keeps bytelist a multiple of
                    ' 4 so the decoder's 4-byte resync stays aligned. "%0" and a "$28" trace add
                    ' nothing.
                    If form_main.s_QBuf.Length = 9 Then
                        bytelist.Add(CByte("&H" & form_main.s_QBuf.Substring(1, 2)))
                        bytelist.Add(CByte("&H" & form_main.s_QBuf.Substring(3, 2)))
                        bytelist.Add(CByte("&H" & form_main.s_QBuf.Substring(5, 2)))
                        bytelist.Add(CByte("&H" & form_main.s_QBuf.Substring(7, 2)))
                        iTraceLength = 2      'weitere Buchstaben
                    ElseIf form_main.s_QBuf = "%0" Then
                        iTraceLength = 2      'weitere Buchstaben
                    ElseIf form_main.s_TraceBuf.StartsWith("$28") Then
                        form_main.s_TraceBuf = ""
                        form_main.b_QOk = True
                        iTraceLength = 1
                    ElseIf form_main.s_QBuf = "error" Then
                        form_main.s_QBuf = "%FFFFFFFF"
                        bytelist.AddRange(New Byte() {&HFF, &HFF, &HFF, &HFF})
                        form_main.b_QOk = True
                        iTraceLength = 1
                    End If
                Next
                ' Only the first page starts mid-page; every later page starts at position 0.
                iStartPos = 0
            Next
            ' After a wrapped pass, a second pass reads from &H110 (page 1, position &H10) up to
            ' the end page, where vs_in(2) caps the range.
            If beyondZero = False Then Exit Do
            iStartPos = &H10
            iStart = 1
            iEndRound = vs_in(3)
            beyondZero = False
        Loop

    End Sub

    ''' <summary>
    ''' When the suppressReadWriteProtocol setting is on, form_main.datatransfer is raised while the
    ''' dialog is open, and FormClosed clears it. Each showing also resets the count choice, the
    ''' progress bar and the cancel flag.
    ''' </summary>
    Private Sub dialog_readout_protocols_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If My.Settings.suppressReadWriteProtocol Then form_main.datatransfer = True
        ComboBox1.SelectedIndex = 0
        ProgressBar1.Value = 0
        closeMe = False
        Me.OK_Button.Enabled = True
    End Sub

    Private Sub dialog_readout_protocols_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        form_main.datatransfer = False
    End Sub

    Private Sub dialog_readout_protocols_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Label1.Text = set_string(1618, "Anzahl der Protokolle")
        Me.Text = set_string(1619, "Busprotokolle auslesen")
    End Sub
End Class
