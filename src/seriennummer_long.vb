' Edits a serial number kept in the eeprom as a 32-bit unsigned value over four bytes, least
' significant byte first; a value with all bits set means no number and shows as empty text. Once
' load_my_address has read the value, every text change writes all four bytes back. store repeats
' that write, and a dropped TreeNode copies a device's serial number in.
Option Compare Text

Public Class seriennummer_long


    Private myside As Short
    Private myaddress As Short
    Private myeeprom As eeprom
    Private isloaded As Boolean = False


    Sub New()
        MaxLength = 7
        AllowDrop = True
    End Sub

    Public ReadOnly Property address
        Get
            Return (myaddress)
        End Get
    End Property

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Same rule as in seriennummer but without the MaxLength check: at six characters only
        ' backspace, or a 0 after exactly "100000", gets through.
        If Text.Length = 6 Then
            If Not (Text = "100000" And Asc(e.KeyChar) = 48 Or Asc(e.KeyChar) = 8) Then
                e.Handled = True
            End If
        End If

        Select Case Asc(e.KeyChar)

            Case 48 To 57
                'normale ziffer
                If Asc(e.KeyChar) = 48 And Text.Length = 0 Then
                    e.Handled = True
                End If
                If Asc(e.KeyChar) = 48 And SelectionLength > 0 Then
                    e.Handled = True

                End If
            Case 8
                'backspace
            Case Else
                e.Handled = True
        End Select

    End Sub


    Sub load_my_address(ByVal side As Short, ByVal address As Short, ByVal owner As eeprom)
        myeeprom = owner
        myaddress = address
        myside = side
        Dim b0 As UInt64
        Dim b1 As UInt64
        Dim b2 As UInt64
        Dim b3 As UInt64
        Dim Bresult As UInt64

        b0 = myeeprom.get_byte(myside, myaddress)
        b1 = myeeprom.get_byte(myside, myaddress + 1)
        b2 = myeeprom.get_byte(myside, myaddress + 2)
        b3 = myeeprom.get_byte(myside, myaddress + 3)
        ' Bytes 40, 42, 0F, 00 (hex) give 0x000F4240, which is 1000000.
        Bresult = b0 + (b1 << (1 * 8)) + (b2 << (2 * 8)) + (b3 << (3 * 8))

        ' 4294967295 is 0xFFFFFFFF, the value the TextChanged handler writes for empty text, so it
        ' round-trips as empty.
        If Bresult = 4294967295 Then
            Me.Text = ""

        Else
            Me.Text = Bresult
        End If

        ' Set after the text, so the load itself is not written back.
        isloaded = True
    End Sub


    Private Sub seriennummer_long_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Dim a As TreeNode = e.Data.GetData("System.Windows.Forms.TreeNode")
        Dim device As obdavio_device = a.Tag
        Text = device.serialnumber
        OnLeave(e)


    End Sub

    Private Sub seriennummer_long_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub seriennummer_long_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        If Not isloaded Then Exit Sub

        Dim wert As UInt64
        If Text.Length = 0 Then
            wert = &HFFFFFFFFUL
        ElseIf Not UInt64.TryParse(Text, wert) Then
            ' Text that is not a number is left unwritten, and the bytes keep their previous
            ' value.
            Exit Sub
        End If
        Dim b0 As Byte
        Dim b1 As Byte
        Dim b2 As Byte
        Dim b3 As Byte
        ' Only the low 32 bits of wert are stored, one byte per address.
        b0 = (wert And &HFF) >> 0
        b1 = (wert And &HFF00) >> 8
        b2 = (wert And &HFF0000) >> 16
        b3 = (wert And &HFF000000) >> 24
        myeeprom.set_byte(myside, myaddress, b0, True)
        myeeprom.set_byte(myside, myaddress + 1, b1, True)
        myeeprom.set_byte(myside, myaddress + 2, b2, True)
        myeeprom.set_byte(myside, myaddress + 3, b3, True)

    End Sub

    Sub store()
        If isloaded Then seriennummer_long_TextChanged(Me, EventArgs.Empty)
    End Sub

    Public Function get_hex() As String
        ' Right keeps five hex digits, so empty text gives "FFFFF" and 9999999 (0x98967F) gives
        ' "8967F".
        Return Modul_OBDAVIO.Right("00000" & Hex(If(Text.Length = 0, &HFFFFFFFFUL, CULng(Text))), 5)
    End Function
End Class
