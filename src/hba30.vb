''' <summary>
''' HBA30 and BLM30 function extensions (bus class "6").
''' </summary>
<Serializable()> Public Class hba30
    Inherits obdavio_device

    ''' <summary>
    ''' Only the name depends on typ: 1 gives BLM30, any other value HBA30. Both types share the
    ''' storage layout, the window and the standard file.
    ''' </summary>
    Public typ As Short

    Public Sub New(ByVal olddevice As obdavio_device, ByVal l_typ As Short)
        s_class = "6"
        hersteller = 1
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        typ = l_typ
        If typ = 1 Then
            s_name = "BLM30:"
        Else
            s_name = "HBA30:"
        End If
        i_treenode = 2
        icon = 4
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 8
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_hba30
        fenster.myowner = Me
        set_mdi_client(fenster)
        ' Without selected storage, data is read from the device first; on failure the window is
        ' not shown.
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device Then fenster.Dispose() : Return False
        End If
        fenster.Show()
        ' myfenster is set only after Show, so a failed read leaves the earlier window reference
        ' in place.
        myfenster = fenster
        Return True
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\HBA30\hba30.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If o_stoarage.b_selected Then
            ' The serial number itself is not stored; sn_neu goes unused.
            o_stoarage.alles_geaendert(False)
        End If
    End Sub

End Class
