' Edits a decimal serial number kept in the eeprom as a 20-bit field, read and written through
' get_bits and set_bits at bit 3 of the given address. After load_my_address binds the field,
' every text change is written straight back. A TreeNode carrying a device can be dropped in to
' copy that device's serial number.
Option Compare Text

Public Class seriennummer


    Private myside As Short
    Private myaddress As Short
    Private myeeprom As eeprom
    Private isloaded As Boolean = False


    Sub New()
        MaxLength = 7
        AllowDrop = True
        ' Sets the text to "0" before anything is loaded, so TextChanged has nowhere to write yet.
        text = 0
    End Sub

    Public ReadOnly Property address
        Get
            Return (myaddress)
        End Get
    End Property

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' And binds tighter than Or, so once six characters are typed the key is blocked unless it
        ' is backspace or a 0 following exactly "100000". That makes 1000000 the only seven-digit
        ' value.
        If Text.Length = MaxLength - 1 And MaxLength = 7 Then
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
        ' Text is set while isloaded is still False, so the resulting TextChanged does not write
        ' the value straight back.
        Text = Bin2Dec(myeeprom.get_bits(myside, myaddress, 3, 20))
        isloaded = True
    End Sub


    Private Sub seriennummer_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' A drop must carry a TreeNode whose Tag is a obdavio_device. OnLeave then raises Leave
        ' as if focus had left.
        Dim a As TreeNode = e.Data.GetData("System.Windows.Forms.TreeNode")
        Dim device As obdavio_device = a.Tag
        Text = device.serialnumber
        OnLeave(e)


    End Sub

    Private Sub seriennummer_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub seriennummer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        Dim col As Integer = 0
        If Text = "" Then
            col = 0
            Exit Sub
        End If
        Try
            col = Text
            If isloaded Then myeeprom.set_bits(myside, myaddress, 3, Dec2Bin(col), 20)
        Catch ex As Exception
            ' Text that does not convert to an Integer is left as it is, and nothing is written.
            col = 0
        End Try



    End Sub

    Sub setText()
        Dim col As Integer = 0
        If Text = "" Then
            col = 0
            Exit Sub
        End If
        Try
            col = Text
            If isloaded Then myeeprom.set_bits(myside, myaddress, 3, Dec2Bin(col), 20)
        Catch ex As Exception
            col = 0
        End Try
    End Sub
    Sub store()
        If isloaded And Text <> "" Then myeeprom.set_bits(myside, myaddress, 3, Dec2Bin(CInt(Text)), 20)
    End Sub
  



    Public Function get_hex() As String
        ' Hex converts the numeric text, and five digits hold the 20-bit range; for example,
        ' 1000000 gives "F4240".
        Return Modul_OBDAVIO.Right("00000" & Hex(Text), 5)
    End Function
End Class
