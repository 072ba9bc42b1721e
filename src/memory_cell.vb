''' <summary>
''' Holds one byte, parsed from a hex string and readable as a number or a two-digit hex string.
''' While resistent is True, set_value and the b_changed setter do nothing, so both the byte and its
''' changed flag stay frozen.
''' </summary>
<Serializable()> _
Public Class memory_cell
    Private mybyte As Byte
    Public resistent As Boolean
    Private changed As Boolean

    Public Property b_changed() As Boolean
        Get
            Return Me.changed
        End Get
        Set(ByVal value As Boolean)
            If resistent = False Then Me.changed = value
        End Set
    End Property
    Public Sub New(ByVal l_s_wert As String)
        Me.resistent = False
        ' The "&h" prefix makes CInt parse hex, so "1F" gives 31, while "1FF" gives 511, which
        ' cannot fit the Byte field.
        Me.mybyte = CInt("&h" & l_s_wert)
        Me.changed = False
    End Sub
    Public Function value() As Byte
        Return Me.mybyte
    End Function
    Public Function hexvalue() As String
        ' Padding then keeping two characters turns 10 into "0A".
        Return Right("00" & Hex(Me.mybyte), 2)
    End Function

    Public Sub set_value(ByVal new_value As Byte)
        If resistent = False Then
            Me.mybyte = new_value
            Me.changed = True
        End If
    End Sub
End Class
