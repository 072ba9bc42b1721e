''' <summary>
''' FIL1101 function extension (bus class "5").
''' </summary>
<Serializable()> Public Class DeviceConfig
    Inherits obdavio_device

    ''' <summary>
    ''' s_name, the icon and the single 72-byte page are set after copyfields, so these values win
    ''' over anything it copied.
    ''' </summary>
    Public Sub New(ByVal olddevice As obdavio_device)
        s_class = "5"
        hersteller = 1
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        s_name = "FIL1101:"
        i_treenode = 2
        icon = 4
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 72
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_fil
        fenster.myowner = Me
        set_mdi_client(fenster)
        ' The device is read only when no storage is selected yet; a failed read disposes the
        ' unshown window and returns False.
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device Then fenster.Dispose() : Return False
        End If
        fenster.Show()
        myfenster = fenster
        Return True
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FIL1101\fil1101.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        ' The serial number fills 20 bits from bit 3 of cell 0; CInt throws when sn_neu is not
        ' numeric.
        If o_stoarage.b_selected Then
            o_stoarage.set_bits(0, "0", 3, Dec2Bin(CInt(sn_neu)), 20)
            o_stoarage.alles_geaendert(False)
        End If
    End Sub

End Class
