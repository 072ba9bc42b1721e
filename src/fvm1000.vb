''' <summary>
''' FVM1000 (bus class "6"): settings in page 0 bytes 0 to 21, and 32 rows of 16 bytes from byte
''' 64 on, each with a name kept only in the project (snbezeichnung).
''' </summary>
<Serializable()> Public Class fvm1000
    Inherits obdavio_device

    ''' <summary>
    ''' Indexes 0 to 31 give one entry for each of the 32 rows; as a field of a serializable class
    ''' it is saved with the device object.
    ''' </summary>
    Public snbezeichnung(31) As String

    Public Sub New(ByVal olddevice As obdavio_device)
        s_class = "6"
        hersteller = 1
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        ' Name, tree node, icon and memory sizes are set after copyfields, so these values stand
        ' whatever copyfields copied.
        s_name = "FVM1000:"
        i_treenode = 2
        icon = 4
        o_stoarage.sides = 2
        o_stoarage.lenght1 = 256
        o_stoarage.lenght2 = 256
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_fvm1000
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
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FVM1000\fvm1000.eep", Application.StartupPath & "\OBDAVIO Geraete\FVM1000\fvm1000s1.eep", Application.StartupPath & "\OBDAVIO Geraete\FVM1000\fvm1000s1.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    ''' <summary>
    ''' sn_neu is not written into the memory here; only alles_geaendert(False) runs, and only when
    ''' b_selected is set.
    ''' </summary>
    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If o_stoarage.b_selected Then
            o_stoarage.alles_geaendert(False)
        End If
    End Sub

End Class
