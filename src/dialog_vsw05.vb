''' <summary>
''' Window of a VSW05 video switch (VswDevice). No line of the code shows what its memory holds,
''' so the window shows what dialog_dummy shows: Bezeichnung, Bemerkung and the version read from
''' the bus.
''' </summary>
Public Class dialog_vsw05
    Inherits dialog_dummy

End Class
