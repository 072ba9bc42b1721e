''' <summary>
''' Turns an existing obdavio_device into an FBC2000 device with a storage length of 8. It follows
''' the same flow as the FBA4100 device, but its default image gets no serial number.
''' </summary>
<Serializable()> Public Class Fbc2000Device
    Inherits obdavio_device

    Public Sub New(ByVal olddevice As obdavio_device)

        s_class = "6"

        s_label = olddevice.s_label

        olddevice.copyfields(Me)

        s_name = "FBC2000:"
        i_treenode = 2

        o_stoarage.sides = 0
        o_stoarage.lenght1 = 8

        icon = 4
        hersteller = 3

    End Sub

    Public Overrides Function show_me() As Boolean

        Dim dia As New dialog_fbc2000

        dia.myowner = Me

        set_mdi_client(dia)

        ' Loading must succeed before Show, because Show raises the dialog's Load handler, which
        ' reads this storage to fill its comboboxes.
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device() Then
                show_me = False
                dia.Dispose()
                Exit Function
            End If
        End If

        dia.Show()
        myfenster = dia
        show_me = True

    End Function

    Public Overrides Sub standard()

        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FBC2000\FBC2000.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")

    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        ' Only a selected storage is marked as fully changed; otherwise a new serial number has no
        ' effect here.
        If o_stoarage.b_selected Then

            o_stoarage.alles_geaendert(False)
        End If

    End Sub

End Class
