''' <summary>
''' FVU1200 function extension. Nothing of its memory is known, so it is kept like a device
''' without configuration.
''' </summary>
<Serializable()> Public Class fvu1200
    Inherits dummy

    Public Sub New(ByVal olddevice As obdavio_device)
        MyBase.New(olddevice, "FVU1200:")
        s_class = "6"
        hersteller = 1
        i_treenode = 2
        icon = 4
    End Sub

End Class
