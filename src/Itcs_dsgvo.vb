''' <summary>
''' Declares the parameterless subs EnterDsgvoMode and dsgvoOff for implementing types to provide.
''' </summary>
Public Interface Itcs_dsgvo

    Sub EnterDsgvoMode()
    Sub dsgvoOff()


End Interface
