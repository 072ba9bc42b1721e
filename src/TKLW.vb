''' <summary>
''' TKLW bell of the BELSAVEX range: the FIL1101 (DeviceConfig) with its own window.
''' </summary>
<Serializable()> Public Class TKLW
    Inherits DeviceConfig

    Public Sub New(ByVal olddevice As obdavio_device)
        MyBase.New(olddevice)
        s_name = "TKLW:"
        icon = 16
        hersteller = 2
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_tklw
        fenster.myowner = Me
        set_mdi_client(fenster)
        ' Without selected storage, data is read from the device first; on failure the window is
        ' not shown.
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device Then fenster.Dispose() : Return False
        End If
        fenster.Show()
        myfenster = fenster
        Return True
    End Function

End Class
