''' <summary>
''' AMI50, AMI10100, AMI10102 and AMI10105 modules (bus class "2"); layout settings in bytes 32
''' to 36.
''' </summary>
<Serializable()>
Public Class ami1010x
    Inherits ami_modul

    ''' <summary>
    ''' Model index from the constructor: 0 is AMI50, 1 is AMI10100, 2 is AMI10102, and any other
    ''' value is AMI10105. In the code shown it only chooses s_name.
    ''' </summary>
    Public typ As Byte

    ''' <summary>
    ''' Each layout property maps to one byte on page 0 of the storage, with the byte number given
    ''' as a string. The bytes are 32 for the AS address, 33 for x size, 34 for y size, 35 for x
    ''' position and 36 for y position. Every setter passes True as set_byte's last argument.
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
    ''' s_class, hersteller and s_label are set before copyfields runs. s_name, the tree node, the
    ''' icon, the page length and the picture are set after it, so any value copyfields writes to
    ''' those fields is replaced.
    ''' </summary>
    Public Sub New(ByVal olddevice As obdavio_device, ByVal l_typ As Byte)
        s_class = "2"
        hersteller = 1
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        typ = l_typ
        Select Case typ
            Case 0
                s_name = "AMI50:"
            Case 1
                s_name = "AMI10100:"
            Case 2
                s_name = "AMI10102:"
            Case Else
                s_name = "AMI10105:"
        End Select
        i_treenode = 1
        icon = 2
        ' Forty bytes of page 0 are enough to hold the layout bytes 32 to 36.
        o_stoarage.lenght1 = 40
        mybild = My.Resources.AMI1010x
    End Sub

    ''' <summary>
    ''' The window is created and attached to the main window before anything is read. If the read
    ''' fails, the window is disposed without being shown and the method returns False. myfenster
    ''' changes only after a successful Show.
    ''' </summary>
    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_ami1010x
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
        ' Loads the defaults from ami1010x.eep in the program's folder, passing "leer" for each of
        ' the nine trailing arguments.
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\AMI\AMI1010x\ami1010x.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

End Class
