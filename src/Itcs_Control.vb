''' <summary>
''' Declares printMe, returning a String, for each implementing type to provide.
''' </summary>
Friend Interface Itcs_Control

    Function printMe() As String

End Interface
