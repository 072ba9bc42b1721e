''' <summary>
''' An outdoor station: the bus monitor talks to it through its AS address.
''' </summary>
Public Interface Itcs_OutdoorStation

    ReadOnly Property AS_Address As Integer

End Interface
