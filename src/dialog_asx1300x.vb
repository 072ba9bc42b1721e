''' <summary>
''' Window of an ASX13001 to ASX13006 (asx1300x): as many bell buttons as the model number says.
''' </summary>
Public Class dialog_asx1300x
    Inherits dialog_aussenstation

    Public myowner As asx1300x

    Protected Overrides Function tastenanzahl() As Integer
        Return myowner.tasten
    End Function
End Class
