Option Compare Text

''' <summary>
''' IVW2210/2211/2212 and IVW2210-GFA (Ecoos): the Sky window with the Ecoos tone list and the one
''' programmable key.
''' </summary>
Public Class dialog_ecoos
    Inherits dialog_sky

    Protected Overrides Sub tonliste(ByVal box As rufton_cb)
        box.initecoos()
    End Sub

    Protected Overrides Function neue_taste(ByVal index As Short, ByVal x As Short, ByVal y As Short) As Control
        If index = 2 Then Return New ecoostaste(index, x, y, Me)
        Return Nothing
    End Function

    ''' <summary>The programmable key; dialog_ecoos_taste keeps it under this type.</summary>
    Public Class ecoostaste
        Inherits skystaste
        Public Sub New(ByVal l_index As Short, ByVal l_x As Short, ByVal l_y As Short, ByVal l_mywindow As dialog_sky)
            MyBase.New(l_index, l_x, l_y, l_mywindow)
        End Sub
    End Class
End Class
