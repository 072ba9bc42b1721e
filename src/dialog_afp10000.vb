''' <summary>
''' Window of an AFP10000 (afp10000): Bezeichnung, Bemerkung and version; it has no bell buttons,
''' and its image holds only its serial number (afp10000.standard).
''' </summary>
Public Class dialog_afp10000
    Inherits dialog_aussenstation

    Public myowner As afp10000
End Class
