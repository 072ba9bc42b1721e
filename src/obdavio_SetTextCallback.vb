''' <summary>
''' Delegate type for any sub that takes a single String argument.
''' </summary>
Friend Delegate Sub SetTextCallback(ByVal [text] As String)
