''' <summary>
''' Turns an existing obdavio_device into an FBA4100 device by copying its fields and then fixing
''' its storage layout, name and icon. show_me makes sure the storage holds device data before it
''' opens the dialog. standard loads the default image and writes the serial number into it. A
''' serial number change marks the whole storage as changed when it is selected.
''' </summary>
<Serializable()> Public Class Fba4100Device
    Inherits obdavio_device

    Public Sub New(ByVal olddevice As obdavio_device)

        s_class = "6"

        s_label = olddevice.s_label

        olddevice.copyfields(Me)

        ' These assignments come after copyfields, so they override whatever the copy wrote.
        s_name = "FBA4100:"
        i_treenode = 2

        o_stoarage.sides = 0
        o_stoarage.lenght1 = 127

        If s_name.StartsWith("TK") Then
            icon = 16
            hersteller = 3
        Else
            icon = 4
            hersteller = 3
        End If

    End Sub

    Public Overrides Function show_me() As Boolean

        Dim dia As New dialog_fba4100

        dia.myowner = Me

        set_mdi_client(dia)

        ' The dialog is created first so a failed device read can dispose it; the read only
        ' happens when the storage is not already selected.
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

        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FBA4100\FBA4100.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        ' The serial number is written in binary form through set_bits; CInt throws if
        ' s_serialnumber is not numeric.
        o_stoarage.set_bits(0, CStr(8), 3, Dec2Bin(CInt(s_serialnumber)), 20)
    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If o_stoarage.b_selected Then

            o_stoarage.alles_geaendert(False)
        End If

    End Sub

End Class
