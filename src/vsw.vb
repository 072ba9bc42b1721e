''' <summary>
''' VSW, FVU1210 and TKVU4REG video switches (bus class "6"); VSW05 is VswDevice.
''' </summary>
<Serializable()> Public Class vsw
    Inherits obdavio_device

    Public Sub New(ByVal olddevice As obdavio_device, ByVal l_name As String)
        s_class = "6"
        hersteller = 3
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        s_name = l_name & ":"
        i_treenode = 2
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 8
        ' The colon was appended above, so l_name "TKVU4REG" becomes "TKVU4REG:" and gets icon 16,
        ' while "VSW" or "FVU1210" gets icon 4; StartsWith is case-sensitive, so "tkvu4reg" gets
        ' icon 4.
        If s_name.StartsWith("TK") Then
            icon = 16
        Else
            icon = 4
        End If
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_vsw
        fenster.myowner = Me
        set_mdi_client(fenster)
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device Then fenster.Dispose() : Return False
        End If
        fenster.Show()
        myfenster = fenster
        Return True
    End Function

    Public Overrides Sub standard()
        ' This one default image, vsw.eep, serves every name.
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\VSW\vsw.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    ''' <summary>
    ''' sn_neu is not stored in the memory; only alles_geaendert(False) runs when b_selected is set.
    ''' </summary>
    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If o_stoarage.b_selected Then
            o_stoarage.alles_geaendert(False)
        End If
    End Sub

End Class
