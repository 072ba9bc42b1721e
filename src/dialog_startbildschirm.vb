''' <summary>
''' Edits the monochrome start screen held in device memory at addresses 17944 to 19503. Load
''' unpacks those 1560 bytes into bitarray and a 160 by 78 preview. The transform button thresholds
''' a chosen picture into the same bitarray, and OK packs bitarray back into the bytes. Each row
''' takes 20 bytes, and each byte holds 8 pixels with the leftmost in the high bit.
''' </summary>
Public Class dialog_startbildschirm
    Public myeeprom As eeprom
    Private newbitmap As Bitmap
    ''' <summary>
    ''' At 162 by 80 it is a little larger than the 160 by 78 pixels in memory, so the highest
    ''' indices the loops use, 159 and 77, fit.
    ''' </summary>
    Private bitarray As Boolean(,) = New Boolean(161, 79) {}

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim i0 As Short
        Dim i1 As Short
        Dim spalte As Short
        Dim zeile As Short
        Dim addr As Integer
        Dim wert As Short

        ' Load keeps newbitmap only when all memory was read, so OK writes all 1560 bytes back
        ' even when nothing was transformed, but never a partly read image.
        If Not (newbitmap Is Nothing) Then
            ' Address 17944 splits into i0 70 and i1 24, at row 0 and byte column 0. Address 19503
            ' gives i0 76 and i1 47, at byte column 19 and row 77, which holds pixels 152 to 159.
            For addr = 17944 To 19503
                i0 = CShort(addr \ 256)
                i1 = CShort(addr Mod 256)
                spalte = CShort((addr - 17944) Mod 20)
                zeile = CShort((addr - 17944) \ 20)
                wert = 0

                Try
                    For i2 As Short = 0 To 7
                        If bitarray(spalte * 8 + i2, zeile) Then
                            ' The leftmost pixel of each group goes into bit 7, so pixels 1 and 7
                            ' set give 64 + 1 = 65.
                            wert += 128 >> i2
                        End If
                    Next
                Catch ex As Exception
                    wert = 0
                End Try

                myeeprom.set_byte(i0, CStr(i1), CByte(wert), True)
            Next
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub b_bildAuswahlen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_bildAuswahlen.Click
        Dim opendialog As New OpenFileDialog
        opendialog.Filter = "Image Files(*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF|All files (*.*)|*.*"
        If opendialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.PictureBox_alt.ImageLocation = opendialog.FileName

        End If
    End Sub


    Private Sub b_transform_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_transform.Click
        If PictureBox_alt.Image Is Nothing Then
            Exit Sub
        End If

        Dim b As New Bitmap(PictureBox_alt.Image)  'Quellbild

        Dim x, y As Integer

        ' The picture is clamped to the memory's 78 rows and 160 columns. A 320 by 240 picture
        ' gives 77 and 159, and a 100 by 50 one gives 49 and 99.
        Dim zeile_max As Short = Math.Min(77, b.Height - 1)
        Dim spalten_max As Short = Math.Min(159, b.Width - 1)

        newbitmap = New Bitmap(spalten_max + 1, zeile_max + 1)

        ' Clearing first means that pixels beyond a smaller picture end up off when OK packs them.
        For x = 0 To bitarray.GetLength(0) - 1
            For y = 0 To bitarray.GetLength(1) - 1
                bitarray(x, y) = False
            Next
        Next

        ' Both loops start at 1, so column 0 and row 0 stay off in bitarray.
        For x = 1 To spalten_max
            For y = 1 To zeile_max
                Dim cbefore As Color = b.GetPixel(x, y)

                ' For mid grey 100,100,100 the weighted brightness is 99.8, stored as 100. That
                ' pixel stays white at slider 0, where the threshold is 90, and turns black at
                ' slider 20, where it is 110.
                Dim myvalue As Short = cbefore.R * 0.3 + cbefore.G * 0.584 + cbefore.B * 0.114   'Hell-Dunkel-wert 0 ist dunkel 255 ist hell

                If myvalue < 90 + tb_schwelle.Value Then
                    newbitmap.SetPixel(x, y, Color.Black)
                    bitarray(x, y) = True

                    If (x > 90) Then
                        Console.WriteLine("huhu")
                    End If

                Else
                    newbitmap.SetPixel(x, y, Color.White)
                    bitarray(x, y) = False
                End If
            Next
        Next

        b.Dispose()
        ' The old preview is disposed only after the box holds the new bitmap.
        Dim altesBild As Image = PictureBox_neu.Image
        PictureBox_neu.Image = newbitmap
        If altesBild IsNot Nothing Then altesBild.Dispose()


    End Sub

    Private Sub dialog_startbildschirm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'alle Texte checken
        l_helligkeit.Text = set_string(1152, "Helligkeit") + ":"
        b_bildAuswahlen.Text = set_string(1491, "Bil auswählen")
        b_transform.Text = set_string(1492, "Transformieren")


        For x As Short = 0 To bitarray.GetLength(0) - 1
            For y As Short = 0 To bitarray.GetLength(1) - 1
                bitarray(x, y) = False
            Next
        Next

        'laden des startbildschirm
        Try
            newbitmap = New Bitmap(160, 78)
            Dim i0 As Short
            Dim i1 As Short
            Dim spalte As Short
            Dim zeile As Short
            Dim addr As Integer
            Dim wert As Byte

            For addr = 17944 To 19503
                i0 = CShort(addr \ 256)
                i1 = CShort(addr Mod 256)
                spalte = CShort((addr - 17944) Mod 20)
                zeile = CShort((addr - 17944) \ 20)

                wert = myeeprom.get_byte(i0, CStr(i1))

                For i2 As Byte = 0 To 7
                    ' The Byte shift drops any bits pushed past bit 7, so And &H80 tests bit 7 -
                    ' i2, which matches 128 >> i2 in OK. For example, wert 160 turns on pixels 0
                    ' and 2.
                    If ((((wert << (i2 And 7)) And &H80) = &H80)) Then
                        newbitmap.SetPixel(spalte * 8 + i2, zeile, Color.Black)
                        bitarray(spalte * 8 + i2, zeile) = True
                    Else
                        newbitmap.SetPixel(spalte * 8 + i2, zeile, Color.White)
                        bitarray(spalte * 8 + i2, zeile) = False
                    End If
                Next

                myeeprom.set_byte(i0, CStr(i1), wert, True)
            Next

            PictureBox_neu.Image = newbitmap
        Catch ex As Exception
            newbitmap = Nothing
            ' The error only goes to the console, and the dialog still opens with whatever part of
            ' bitarray was filled before the failure.
            Console.WriteLine(ex.ToString)
        End Try

    End Sub
End Class
