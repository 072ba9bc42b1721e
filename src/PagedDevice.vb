''' <summary>
''' ADX5 (bus class "2"): page 0 holds the settings, pages 1 to 79 the database, of which only
''' loadSides entries are read (dialogSelectReadPages). While grundzustand is set, the next write
''' first puts the device into its factory state.
''' </summary>
<Serializable()> Public Class PagedDevice
    Inherits obdavio_device

    Public loadSides As Integer

    Public Sub New(ByVal olddevice As obdavio_device)
        s_class = "2"
        hersteller = 1
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        s_name = "ADX5:"
        i_treenode = 1
        icon = 2
        o_stoarage.lenght1 = 256
        o_stoarage.lenght2 = 256
        o_stoarage.sides = 79
        o_stoarage.initsides(79)
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_adx5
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
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\ADX5\adx5.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        o_stoarage.load_standard_database(Application.StartupPath & "\OBDAVIO Geraete\ADX5\adx5s2.eep", 1, 79)
        ' Set after the defaults are loaded, so sn_aendern skips its change handling meanwhile.
        grundzustand = True
    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If o_stoarage.b_selected And Not grundzustand Then
            o_stoarage.alles_geaendert(False)
        End If
    End Sub
End Class
