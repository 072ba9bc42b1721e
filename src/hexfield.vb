' Edits a run of bytes from the owner device's o_stoarage as one string of two hex digits per
' byte, lowest address first. load_my_address binds the side, start address and byte count, and
' fills the text. Enter remembers the text. Leave then calls waschanged, which writes every byte
' back when the text differs.
Option Compare Text

Public Class hexfield

    Private myside As Short
    Private myaddress As Short
    Private myowner As obdavio_device
    Private mylenght As Short

    Private isloaded As Boolean = False
    Private oldtext As String = ""

    ''' <summary>
    ''' Lets digits, upper-case A-F and backspace through. It rewrites a-f to upper case, so the
    ''' text stays upper-case hex, and swallows every other key.
    ''' </summary>
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        Select Case Asc(e.KeyChar)
            Case 48 To 57
                'normale ziffer
            Case 65 To 70
                'Großbuchstaben A-F
            Case 8
                'backspace
            Case 97
                e.KeyChar = "A"
            Case 98
                e.KeyChar = "B"
            Case 99
                e.KeyChar = "C"
            Case 100
                e.KeyChar = "D"
            Case 101
                e.KeyChar = "E"
            Case 102
                e.KeyChar = "F"
            Case Else
                e.Handled = True
        End Select

    End Sub

    Sub load_my_address(ByVal side As Short, ByVal address As Short, ByVal owner As obdavio_device, ByVal lenght As Short)
        MaxLength = lenght * 2
        myowner = owner
        myside = side
        myaddress = address
        mylenght = lenght

        Me.Text = ""

        For i As Short = 1 To lenght
            ' Right("00" & x, 2) pads each byte's hex to two digits, so lenght 2 with hex "A" and
            ' "1F" gives "0A1F".
            Me.Text += Modul_OBDAVIO.Right("00" & myowner.o_stoarage.get_byte_hex(side, address + i - 1), 2)

        Next
        isloaded = True
    End Sub

    Private Sub hexfield_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        waschanged()
    End Sub

    Sub waschanged()
        If isloaded = False Then Exit Sub
        If Not Me.Text = oldtext Then
            ' Short input is left-padded with zeros to MaxLength so the pairs line up: "A1F" with
            ' MaxLength 4 becomes "0A1F", which is written as 0A then 1F.
            Me.Text = Modul_OBDAVIO.Right(New String("0"c, MaxLength) & Me.Text, MaxLength)
            Dim out As Byte
            For i As Integer = 1 To mylenght
                out = CInt("&H" & Me.Text.Substring(i * 2 - 2, 2))
                myowner.o_stoarage.set_byte(myside, myaddress + i - 1, out, True)
            Next
        End If
    End Sub
    Private Sub hexfield_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        oldtext = Me.Text
    End Sub
End Class
