''' <summary>
''' ASI11010 video door station: a TCU3 (TcuDevice) with video, found on the bus in class "A".
''' </summary>
<Serializable()> Public Class tcp3
    Inherits TcuDevice

    Public Sub New(ByVal olddevice As obdavio_device)
        MyBase.New(olddevice, False, False)
        s_class = "A"
        s_name = "ASI11010:"
        video = True
        icon = 3
    End Sub

End Class
