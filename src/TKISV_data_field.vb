''' <summary>
''' Edits a text of up to 31 bytes stored from offset mybyte on page 0 of an eeprom, shown either
''' across three text boxes or in one widened box in single-line mode. While typing, a box whose
''' measured width exceeds 77 pushes its last character to the front of the next box. full() caps
''' the counted length of all boxes at 30. load_text decodes the bytes one by one and switches box
''' at each line feed. restore_text joins the boxes with line feeds, encodes them and zero-fills up
''' to offset 31; leaving any box calls it. myeeprom and mybyte must be set before load_text runs.
''' </summary>
Public Class TKISV_data_field
    Public myeeprom As eeprom
    Public mybyte As Integer
    ''' <summary>
    ''' True in single-line mode: TextBox2 and TextBox3 are hidden, TextBox1 is three times as wide,
    ''' and full() counts only TextBox1.
    ''' </summary>
    Dim einzeilig As Boolean = False
    ''' <summary>
    ''' Set when TextBox1 overflowed into TextBox2; load_text checks it so later bytes continue in
    ''' TextBox2.
    ''' </summary>
    Dim textbox1full As Boolean = False
    ''' <summary>
    ''' Set when TextBox2 overflowed into TextBox3; load_text then sends later bytes to TextBox3.
    ''' </summary>
    Dim textbox2full As Boolean = False
    Dim onloadtext As Boolean = False
    ''' <summary>
    ''' Starts as code page 1252; load_text and restore_text both replace it with the page for the
    ''' selected language.
    ''' </summary>
    Dim textcoder As System.Text.Encoding = System.Text.Encoding.GetEncoding(1252)

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        ' full() counts the text after the change, so going over 30 drops the last character and
        ' puts the caret at the end. Assigning Text raises this handler again with the shorter
        ' text.
        If full() Then
            TextBox1.Text = TextBox1.Text.Substring(0, TextBox1.Text.Length - 1)
            TextBox1.SelectionStart = TextBox1.Text.Length
        Else
            textbox1full = False
            ' Width is measured with the box's font name and size. Assigning TextBox2.Text fires
            ' its own handler, so an overflow can cascade on into TextBox3. The caret goes to
            ' position 1, right after the moved character.
            If MeasureString(TextBox1.Text, TextBox1.Font.Name, TextBox1.Font.Size).Width > 77 And Not einzeilig Then
                'es geht mehr als eine Zeile
                TextBox2.Text = TextBox1.Text.Substring(TextBox1.Text.Length - 1) & TextBox2.Text
                TextBox1.Text = TextBox1.Text.Substring(0, TextBox1.Text.Length - 1)
                TextBox2.Focus()
                TextBox2.SelectionStart = 1
                textbox1full = True
            Else
                ' Single-line mode skips the width check and only caps TextBox1 at 30 characters.
                If einzeilig And TextBox1.Text.Length > 30 Then
                    TextBox1.Text = TextBox1.Text.Substring(0, TextBox1.Text.Length - 1)
                    TextBox1.SelectionStart = TextBox1.Text.Length
                End If
            End If
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        If full() Then
            TextBox2.Text = TextBox2.Text.Substring(0, TextBox2.Text.Length - 1)
            TextBox2.SelectionStart = TextBox2.Text.Length
        Else
            textbox2full = False
            If MeasureString(TextBox2.Text, TextBox2.Font.Name, TextBox2.Font.Size).Width > 77 And Not einzeilig Then
                'es geht mehr als eine Zeile
                TextBox3.Text = TextBox2.Text.Substring(TextBox2.Text.Length - 1) & TextBox3.Text
                TextBox2.Text = TextBox2.Text.Substring(0, TextBox2.Text.Length - 1)
                TextBox3.Focus()
                TextBox3.SelectionStart = 1
                textbox2full = True
            End If
        End If
    End Sub


    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        If full() Then
            TextBox3.Text = TextBox3.Text.Substring(0, TextBox3.Text.Length - 1)
            TextBox3.SelectionStart = TextBox3.Text.Length
        Else
            ' TextBox3 has no box after it, so an overflowing last character is dropped instead of
            ' moved.
            If MeasureString(TextBox3.Text, TextBox3.Font.Name, TextBox3.Font.Size).Width > 77 And Not einzeilig Then
                'es geht mehr als eine Zeile
                TextBox3.Text = TextBox3.Text.Substring(0, TextBox3.Text.Length - 1)
                TextBox3.SelectionStart = TextBox3.Text.Length
            End If
        End If


    End Sub

    ''' <summary>
    ''' The 1x1 bitmap only provides a Graphics object to measure with. The font is built from its
    ''' name and size alone, so its style is ignored. The font, bitmap and graphics are disposed
    ''' after measuring.
    ''' </summary>
    Private Function MeasureString(Text As String, FontName As String, FontSize As Single) As SizeF
        Dim fnt As New Font(FontName, FontSize)

        Dim bmp As New Bitmap(1, 1)
        Dim g As Graphics = Graphics.FromImage(bmp)

        MeasureString = g.MeasureString(Text, fnt)

        g.Dispose()
        bmp.Dispose()
        fnt.Dispose()
    End Function


    Public Sub set_einzeilig()
        ' The guard stops repeated calls from tripling the width again.
        If Not einzeilig Then
            TextBox2.Visible = False
            TextBox3.Visible = False
            TextBox1.Width = TextBox1.Width * 3
            einzeilig = True
        End If
    End Sub

    Public Sub reset_einzeilig()
        If einzeilig Then
            ' Width is restored from TextBox2, which assumes the boxes share one width in the
            ' layout.
            TextBox1.Width = TextBox2.Width
            TextBox2.Visible = True
            TextBox3.Visible = True
            einzeilig = False
        End If
    End Sub

    Public Sub load_text()

        Dim my_codepage As Integer
        ' Needs dialog_belsavex_is four parents up, otherwise the cast throws. Index 6 uses code page
        ' 1250, index 12 uses 1251, and all others use 1252. restore_text must pick the same page.
        Select Case CType(Parent.Parent.Parent.Parent, dialog_belsavex_is).cbox_sprache.SelectedIndex
            Case 6 : my_codepage = 1250 'polnisch
            Case 12 : my_codepage = 1251 'bulgarisch
            Case Else : my_codepage = 1252
        End Select
        textcoder = System.Text.Encoding.GetEncoding(my_codepage)

        onloadtext = True
        Dim l_page As Short = 0
        Dim i As Int16
        Dim b(0) As Byte


        ' Clearing the boxes raises TextChanged, which resets textbox1full and textbox2full before
        ' loading starts.
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""


        Dim aktivbox As TextBox = TextBox1
        ' Reads offsets 0 to 30, which is 31 bytes. Each byte is decoded on its own, so zero bytes
        ' are appended as characters too.
        For i = 0 To 30
            b(0) = myeeprom.get_byte(l_page, mybyte + i)
            ' In multi-line mode the first line feed moves to TextBox2 and any later one to
            ' TextBox3. In single-line mode a space is added instead. In both cases the line feed
            ' itself is still appended by the next statement.
            If b(0) = 10 Then
                If einzeilig = False Then
                    If aktivbox.Equals(TextBox1) Then
                        aktivbox = TextBox2
                    Else
                        aktivbox = TextBox3
                    End If
                Else
                    aktivbox.Text = aktivbox.Text & " "
                End If
            End If
            aktivbox.Text = aktivbox.Text + textcoder.GetChars(b)
            ' Each append can trigger an overflow in TextChanged. The flags then redirect the
            ' following bytes to the box that received the overflow.
            If textbox2full And Not einzeilig Then
                aktivbox = TextBox3
            ElseIf textbox1full And Not einzeilig Then
                aktivbox = TextBox2
            End If
        Next

        onloadtext = False
    End Sub

    Public Sub restore_text()
        Dim tosave As String
        Dim i, j As Int16
        j = 0
        Dim l_page As Short = 0
        Dim b(0) As Byte
        Dim my_codepage As Integer
        ' The window is reached through the eeprom owner rather than the parent chain, but the
        ' code-page mapping matches load_text.
        Select Case CType(myeeprom.o_owner.myfenster, dialog_belsavex_is).cbox_sprache.SelectedIndex
            Case 6 : my_codepage = 1250 'polnisch
            Case 12 : my_codepage = 1251 'bulgarisch
            Case Else : my_codepage = 1252
        End Select
        textcoder = System.Text.Encoding.GetEncoding(my_codepage)
        If einzeilig Then
            tosave = TextBox1.Text
        Else
            ' load_text leaves the line feed at the start of TextBox2 and TextBox3. Removing it
            ' here means each join inserts exactly one separator.
            TextBox1.Text = TextBox1.Text.Replace(Chr(10), "")
            TextBox2.Text = TextBox2.Text.Replace(Chr(10), "")
            TextBox3.Text = TextBox3.Text.Replace(Chr(10), "")
            tosave = TextBox1.Text + Chr(10) + TextBox2.Text + Chr(10) + TextBox3.Text
        End If


        ' Trailing separators from empty lower boxes are dropped, for example "AB" + LF + "" + LF
        ' + "" becomes "AB".
        While tosave.EndsWith(Chr(10))
            tosave = tosave.Substring(0, tosave.Length - 1)
        End While
        For i = 0 To tosave.Length - 1
            ' Each character is encoded on its own and only its first byte is kept.
            b(0) = textcoder.GetBytes(tosave(i))(0)
            myeeprom.set_byte(l_page, mybyte + j, b(0), True)
            j += 1
        Next
        ' Zero-fills from the end of the text to offset 31. For a 5-character text, offsets 5 to
        ' 31 are cleared.
        For i = j To 31

            myeeprom.set_byte(l_page, mybyte + i, 0, True)

        Next

    End Sub

    ''' <summary>
    ''' Leaving any of the three boxes writes the whole text back.
    ''' </summary>
    Private Sub TextBox_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave, TextBox2.Leave, TextBox3.Leave
        restore_text()
    End Sub

    ''' <summary>
    ''' Counts ASCII characters as 1 and all others as 2 across the visible boxes. For example "Aä"
    ''' counts 3.
    ''' </summary>
    Private Function full() As Boolean
        Dim i As Int16
        Dim counter As Int16 = 0
        For i = 0 To TextBox1.Text.Length - 1
            If AscW(TextBox1.Text.Chars(i)) < 128 Then
                counter += 1
            Else
                counter += 2
            End If

        Next
        If Not einzeilig Then
            For i = 0 To TextBox2.Text.Length - 1
                If AscW(TextBox2.Text.Chars(i)) < 128 Then
                    counter += 1
                Else
                    counter += 2
                End If
            Next
            For i = 0 To TextBox3.Text.Length - 1
                If AscW(TextBox3.Text.Chars(i)) < 128 Then
                    counter += 1
                Else
                    counter += 2
                End If
            Next
            ' Reserves 2 for the two line feeds restore_text inserts between the boxes. So
            ' multi-line text can have at most 28 counted units.
            counter += 2
        End If

        full = counter > 30
    End Function



End Class
