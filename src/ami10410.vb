''' <summary>
''' AMI10410 module (bus class "6"); layout settings in bytes 32 to 36.
''' </summary>
<Serializable()>
Public Class ami10410
    Inherits ami_modul

    ''' <summary>
    ''' Same byte map as the other AMI modules: page 0, byte 32 for the AS address, then 33 to 36
    ''' for x size, y size, x position and y position. Each setter passes True to set_byte.
    ''' </summary>
    Public Overrides Property as_address As Byte
        Get
            Return o_stoarage.get_byte(0, "32")
        End Get
        Set(ByVal value As Byte)
            o_stoarage.set_byte(0, "32", value, True)
        End Set
    End Property

    Public Overrides Property as_x_size As Byte
        Get
            Return o_stoarage.get_byte(0, "33")
        End Get
        Set(ByVal value As Byte)
            o_stoarage.set_byte(0, "33", value, True)
        End Set
    End Property

    Public Overrides Property as_y_size As Byte
        Get
            Return o_stoarage.get_byte(0, "34")
        End Get
        Set(ByVal value As Byte)
            o_stoarage.set_byte(0, "34", value, True)
        End Set
    End Property

    Public Overrides Property x_position As Byte
        Get
            Return o_stoarage.get_byte(0, "35")
        End Get
        Set(ByVal value As Byte)
            o_stoarage.set_byte(0, "35", value, True)
        End Set
    End Property

    Public Overrides Property y_position As Byte
        Get
            Return o_stoarage.get_byte(0, "36")
        End Get
        Set(ByVal value As Byte)
            o_stoarage.set_byte(0, "36", value, True)
        End Set
    End Property

    ''' <summary>
    ''' There is only one model here, so no type index is used: bus class "6", tree node 2, icon 4.
    ''' The 40-byte page 0 holds bytes 32 to 36.
    ''' </summary>
    Public Sub New(ByVal olddevice As obdavio_device)
        s_class = "6"
        hersteller = 1
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        s_name = "AMI10410:"
        i_treenode = 2
        icon = 4
        o_stoarage.lenght1 = 40
        mybild = My.Resources.AMI10410
    End Sub

    ''' <summary>
    ''' While the storage is not selected, the device is read first. If load_from_device fails, the
    ''' new window is disposed and False is returned, so myfenster keeps its earlier value.
    ''' </summary>
    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_ami10410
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
        ' Defaults come from ami10410.eep below the program folder, with "leer" for the nine
        ' remaining arguments.
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\AMI\AMI10410\ami10410.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

End Class
