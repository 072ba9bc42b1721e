''' <summary>
''' Window of a VSW, FVU1210 or TKVU4REG video switch (vsw). No line of the code shows what its
''' memory holds, so the window shows what dialog_dummy shows: Bezeichnung, Bemerkung and the
''' version read from the bus.
''' </summary>
Public Class dialog_vsw
    Inherits dialog_dummy

End Class
