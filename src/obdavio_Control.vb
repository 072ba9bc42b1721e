''' <summary>
''' Implementers return a String from printMe; no format is required.
''' </summary>
Friend Interface obdavio_Control
    Function printMe() As String

End Interface
