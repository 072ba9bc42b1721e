''' <summary>
''' Edits one device's settings, which are held in block 0 of its owner's o_stoarage: a backlight
''' flag, a free protocol of 2 or 4 bytes, a relay switching time, an SMS serial number field and
''' four display lines of 16 characters each. Load fills the captions and controls from storage.
''' After that, each control's change or leave handler writes its own value straight back into
''' storage. While Load fills the display boxes, ondisplaychanging stays True so that TextChanged
''' does not rebuild storage from half-filled lines. Closing the form clears the owner's is_visible
''' flag, and renaming the device refreshes the main tree.
''' </summary>
Public Class dialog_fba4100
    Public myowner As Fba4100Device
    Dim ondisplaychanging = False
    Private Sub dialog_fba4100_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub dialog_fba4100_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        l_Bezeichnung.Text = set_string(111, "Bezeichnung:")
        l_Bemerkung.Text = set_string(110, "Bemerkung:")
        cb_hintergrundbeleuchtung.Text = set_string(1342, "Hintergrundbeleuchtung")
        ' Every "1" is removed from the caption, so "Freies Protokoll 1" is shown without its
        ' number.
        l_FreiesProtokoll1.Text = set_string(1103, "Freies Protokoll 1").Replace("1", "")
        b_protokoll.Text = set_string(76, "Protokoll eingeben")
        l_sms_sn.Text = set_string(1372, "Kurzmitteilungs Seriennummer")
        gb_display.Text = set_string(1373, "Displaytext")
        l_Relaisschaltzeit.Text = set_string(736, "Relaisschaltzeit:")

        '''''Auslesen
        Dim myerror As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True
        tb_sms_sn.load_my_address(0, 8, myowner.o_stoarage)
        ' Bit 0 of byte "1" holds the backlight flag. Bit 1 of the same byte selects the long
        ' protocol form.
        cb_hintergrundbeleuchtung.Checked = myowner.o_stoarage.get_bit(0, "1", 0)
        Dim i As Int16
        Dim i_ende As Integer
        ' Protocol bytes start at 4. With bit 1 clear, bytes 4 and 5 give 4 hex digits; with it
        ' set, bytes 4 to 7 give 8. These are the two lengths tb_freiesprotokoll_Leave accepts.
        i_ende = 1
        If myowner.o_stoarage.get_bit(0, "1", 1) Then i_ende = 3
        For i = 0 To i_ende
            tb_freiesprotokoll.Text += myowner.o_stoarage.get_byte_hex(0, 4 + i)
        Next
        ' The list index equals the stored value: 0 is off and 1 to 15 are seconds, so byte "2"
        ' maps straight to SelectedIndex. A stored value outside 0 to 15 leaves nothing selected.
        cb_relaisschaltzeit.Items.Add(set_string(791, "deaktiviert"))
        For i = 1 To 15
            cb_relaisschaltzeit.Items.Add(CStr(i) & " " + "sec.")
        Next
        i = myowner.o_stoarage.get_byte(0, "2")
        If i > -1 And i < 16 Then
            cb_relaisschaltzeit.SelectedIndex = i
        End If
        ondisplaychanging = True
        ' The display text fills bytes 32 to 95 as four lines of 16 bytes. A 255 at byte 32 marks
        ' no text at all, which is what tb_display_TextChanged writes when all four boxes are
        ' empty.
        If myowner.o_stoarage.get_byte(0, "32") = 255 Then
            tb_display1.Text = ""
        Else
            ''''''''''''''''''''''''''''''''''
            Dim end_of_text As Boolean = False
            Dim i_byte_nr As Int16 'Byte-Nummer aus dem Eeprom wird darin geladen
            Dim str_daten As String = ""
            'Von 32 ausgehend bis spätestens 47 kann ein Text kommen, der über Zeilenwechsel unter_brochen werden kann. Dann geht es weiter auf der Zeile darunter. Wenn ein 255-Byte kommt, ist für den Rest mit Leerzeichen aufzufüllen Wenn ein 00-Byte kommt, wird abgebrochen
            For i = 0 To 15
                ' A 255 byte becomes a space. A 0 byte ends the text: it stops this loop, and the
                ' loops for the following lines are skipped, so their boxes stay empty.
                i_byte_nr = myowner.o_stoarage.get_byte(0, 32 + i)
                If i_byte_nr = 0 Then end_of_text = True
                If i_byte_nr = 255 Then i_byte_nr = 32
                str_daten += Chr(i_byte_nr)
                If end_of_text Then Exit For
            Next
            'Das ist die Zeile 1 vom Display
            tb_display1.Text = str_daten
            str_daten = ""
            If Not end_of_text Then
                For i = 16 To 31
                    i_byte_nr = myowner.o_stoarage.get_byte(0, 32 + i)
                    If i_byte_nr = 0 Then end_of_text = True
                    If i_byte_nr = 255 Then i_byte_nr = 32
                    str_daten += Chr(i_byte_nr)
                    If end_of_text Then Exit For
                Next
            End If
            'Das ist die Zeile 2 vom Display
            tb_display2.Text = str_daten
            str_daten = ""
            ''''''''''''''''''''''''''''''''''
            If Not end_of_text Then
                For i = 32 To 47
                    i_byte_nr = myowner.o_stoarage.get_byte(0, 32 + i)
                    If i_byte_nr = 0 Then end_of_text = True
                    If i_byte_nr = 255 Then i_byte_nr = 32
                    str_daten += Chr(i_byte_nr)
                    If end_of_text Then Exit For
                Next
            End If
            'Das ist die Zeile 3 vom Display
            tb_display3.Text = str_daten
            str_daten = ""
            ''''''''''''''''''''''''''''''''''
            If Not end_of_text Then
                For i = 48 To 63
                    i_byte_nr = myowner.o_stoarage.get_byte(0, 32 + i)
                    If i_byte_nr = 0 Then end_of_text = True
                    If i_byte_nr = 255 Then i_byte_nr = 32
                    str_daten += Chr(i_byte_nr)
                    If end_of_text Then Exit For
                Next
            End If
            'Das ist die Zeile 4 vom Display
            tb_display4.Text = str_daten
            str_daten = ""
            ' RTrim removes the space padding that the writer puts after any line that has more
            ' text below it.
            tb_display1.Text = RTrim(tb_display1.Text)
            tb_display2.Text = RTrim(tb_display2.Text)
            tb_display3.Text = RTrim(tb_display3.Text)
            tb_display4.Text = RTrim(tb_display4.Text)
        End If
        ondisplaychanging = False
        myowner.o_stoarage.resistent = False
        myowner.o_stoarage.Status = myerror
        form_main.UpdateTree(False)
        ''''AUSLESEN ENDE''' 

        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        ' Each input's Tag gets the text of its label. The display boxes get "1. ", "2. " and so
        ' on in front of the group box caption.
        cb_relaisschaltzeit.Tag = l_Relaisschaltzeit.Text
        tb_freiesprotokoll.Tag = l_FreiesProtokoll1.Text
        tb_sms_sn.Tag = l_sms_sn.Text
        For i = 1 To 4
            ' The boxes are found by name inside gb_display, so they must stay direct children of
            ' the group box, named tb_display1 to tb_display4.
            gb_display.Controls("tb_display" & CStr(i)).Tag = CStr(i) & ". " & gb_display.Text

        Next
    End Sub

    

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        ' The remark is stored on every keystroke, but the name is stored only on Leave, which
        ' also refreshes the tree.
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub


    Private Sub b_protokoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_protokoll.Click
        ' The protocol dialog gets a reference to this text box and is shown as owned by this
        ' form. Storage is written later, in tb_freiesprotokoll_Leave.
        dialog_melder_protokoll.tb_melderprotokoll = tb_freiesprotokoll
        dialog_melder_protokoll.Show(Me)
    End Sub

    Private Sub tb_freiesprotokoll_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_freiesprotokoll.Leave
        ' Only 4 or 8 hex digits are stored; any other length is ignored, and the old bytes stay
        ' in place. Each digit pair goes to byte 4 + i/2. For example, "12AB" writes &H12 to byte
        ' 4 and &HAB to byte 5 and clears bit 1 of byte "1". Eight digits fill bytes 4 to 7 and
        ' set that bit.
        If tb_freiesprotokoll.Text.Length = 4 Or tb_freiesprotokoll.Text.Length = 8 Then
            Dim i As Integer
            For i = 0 To tb_freiesprotokoll.Text.Length - 1 Step 2
                myowner.o_stoarage.set_byte(0, 4 + i / 2, Val("&H" & tb_freiesprotokoll.Text.Substring(0 + i, 2)), True)
            Next
            myowner.o_stoarage.set_bit(0, "1", 1, tb_freiesprotokoll.Text.Length > 4)
        End If
    End Sub

    Private Sub cb_hintergrundbeleuchtung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_hintergrundbeleuchtung.CheckedChanged
        myowner.o_stoarage.set_bit(0, "1", 0, cb_hintergrundbeleuchtung.Checked)
    End Sub


    Private Sub tb_display_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_display1.Leave, tb_display2.Leave, tb_display3.Leave, tb_display4.Leave
    End Sub

    Private Sub tb_display1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb_display1.KeyPress, tb_display2.KeyPress, tb_display3.KeyPress, tb_display4.KeyPress
        ' Only backspace, the null character and the listed character codes get through. Any other
        ' key is marked Handled and never reaches the box, so every character later written to
        ' storage is one of these codes.
        Select Case Asc(e.KeyChar)
            Case System.Windows.Forms.Keys.Back
            Case 0
            Case 32 To 128, 160, 163, 165, 194 To 199, 201, 209, 213 To 214, 216, 220, 223 To 239, 241 To 246, 248 To 252, 255
            Case Else
                e.Handled = True
        End Select

    End Sub

    Private Sub tb_display_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_display4.TextChanged, tb_display3.TextChanged, tb_display2.TextChanged, tb_display1.TextChanged
        ' Skipped while Load is filling the boxes; otherwise every edit rebuilds all 64 display
        ' bytes.
        If ondisplaychanging Then Exit Sub
        'lauter Leerzeichen, die alten Werte löschen
        Dim i As Int16
        If tb_display4.TextLength > 0 Then
            For i = 0 To 47
                myowner.o_stoarage.set_byte(0, 32 + i, 32, True)
            Next
            For i = 0 To tb_display4.TextLength - 1
                myowner.o_stoarage.set_byte(0, 80 + i, Asc(tb_display4.Text.Chars(i)), True)
            Next
            myowner.o_stoarage.set_byte(0, 80 + tb_display4.TextLength, 0, True)
            For i = tb_display4.TextLength + 1 To 15
                myowner.o_stoarage.set_byte(0, 80 + i, 255, True)
            Next
        End If
        If tb_display3.TextLength > 0 Then
            For i = 0 To 31
                myowner.o_stoarage.set_byte(0, 32 + i, 32, True)
            Next
            For i = 0 To tb_display3.TextLength - 1
                myowner.o_stoarage.set_byte(0, 64 + i, Asc(tb_display3.Text.Chars(i)), True)
            Next
            If tb_display4.TextLength > 0 Then
                For i = tb_display3.TextLength To 15
                    myowner.o_stoarage.set_byte(0, 64 + i, 32, True)
                Next
            Else
                myowner.o_stoarage.set_byte(0, 64 + tb_display3.TextLength, 0, True)
                For i = tb_display3.TextLength + 1 To 15
                    myowner.o_stoarage.set_byte(0, 64 + i, 255, True)
                Next
            End If
        End If
        If tb_display2.TextLength > 0 Then
            For i = 0 To 15
                myowner.o_stoarage.set_byte(0, 32 + i, 32, True)
            Next
            For i = 0 To tb_display2.TextLength - 1
                myowner.o_stoarage.set_byte(0, 48 + i, Asc(tb_display2.Text.Chars(i)), True)
            Next
            If tb_display4.TextLength > 0 Or tb_display3.TextLength > 0 Then
                For i = tb_display2.TextLength To 15
                    myowner.o_stoarage.set_byte(0, 48 + i, 32, True)
                Next
            Else
                myowner.o_stoarage.set_byte(0, 48 + tb_display2.TextLength, 0, True)
                For i = tb_display2.TextLength + 1 To 15
                    myowner.o_stoarage.set_byte(0, 48 + i, 255, True)
                Next
            End If
        End If
        If tb_display1.TextLength > 0 Then
            For i = 0 To tb_display1.TextLength - 1
                myowner.o_stoarage.set_byte(0, 32 + i, Asc(tb_display1.Text.Chars(i)), True)
            Next
            If tb_display4.TextLength > 0 Or tb_display3.TextLength > 0 Or tb_display2.TextLength > 0 Then
                For i = tb_display1.TextLength To 15
                    myowner.o_stoarage.set_byte(0, 32 + i, 32, True)
                Next
            Else
                myowner.o_stoarage.set_byte(0, 32 + tb_display1.TextLength, 0, True)
                For i = tb_display1.TextLength + 1 To 15
                    myowner.o_stoarage.set_byte(0, 32 + i, 255, True)
                Next
            End If
        ElseIf tb_display4.TextLength = 0 And tb_display3.TextLength = 0 And tb_display2.TextLength = 0 Then
            For i = 0 To 63
                myowner.o_stoarage.set_byte(0, 32 + i, 255, True)
            Next
        End If
    End Sub

    Private Sub cb_relaisschaltzeit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_relaisschaltzeit.SelectedIndexChanged
        ' The selected index is written to byte "2" unchanged, matching the mapping Load uses.
        myowner.o_stoarage.set_byte(0, "2", cb_relaisschaltzeit.SelectedIndex, True)
    End Sub

End Class
