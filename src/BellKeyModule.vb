''' <summary>
''' Models a bell-key module whose settings live in block 0 of o_stoarage: each position and size
''' property reads or writes one fixed cell there. The constructor picks the name and image from the
''' key count and the variant, then records both for later use. standard() loads a default file and
''' then patches cells with those two values. show_me() opens the dialog, loading from the device
''' first unless the storage is already selected. Once the dialog is shown it becomes myfenster,
''' which changes what the as_address setter does.
''' </summary>
<Serializable()> Public Class BellKeyModule
    Inherits ami_modul


    Public tasten As Short = 0
    Public [Variant] As Short = 0
    Public myklingeltastenbezeichnungen As New Collection
    Public Overrides Property as_address As Byte
        Get
            Return o_stoarage.get_byte(0, "32")
        End Get
        Set(value As Byte)
            o_stoarage.set_byte(0, "32", value, True)
            ' With a dialog open, only its combo box is moved to the new value. Without one, the
            ' value is also written as binary digits into cell "0" through set_bits.
            If Not myfenster Is Nothing Then
                CType(myfenster, dialog_ami1090x).cbox_as.SelectedIndex = value
            Else
                o_stoarage.set_bits(0, "0", 6, Dec2Bin(value), 7)
            End If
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
    ''' <summary>
    ''' l_typ 0 gives names AMI1090n and l_typ 1 gives AMI1091n, but both use the AMI1090n images;
    ''' for example, l_typ 1 with 3 keys gives "AMI10913:" and image AMI10903. A key count outside 1
    ''' to 4, or any other type, leaves s_name and mybild unassigned here.
    ''' </summary>
    Sub New(ByVal olddevice As obdavio_device, ByVal l_tasten As Short, Optional ByVal l_typ As Short = 0)
        s_class = "2"

        hersteller = 1
        s_label = olddevice.s_label

        olddevice.copyfields(Me)

        Select Case l_typ
            Case 0
                Select Case l_tasten
                    Case 1
                        s_name = "AMI10901:"
                        mybild = My.Resources.AMI10901
                    Case 2
                        s_name = "AMI10902:"
                        mybild = My.Resources.AMI10902
                    Case 3
                        s_name = "AMI10903:"
                        mybild = My.Resources.AMI10903
                    Case 4
                        s_name = "AMI10904:"
                        mybild = My.Resources.AMI10904
                End Select
            Case 1
                Select Case l_tasten
                    Case 1
                        s_name = "AMI10911:"
                        mybild = My.Resources.AMI10901
                    Case 2
                        s_name = "AMI10912:"
                        mybild = My.Resources.AMI10902
                    Case 3
                        s_name = "AMI10913:"
                        mybild = My.Resources.AMI10903
                    Case 4
                        s_name = "AMI10914:"
                        mybild = My.Resources.AMI10904
                End Select
        End Select
        tasten = l_tasten

        i_treenode = 1

        icon = 2

        o_stoarage.lenght1 = 40
        [Variant] = l_typ
    End Sub

    ''' <summary>
    ''' Returns False, and disposes the unshown form, when the storage is not selected and loading
    ''' from the device fails.
    ''' </summary>
    Public Overrides Function show_me() As Boolean
        Dim myform As New dialog_ami1090x
        myform.myowner = Me
        set_mdi_client(myform)

        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device Then myform.Dispose() : Return False
        End If
        myform.Show()
        ' myfenster is set only after Show, so until then as_address writes through set_bits.
        myfenster = myform

        Return True
    End Function
    Public Overrides Sub standard()
        o_stoarage.load_standard(System.Windows.Forms.Application.StartupPath + "\OBDAVIO Geraete\AMI\AMI1090x\ami1090x.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")

        ' Cell "7" holds the key count minus one; for example, 4 keys store 3.
        o_stoarage.set_byte(0, "7", tasten - 1, False)

        ' Only Variant 1 forces cell "5" to 255 and locks it; Variant 0 keeps the value from the
        ' loaded file.
        Select Case [Variant]
            Case 1
                o_stoarage.set_byte(0, "5", 255, False)
                o_stoarage.set_cell_unchangeable(0, "5")
        End Select

    End Sub

End Class
