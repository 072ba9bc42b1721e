''' <summary>
''' Represents an FBS1105 device built from an existing obdavio_device. It opens its own dialog and
''' loads default storage contents from a fixed .eep file under the application's startup path.
''' </summary>
<Serializable()> Public Class Fbs1105Device
    Inherits obdavio_device
    Sub New(ByVal olddevice As obdavio_device)
        s_class = "6"
        s_label = olddevice.s_label

        olddevice.copyfields(Me)
        s_name = "FBS1105:"
        i_treenode = 2

        o_stoarage.sides = 0
        o_stoarage.lenght1 = 8
        icon = 4
        hersteller = 3
    End Sub

    Public Overrides Function show_me() As Boolean

        Dim d As New dialog_fbs1105
        d.myowner = Me
        set_mdi_client(d)

        ' If nothing is selected yet, the contents must first be read from the device. If that
        ' fails, the dialog is disposed before being shown, and False is returned.
        If o_stoarage.selected = False AndAlso o_stoarage.load_from_device() = False Then
            d.Dispose()
            Return False
        End If
        d.Show()
        myfenster = d


        Return True
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FBS1105\FBS1105.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")

    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        ' Calls alles_geaendert(False) only while b_selected is True.
        If o_stoarage.b_selected = True Then
            o_stoarage.alles_geaendert(False)
        End If

    End Sub


End Class
