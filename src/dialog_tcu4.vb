''' <summary>
''' Window of the ASI12000 (Tcu4OutdoorStation): the TCU3 window for this owner, with its TCKE3
''' modules and the button test mode.
''' </summary>
Public Class dialog_tcu4
    Inherits dialog_tcu3

    Public Shadows myowner As Tcu4OutdoorStation

    Protected Overrides ReadOnly Property station As obdavio_device
        Get
            Return myowner
        End Get
    End Property

    Protected Overrides ReadOnly Property ausgelesen As Boolean
        Get
            Return myowner.ausgelesen
        End Get
    End Property

    Protected Overrides Sub module_festlegen(ByVal anzahl As Short)
        myowner.childs_anzahl_festlegen(anzahl)
    End Sub
End Class
