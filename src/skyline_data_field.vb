' A text box of at most 24 characters that mirrors a 24-byte area of an ecoos storage. load reads
' the bytes, turns lowercase letters to uppercase and replaces unsupported bytes with 0. Leaving
' the box writes each character code back and zero-fills the rest. firstbyte must be set, and load
' must have run, before anything is read or written.
Option Compare Text

Public Class skyline_data_field
    Inherits TextBox
    Private myfirstbyte As Short = 0
    Private myside As Short = 0
    Private myaddress As String = ""
    Private myowner As ecoos
    ''' <summary>
    ''' The first character is the side digit and the next two are a hex start offset, so "1A0"
    ''' gives side 1 and offset 160. If parsing fails, side and offset become 0 but myaddress keeps
    ''' its old value.
    ''' </summary>
    Public Property firstbyte() As String
        Get
            Return myaddress
        End Get
        Set(value As String)
            Try
                myfirstbyte = CInt("&h" + value.Substring(1, 2))
                myside = CInt(value.Substring(0, 1))
                myaddress = value
            Catch ex As Exception
                myfirstbyte = 0
                myside = 0
            End Try
        End Set
    End Property
    Sub New()
        MyBase.New()
        MyBase.MaxLength = 24
    End Sub

    Protected Overrides Sub OnLeave(e As EventArgs)
        MyBase.OnLeave(e)
        If myaddress <> "" And Not myowner Is Nothing Then
            Dim i As Int16
            For i = 0 To Text.Length - 1
                Dim toset As Char = Text.Substring(i, 1)
                myowner.o_stoarage.set_byte(myside, myfirstbyte + i, Asc(toset), True)
            Next
            ' After the loop, i equals Text.Length, so zeros fill from there up to offset 23.
            Dim offset As Int16 = i
            For i = offset To 23
                myowner.o_stoarage.set_byte(myside, myfirstbyte + i, 0, True)
            Next
        End If
    End Sub

    Public Sub load(l_myowner As ecoos)
        Text = ""
        myowner = l_myowner
        If myaddress <> "" Then
            For i As Short = 0 To 23
                Dim toload As Byte = myowner.o_stoarage.get_byte(myside, myfirstbyte + i)
                Select Case toload
                    ' Codes 32–90 and 196, 214, 220 are kept as they are. Lowercase codes are
                    ' shifted down by 32, for example 97 becomes 65 and 228 becomes 196.
                    Case 32 To 90, 196, 214, 220
                    Case 97 To 122, 228, 246, 252
                        toload = toload - 32
                    Case Else
                        If toload <> 0 Then toload = 0
                End Select
                Text = Text & Chr(toload)
            Next
        End If

    End Sub

    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        Select Case Asc(e.KeyChar)
            ' Same character set as load, plus 8 (backspace). Lowercase keys are uppercased and
            ' all other keys are swallowed.
            Case 32 To 90, 196, 214, 220, 8
            Case 97 To 122, 228, 246, 252
                e.KeyChar = Chr(Asc(e.KeyChar) - 32)
            Case Else
                e.Handled = True
        End Select
    End Sub

   
End Class
