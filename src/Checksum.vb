''' <summary>
''' Keeps four XOR accumulator bytes, flags any update in wasChanged, and renders them as an
''' eight-character hex string; Reset clears both.
''' </summary>
Public Class checksum
    Private mychecksum() As Byte
    Public wasChanged As Boolean

    Sub New()
        ReDim mychecksum(3)
        mychecksum(0) = 0
        mychecksum(1) = 0
        mychecksum(2) = 0
        mychecksum(3) = 0
        wasChanged = False
    End Sub

    Public Sub AddValue(ByVal Address As Byte, ByVal Value As Byte)
        ' Address must be 0 to 3, else indexing fails; e.g. 0x12 Xor 0x34 gives 0x26.
        mychecksum(Address) = mychecksum(Address) Xor Value
        wasChanged = True
    End Sub

    Public Function ReturnAsString()
        Dim returnV As String = ""
        For index As Byte = 0 To 3
            ' Pads each byte to two digits, so 10 becomes 0A.
            returnV = returnV & Right("0" & Hex(mychecksum(index)), 2)
        Next
        Return returnV
    End Function

    Public Sub Reset()
        mychecksum(0) = 0
        mychecksum(1) = 0
        mychecksum(2) = 0
        mychecksum(3) = 0
        wasChanged = False
    End Sub
End Class
