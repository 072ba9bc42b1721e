''' <summary>
''' Window of a BELSAVEX floor station audio (tkasi): like dialog_belsavex_as, one bell button, two
''' when byte 7 is 1 (tkasi.standard), their slots after that byte.
''' </summary>
Public Class dialog_tkasi
    Inherits dialog_aussenstation

    Public myowner As tkasi

    Protected Overrides Function tastenanzahl() As Integer
        Return If(myowner.o_stoarage.get_byte(0, 7) = 1, 2, 1)
    End Function

    Protected Overrides Function startbyte(ByVal taste As Integer) As Short
        Return 2 + 6 * taste
    End Function
End Class
