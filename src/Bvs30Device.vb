''' <summary>
''' Builds a serializable device from an existing one, takes over its label and copied fields, then
''' fixes its own class, name, tree node, icon, storage layout and firmware version. The device's
''' dialog is shown only when its storage is already selected or can be loaded from the device.
''' </summary>
<Serializable()> _
Public Class Bvs30Device
    Inherits obdavio_device

    Public Sub New(ByVal olddevice As obdavio_device, Optional ByVal l_fw_version As Int16 = 4095)
        Me.s_class = "4"
        Me.s_label = olddevice.s_label

        olddevice.copyfields(Me) 'typ wird auf Typ mit Änderung gesetzt
        ' Assigned after copyfields, so this name stays whatever the copy wrote.
        Me.s_name = "BVS30:"

        Me.i_treenode = 3

        Me.o_stoarage.sides = 0
        Me.o_stoarage.lenght1 = 24
        Me.icon = 11
        fw_version = l_fw_version
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim o_dialog As New dialog_bvs30
        o_dialog.myowner = Me
        Me.set_mdi_client(o_dialog)
        ' On a failed load the dialog is disposed, and myfenster keeps its earlier value.
        If Me.o_stoarage.selected = False Then
            If Me.o_stoarage.load_from_device = False Then
                o_dialog.Dispose()
                Return False
            End If
        End If
        o_dialog.Show()

        myfenster = o_dialog
        Return True
    End Function

    Public Overrides Sub standard()
        Me.o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\BVS30\BVS30.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        ' Applied after the defaults load, so this byte overrides them.
        If GetName().Contains("VBVS30") Then
            o_stoarage.set_byte(0, 8, 3)
        End If
    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        ' A new serial number marks storage changed only when b_selected is set.
        If o_stoarage.b_selected Then
            Me.o_stoarage.alles_geaendert(False)
        End If
    End Sub
End Class
