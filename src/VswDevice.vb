''' <summary>
''' Turns an existing obdavio_device into a VSW05 device and opens its dialog. The dialog is shown
''' only when storage is already selected or loads from the device; otherwise it is disposed and
''' False is returned.
''' </summary>
<Serializable()> Public Class VswDevice
    Inherits obdavio_device
#Region "Konstruktion"
    Public Sub New(ByVal olddevice As obdavio_device)
        MyBase.new()
        s_class = "6"
        s_label = olddevice.s_label
        ' Fields are copied before the assignments below, so those values override whatever was
        ' copied.
        olddevice.copyfields(Me)
        s_name = "VSW05:"
        o_stoarage.lenght1 = 8
        i_treenode = 2
        o_stoarage.sides = 0
        icon = 4
        hersteller = 1
    End Sub
#End Region
#Region "Funkitonen"
    Overrides Function show_me() As Boolean
        Dim neu As dialog_vsw05 = New dialog_vsw05
        neu.myowner = Me
        set_mdi_client(neu)
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device Then
                neu.Dispose()
                Return False
            End If
        End If
        neu.Show()
        myfenster = neu
        Return True
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath + "\OBDAVIO Geraete\VSW05\vsw05.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub
#End Region
#Region "Property"

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If o_stoarage.b_selected Then
            ' The False argument is passed through unchanged to alles_geaendert.
            o_stoarage.alles_geaendert(False)
        End If
    End Sub
#End Region


End Class
