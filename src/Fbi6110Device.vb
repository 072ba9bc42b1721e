''' <summary>
''' Converts an existing obdavio_device into a device of class "7" by copying its fields and then
''' fixing its label, name, icon and storage layout. The device's editor is dialog_fbi6110, which
''' opens only after storage has been loaded from the device whenever nothing is selected.
''' </summary>
<Serializable()> _
Public Class Fbi6110Device
    Inherits obdavio_device
    Sub New(ByVal olddevice As obdavio_device)
        MyBase.New()

        s_class = "7"
        s_label = olddevice.s_label
        ' The assignments after this call take precedence over anything copyfields writes into Me.
        olddevice.copyfields(Me)
        s_name = "FBI6110:"
        i_treenode = 2
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 8
        icon = 4
        hersteller = 3

    End Sub

    Overrides Function show_me() As Boolean
        Dim f_edit As New dialog_fbi6110

        f_edit.myowner = Me
        set_mdi_client(f_edit)
        If o_stoarage.selected = False Then
            ' If the load fails, the dialog is disposed without being shown, and False tells the
            ' caller nothing opened.
            If o_stoarage.load_from_device() = False Then
                f_edit.Dispose()
                Return (False)

            End If
        End If

        f_edit.Show()
        myfenster = f_edit
        Return (True)
    End Function

    Overrides Sub standard()
        o_stoarage.load_standard(System.Windows.Forms.Application.StartupPath & "\OBDAVIO Geraete\FBI6110\FBI6110.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If o_stoarage.b_selected Then
            ' The new serial number is not stored here.
            o_stoarage.alles_geaendert(False)
        End If
    End Sub
End Class
