''' <summary>
''' Implementers supply two parameterless switches, dsgvoOn and dsgvoOff, returning nothing.
''' </summary>
Public Interface obdavio_dsgvo
    Sub dsgvoOn()
    Sub dsgvoOff()
End Interface
