''' <summary>
''' Window of an FAA1250 (faa1250). No line of the code shows what its memory holds, so the window
''' shows what dialog_dummy shows: Bezeichnung, Bemerkung and the version read from the bus.
''' </summary>
Public Class dialog_faa1250
    Inherits dialog_dummy

End Class
