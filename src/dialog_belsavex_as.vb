''' <summary>
''' Window of a BELSAVEX AS/ASV 1-4 or 2-8 (BelsavexAsDevice), and base of dialog_tkasi: one bell
''' button, two when byte 7 is 1 (the devices' standard), their slots after that byte.
''' </summary>
Public Class dialog_belsavex_as
    Inherits dialog_aussenstation

    Public myowner As BelsavexAsDevice

    Protected Overrides Function tastenanzahl() As Integer
        Return If(geraet.o_stoarage.get_byte(0, 7) = 1, 2, 1)
    End Function

    Protected Overrides Function startbyte(ByVal taste As Integer) As Short
        Return 2 + 6 * taste
    End Function
End Class
