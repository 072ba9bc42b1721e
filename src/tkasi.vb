''' <summary>
''' Models a maker-2 device that copies its fields from an existing device and uses a 128-byte
''' storage. show_me reads the storage from the device when it is unselected. standard() loads the
''' template, sets byte 7 of table 0 to 1 when tasten is 2, and in every case makes that cell
''' unchangeable.
''' </summary>
<Serializable()> _
Public Class tkasi
    Inherits obdavio_device
    Public tasten As Short = 0
    Public myklingeltastenbezeichnungen As New Collection

    Sub New(ByVal olddevice As obdavio_device, ByVal l_name As String)
        MyBase.new()
        s_class = "2"
        hersteller = 2
        s_label = olddevice.s_label
        ' Fields are copied after the parameterless base constructor has run, so these assignments
        ' come after the copy of the old device's values.
        olddevice.copyfields(Me)
        s_name = l_name & ":"
        i_treenode = 1
        icon = 14
        o_stoarage.lenght1 = 128
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim myfenster1 As dialog_tkasi = New dialog_tkasi
        myfenster1.myowner = Me
        set_mdi_client(myfenster1)
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device Then
                myfenster1.Dispose()
                Return False
            End If
        End If
        myfenster1.Show()
        myfenster = myfenster1
        Return True
    End Function

    Overloads Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath + "\OBDAVIO Geraete\BELSAVEX_AS_I\tkasi.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")

        If tasten = 2 Then
            o_stoarage.set_byte(0, 7, 1, False)
        End If
        o_stoarage.set_cell_unchangeable(0, 7)
    End Sub


End Class
