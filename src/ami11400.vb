''' <summary>
''' Describes the AMI11400 module as an ami_modul whose AS address, sizes and position live in bytes
''' 32 to 36 of bank 0 of its storage. The constructor turns an existing device into this type.
''' show_me opens its dialog once the storage holds data, and standard loads the default contents
''' from a file under the application folder.
''' </summary>
<Serializable()>
Public Class ami11400
    Inherits ami_modul


    Public Overrides Property as_address As Byte
        Get
            Return o_stoarage.get_byte(0, 32)
        End Get
        Set(value As Byte)
            o_stoarage.set_byte(0, "32", value, True)
        End Set
    End Property


    Public Overrides Property as_x_size As Byte
        Get
            Return o_stoarage.get_byte(0, "33")
        End Get
        Set(value As Byte)
            o_stoarage.set_byte(0, "33", value, True)
        End Set
    End Property


    Public Overrides Property as_y_size As Byte
        Get
            Return o_stoarage.get_byte(0, "34")
        End Get
        Set(value As Byte)
            o_stoarage.set_byte(0, "34", value, True)
        End Set
    End Property


    Public Overrides Property x_position As Byte
        Get
            Return o_stoarage.get_byte(0, "35")
        End Get
        Set(value As Byte)
            o_stoarage.set_byte(0, "35", value, True)
        End Set
    End Property


    Public Overrides Property y_position As Byte
        Get
            Return o_stoarage.get_byte(0, "36")
        End Get
        Set(value As Byte)
            o_stoarage.set_byte(0, "36", value, True)
        End Set
    End Property


    Sub New(ByVal olddevice As CymeLin.obdavio_device)
        s_class = "6"
        hersteller = 1
        s_label = olddevice.s_label
        ' Fields assigned after copyfields override the values copied from the old device.
        olddevice.copyfields(Me)
        s_name = "AMI11400:"
        i_treenode = 2
        icon = 4
        ' The properties above use offsets up to 36, which lie below this length of 40.
        o_stoarage.lenght1 = 40
        mybild = My.Resources.AMI114001
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim temp_fenster As dialog_ami11400 = New dialog_ami11400
        temp_fenster.myowner = Me
        set_mdi_client(temp_fenster)
        ' Storage not yet marked selected is read from the device first. If that fails, the dialog
        ' is disposed and False tells the caller nothing was shown.
        If o_stoarage.selected = False Then
            If o_stoarage.load_from_device = False Then

                temp_fenster.Dispose()
                Return False
            End If
        End If
        temp_fenster.Show()
        ' myfenster refers to the dialog only once it is actually shown.
        myfenster = temp_fenster
        show_me = True
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\AMI\AMI11400\ami11400.eep", _
                                "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

End Class
