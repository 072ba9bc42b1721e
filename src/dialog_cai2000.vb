Option Compare Text

''' <summary>
''' CAI2000: the Sky window with the one programmable key, which has the Skyline's OSD functions.
''' </summary>
Public Class dialog_cai2000
    Inherits dialog_sky

    Protected Overrides Function neue_taste(ByVal index As Short, ByVal x As Short, ByVal y As Short) As Control
        If index = 2 Then Return New cai2000taste(index, x, y, Me)
        Return Nothing
    End Function

    ''' <summary>The programmable key; dialog_ecoos_taste keeps it under this type.</summary>
    Public Class cai2000taste
        Inherits skystaste
        Public Sub New(ByVal l_index As Short, ByVal l_x As Short, ByVal l_y As Short, ByVal l_mywindow As dialog_sky)
            MyBase.New(l_index, l_x, l_y, l_mywindow)
        End Sub
    End Class
End Class
