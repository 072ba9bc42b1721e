''' <summary>
''' Defines the NBV2600 device type. Its constructor converts an existing obdavio_device, and its
''' overrides open the editing window, load the default image from its .eep file, and mark all
''' storage as changed when the serial number changes.
''' </summary>
<Serializable()> _
Public Class nbv2600
    Inherits obdavio_device

    ''' <summary>
    ''' Class, name, tree node, storage layout, icon and firmware version are assigned after
    ''' copyfields, so any value it wrote to them is replaced. fw_version defaults to &amp;HFFF.
    ''' </summary>
    Sub New(ByVal olddevice As obdavio_device, Optional ByVal l_fw_version As Int16 = &HFFF)
        MyBase.New()
        Me.s_class = "4"
        Me.s_label = olddevice.s_label
        olddevice.copyfields(Me)
        Me.s_name = "NBV2600:"
        Me.i_treenode = 3
        Me.o_stoarage.sides = 0
        Me.o_stoarage.lenght1 = &H60
        Me.icon = 11
        Me.fw_version = l_fw_version
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim inh_Fenster As New dialog_nbv2600
        inh_Fenster.myowner = Me

        set_mdi_client(inh_Fenster)

        ' If the storage is not yet selected, it must load from the device; on failure the window
        ' is disposed without being shown and False is returned.
        If o_stoarage.selected = False Then
            If o_stoarage.load_from_device = False Then
                inh_Fenster.Dispose()
                Return False
            End If
        End If

        inh_Fenster.Show()
        Me.myfenster = inh_Fenster

        Return True
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\NBV2600\nbv2600.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If o_stoarage.b_selected = True Then o_stoarage.alles_geaendert(False)
    End Sub


End Class
