' A text box of up to three digits bound to one eeprom byte. load_my_address reads the byte into
' the text and enables saving. Typing is limited to digits and backspace, and a value above max is
' cut to its first two digits. On leaving, the value is written back only if the text changed
' since the box was entered.
Option Compare Text

Public Class steuerfunktion
    Inherits TextBox
    Private tooltip1 As New ToolTip()

    ''' <summary>
    ''' Defaults to 255, the largest value one byte can hold.
    ''' </summary>
    Public max As Integer = 255
    Private myside As Short
    Private myaddress As Short
    Private myowner As obdavio_device
    Private myeeprom As eeprom
    Private isloaded As Boolean = False
    Private oldtext As String = ""

    Public Sub New()
        MyBase.New()
        MyBase.MaxLength = 3
        tooltip1.SetToolTip(Me, set_string(607, "Die Steuerfunktion muss zwischen 0 und 199 liegen"))
        tooltip1.Active = True
    End Sub
    Public Sub load_my_address(side As Short, address As Short, owner As eeprom)
        myowner = owner.o_owner
        myeeprom = owner
        myaddress = address
        myside = side
        Text = myeeprom.get_byte(myside, myaddress)
        isloaded = True
    End Sub
    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8
            Case Else
                e.Handled = True
        End Select
    End Sub

    Public Function get_hex() As String
        ' Pads and keeps two hex digits, so 10 gives "0A".
        Return Modul_OBDAVIO.Right("00" + Hex(Text), 2)
    End Function

    Private Sub steuerfunktion_TextChanged(sender As Object, e As EventArgs) Handles Me.TextChanged
        If Enabled Then
            ' An empty text becomes "0", so the later CInt always gets a number.
            If Text = "" Then Text = 0
            If IsNumeric(Text) Then
                If CInt(Text) > max Then
                    ' A value of 300 with max 255 becomes "30".
                    Text = Text.Substring(0, 2)
                End If
            End If
        End If
    End Sub

    Private Sub steuerfunktion_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        ' isloaded blocks writes before load_my_address has set the address. oldtext comes from
        ' the Enter handler.
        If isloaded AndAlso oldtext <> Text Then
            myeeprom.set_byte(myside, myaddress, CInt(Text), True)
        End If
    End Sub

    Private Sub steuerfunktion_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        oldtext = Text
    End Sub
End Class
