''' <summary>
''' Outdoor keypad variant that only sets its own name and icon number.
''' </summary>
<Serializable()> Public Class AvuKeypadDevice
    Inherits OutdoorKeypadDevice

    Sub New(ByVal olddevice As obdavio_device)
        MyBase.New(olddevice)
        s_name = "AVU,VPUK:"
        icon = 3
    End Sub

End Class
