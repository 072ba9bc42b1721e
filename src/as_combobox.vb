' Binds a drop-down list to one eeprom byte: init builds the choices, load_my_address reads the
' byte to pick an item, and each later selection change writes the chosen value back. The byte
' equals the item index plus mystartvalue, or mydisablevalue for the extra deactivated entry. init
' must run before load_my_address so that the offset and the list exist.
Option Compare Text

Public Class as_combobox
    Inherits ComboBox
    Private myside As Short
    Private myaddress As Short
    Private myeeprom As eeprom
    Private isloaded As Boolean = False
    Private mystartvalue As Short = 0
    Private mydisablevalue As Short = -1

    Public Sub New()
        DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    Public Sub init(Optional ByVal startvalue As Short = 0, Optional ByVal endvalue As Short = 63, Optional ByVal units As String = "", Optional ByVal disablevalue As Short = -1, Optional ByVal aktivbit As Boolean = False)
        Items.Clear()
        For i As Integer = startvalue To endvalue
            If Not Items.Contains(i) Then
                Items.Add(i & units)
            End If
        Next
        mydisablevalue = disablevalue
        If disablevalue <> -1 Then
            Items.Add(set_string(791, "deactivated"))
        End If
        If aktivbit Then
            ' With aktivbit the stored offset gains 128, e.g. startvalue 0 maps index 2 to byte
            ' 130, while the listed numbers stay unshifted.
            startvalue += 128
        End If
        mystartvalue = startvalue
    End Sub

    Public Sub load_my_address(ByVal side As Short, ByVal address As Short, ByVal owner As eeprom)
        myeeprom = owner
        myaddress = address
        myside = side
        If myeeprom.get_byte(myside, myaddress) = mydisablevalue Then
            SelectedIndex = Items.Count - 1
        Else
            Try
                ' A byte outside the list makes the index assignment throw, which is swallowed and
                ' leaves the selection as it was.
                SelectedIndex = CShort(myeeprom.get_byte(myside, myaddress) - mystartvalue)
            Catch ex As Exception
            End Try

        End If
        ' Set only after the initial selection, so loading does not write the byte straight back.
        isloaded = True
    End Sub

    Protected Overrides Sub OnSelectedIndexChanged(e As System.EventArgs)
        MyBase.OnSelectedIndexChanged(e)
        If isloaded Then
            If SelectedItem.ToString = set_string(791, "deactivated") Then
                myeeprom.set_byte(myside, myaddress, mydisablevalue, True)
            Else
                myeeprom.set_byte(myside, myaddress, SelectedIndex + mystartvalue, True)
            End If
        End If
    End Sub
    Public Function tohex() As String
        Return Modul_OBDAVIO.Right("00" & Hex(Me.SelectedIndex), 2)
    End Function
End Class
