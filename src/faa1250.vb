''' <summary>
''' FAA1250 function extension (bus class "6").
''' </summary>
<Serializable()> Public Class faa1250
    Inherits obdavio_device

    Public Sub New(ByVal olddevice As obdavio_device)
        s_class = "6"
        hersteller = 1
        s_label = olddevice.s_label
        ' The fields set after this call decide the name, tree node, icon and storage layout,
        ' whatever copyfields copied.
        olddevice.copyfields(Me)
        s_name = "FAA1250:"
        i_treenode = 2
        icon = 4
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 8
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_faa1250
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

    Public Overrides Sub standard()
        ' Only the first of the ten file arguments names a file.
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FAA1250\faa1250.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        ' Unlike tc40, the new serial number is not written into the storage here; when storage is
        ' selected, it is only marked with alles_geaendert(False).
        If o_stoarage.b_selected Then
            o_stoarage.alles_geaendert(False)
        End If
    End Sub

End Class
