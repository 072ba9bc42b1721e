' Packs a short text message into 32-bit words and writes them as hex strings to the serial port,
' addressed to one serial number, to a group or to all receivers. Characters map through a
' three-column table to 5-bit codes, five per word after a 0xD marker nibble, and a switch code is
' inserted whenever the column changes. Word 0 carries the address, word 1 the message id, an XOR
' checksum of the text words and their count, and the shared form_main.smsstat is added to every
' word. The key filter admits only characters the table holds, and form_main.smsid and smsstat
' advance after each send.
Option Compare Text

Imports System.Threading

Public Class dialog_send_sms
    ''' <summary>
    ''' The row index is a character's 5-bit code (0 to 26, space is 26) and the column is its
    ''' character set; only rows 0 to 26 are ever searched, so the final null row never matches.
    ''' </summary>
    Dim basic_charset(,) As Char = {{"a", "A", "!"}, {"b", "B", """"}, {"c", "C", "€"}, {"d", "D", "$"}, {"e", "E", "%"}, _
                                      {"f", "F", "'"}, {"g", "G", "("}, {"h", "H", ")"}, {"i", "I", "*"}, {"j", "J", ","}, {"k", "K", "-"}, _
                                      {"l", "L", "."}, {"m", "M", "/"}, {"n", "N", "0"}, {"o", "O", "1"}, {"p", "P", "2"}, {"q", "Q", "3"}, _
                                      {"r", "R", "4"}, {"s", "S", "5"}, {"t", "T", "6"}, {"u", "U", "7"}, {"v", "V", "8"}, {"w", "W", "9"}, _
                                      {"x", "X", ":"}, {"y", "Y", "?"}, {"z", "Z", "@"}, {" ", " ", " "}, {vbNullChar, vbNullChar, vbNullChar}}

    Private Sub b_senden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_senden.Click
        ' Empty text sends nothing and leaves smsid and smsstat unchanged.
        If tb_sms.TextLength = 0 Then Exit Sub

        Dim pos, tmp_pos, wort_pos, i As Integer
        Dim w_len As Byte
        Dim wort_len As UInt32 = 0
        ' Indexes 0 to 100: word 0 is the address, word 1 holds id, checksum and length, and text
        ' starts at word 2 with five codes per word.
        Dim worte(100) As UInt32
        Dim activ_wort As Integer = 0               'wort das gerade bearbeitet wird
        Dim activ_wort_pos As Byte = 0              'zeichen in activem Wort 0...5
        ' The current set starts as column 1, so text from that column needs no switch code until
        ' another column appears.
        Dim zerlegt_pos As Integer = 1
        Dim temp_d As UInt32

        Me.Cursor = Cursors.WaitCursor

        'kopfbyte
        worte(activ_wort) = &HD
        ' Shifting 0xD by 20, adding a 20-bit address and shifting 8 more leaves 0xD in the top
        ' nibble and the low 8 bits free for the status, e.g. serial 5 gives 0xD0000500.
        worte(activ_wort) <<= 20

        '25 bit gruppe /sn
        If rb_seriennummer.Checked = True Then
            If tb_sn_device.TextLength < 1 Then tb_sn_device.Text = 0
            ' CInt throws on non-numeric text; an empty box was set to 0 just above.
            worte(activ_wort) += CInt(tb_sn_device.Text)
            worte(activ_wort) <<= 8
        ElseIf rb_alle.Checked = True Then      'alle teilnehmer
            ' All receivers: an all-ones address plus a set flag bit, giving 0xDFFFFF80 before the
            ' status is added.
            worte(activ_wort) += &HFFFFF
            worte(activ_wort) <<= 1
            worte(activ_wort) += 1
            worte(activ_wort) <<= 7
        ElseIf rb_gruppe.Checked = True Then      'gruppe
            ' Group: the combo index becomes the address with the same flag bit, e.g. index 3
            ' gives 0xD0000380.
            worte(activ_wort) += cbox_gruppe.SelectedIndex
            worte(activ_wort) <<= 1
            worte(activ_wort) += 1
            worte(activ_wort) <<= 7
        End If

        ' Word 1 starts as 0xD0000000; when the loop ends activ_wort is 2, so the next line and
        ' the text encoding work on word 2.
        For activ_wort = 1 To 1         'am Anfang wirst ein leeres wort hinzugefügt, weil die stat bytes damit noch aligned werden                
            worte(activ_wort) = &HD          'muss immer nochmal an den Anfang gestellt werden
            worte(activ_wort) <<= 28
        Next
        worte(activ_wort) = &HD

        'gedrückte zeichen erhalten 5 bit oder 8 bit 
        'nur eines ist erlaubt: entweder ein zeichen mit 5 bit (für innerhalb Zeichensatz 0 )oder eines mit 8 bit (das jedes zeichen codieren kann)
        For i = 0 To tb_sms.TextLength - 1

            w_len = 2
            ' A space is looked up only in column 0, so inside another set it first emits a switch
            ' back to set 0.
            If tb_sms.Text(i) = " " Then w_len = 0
            For wort_pos = 0 To w_len                'mehrmals

                'sucht die Position des Zeichens im Zeichensatz: (posiition fall break)
                For pos = 0 To 26
                    ' A character that is in no column matches nothing here and is dropped from
                    ' the message.
                    If tb_sms.Text(i) = basic_charset(pos, wort_pos) Then

                        'zeichensatz wechsel
                        If zerlegt_pos <> wort_pos Then
                            ' A word holds the 4-bit marker plus five 5-bit symbols (29 bits);
                            ' when full it is shifted 3 more to fill 32 bits, and a new word is
                            ' opened with 0xD followed by this symbol.
                            If activ_wort_pos < 5 Then
                                worte(activ_wort) <<= 5       'alle codierten zeichen um 5 verschieben
                                activ_wort_pos += 1
                            Else
                                'alle bytes 3 rechts
                                worte(activ_wort) <<= 3
                                activ_wort_pos = 1
                                activ_wort += 1
                                worte(activ_wort) = &HD          'trennungsbyte
                                worte(activ_wort) <<= 5
                            End If

                            worte(activ_wort) += wort_pos + 28
                            zerlegt_pos = wort_pos
                            wort_len += 1
                        End If

                        ' The character itself follows the same word-full rule as the switch code.
                        If activ_wort_pos < 5 Then
                            worte(activ_wort) <<= 5      'eigentliche zeichen
                            activ_wort_pos += 1
                        Else
                            'alle bytes 3 rechts
                            worte(activ_wort) <<= 3       'rechts, überfluss
                            activ_wort_pos = 1
                            activ_wort += 1
                            worte(activ_wort) = &HD          'trennungsbyte
                            worte(activ_wort) <<= 5
                        End If
                        worte(activ_wort) += pos      'eigentliche zeichen
                        wort_len += 1
                    End If
                Next
            Next
        Next

        ' Empty slots in the last word are filled with code 26 (the space row) and then shifted 3,
        ' so it has the same layout as a full word; a full last word gets no padding.
        For tmp_pos = activ_wort_pos To 4
            worte(activ_wort) <<= 5
            worte(activ_wort) += &H1A
        Next
        worte(activ_wort) <<= 3       'restbyte

        'block status bytes für alle byte auf sms_status setzen
        For tmp_pos = 0 To activ_wort
            ' The status value lands in the low bits of each word, which the shifts above left
            ' zero.
            worte(tmp_pos) += form_main.smsstat
        Next
        '22 bit smsid + 4 checksum und 5 wortlänge
        temp_d = form_main.smsid
        temp_d <<= 8
        worte(1) += temp_d
        temp_d = 0
        For tmp_pos = 2 To activ_wort
            ' The checksum is the XOR of all four bytes of every text word, taken after the status
            ' was added, so it fits in 8 bits and is placed at bit 20 of word 1.
            temp_d = temp_d Xor ((worte(tmp_pos) And &HFF000000) >> 24)
            temp_d = temp_d Xor ((worte(tmp_pos) And &HFF0000) >> 16)
            temp_d = temp_d Xor ((worte(tmp_pos) And &HFF00) >> 8)
            temp_d = temp_d Xor (worte(tmp_pos) And &HFF)
        Next
        temp_d <<= 20
        worte(1) += temp_d

        'kontrollbyte
        wort_len = activ_wort - 1
        wort_len <<= 2
        worte(1) += wort_len

        'in die Seriellen puffer schreiben
        For tmp_pos = 0 To activ_wort
            ' Each word goes out as a space plus its hex digits, with a 350 ms pause between
            ' words, blocking the UI thread for the whole send.
            SerialPort_senden(" " & Hex(worte(tmp_pos)))
            Thread.Sleep(350)
        Next

        tb_sms.Text = ""
        ' Id and status advance only after the words were written, so the next message gets new
        ' values.
        form_main.smsid = form_main.smsid + 1
        form_main.smsstat = form_main.smsstat + 1
        Me.Cursor = Cursors.Default

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_schliessen.Click
        Me.Close()
    End Sub

    Private Sub dialog_send_sms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each caption comes from set_string, called with a text id and a German text.
        Me.Text = set_string(1305, "Kurzmitteilungen")          'Kurzmitteilungen
        rb_gruppe.Text = set_string(730, "Gruppe").Replace(":", "")
        rb_alle.Text = set_string(36, "Alle")       'alle
        b_senden.Text = set_string(1368, "Senden")   'senden
        b_schliessen.Text = set_string(2, "Schließen")  'schliessen

        rb_seriennummer.Text = set_string(1369, "Einzelne Seriennummer")
        gb_auswahl_an.Text = set_string(1370, "Kurzmitteilung an")
        l_kurzm_text.Text = set_string(1371, "Kurzmitteilungstext")

        rb_seriennummer.Checked = True

        cbox_gruppe.init(0, 63, "", -1, False)
        ' SelectedIndex is the group number packed into word 0 when sending.
        cbox_gruppe.SelectedIndex = 0
    End Sub

    Private Sub rb_seriennummer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_gruppe.CheckedChanged, rb_alle.CheckedChanged, rb_seriennummer.CheckedChanged
        ' One handler serves all three buttons and shows only the input the selected addressing
        ' mode reads.
        tb_sn_device.Visible = rb_seriennummer.Checked
        cbox_gruppe.Visible = rb_gruppe.Checked
    End Sub

    Private Sub tb_sms_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb_sms.KeyPress
        Dim x, y As Int16
        Dim found As Boolean = False
        ' Backspace (code 8) is always let through so the text can be edited.
        If Asc(e.KeyChar) = 8 Then
            found = True
        Else
            For x = 0 To 2
                For y = 0 To 26
                    If basic_charset(y, x) = e.KeyChar.ToString Then
                        found = True
                    End If
                Next
            Next
        End If
        ' Keys found in no column are suppressed, so typed text holds only characters the encoder
        ' can pack.
        If found = False Then e.Handled = True
    End Sub
End Class
