''' <summary>
''' Window of a TRE2, TKTR24U, FFL1000, FAA1200, TOER2-EB or TKTR24REG (Tre2Device). No line of
''' the code shows what its memory holds, so the window shows what dialog_dummy shows:
''' Bezeichnung, Bemerkung and the version read from the bus.
''' </summary>
Public Class dialog_tre2
    Inherits dialog_dummy

End Class
