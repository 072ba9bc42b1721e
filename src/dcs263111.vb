''' <summary>
''' Device subtype built from an existing obdavio_device: it takes over that device's label, fields,
''' version and children, then sets its own class, name, tree node, icon and storage length. show_me
''' opens dialog_dcs263111 linked to this instance, while standard loads default storage from a file
''' under the startup path. modSW turns a module's software number into a dotted version string.
''' </summary>
<System.Serializable()> Public Class dcs263111
    Inherits obdavio_device

    Public mymodule(4) As Byte
    Public mymoduleSW(4) As Integer
    Public myklingeltastenbezeichnungen As New Collection

    Public Sub New(ByVal olddevice As obdavio_device)
        s_class = "2"
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        s_version = olddevice.version
        childs = olddevice.childs
        s_name = "DCS263111:"
        i_treenode = 1
        icon = 2
        mymodule(0) = 0
        mymodule(1) = 0
        mymodule(2) = 0
        mymodule(3) = 0
        mymoduleSW(0) = 0
        mymoduleSW(1) = 0
        mymoduleSW(2) = 0
        mymoduleSW(3) = 0

        o_stoarage.lenght1 = &H100

    End Sub
    Public Overrides Function show_me() As Boolean
        Dim f As Form
        f = New dialog_dcs263111

        CType(f, dialog_dcs263111).myowner = Me
        Call set_mdi_client(f)
        ' The device is read only when storage has nothing selected; if that read fails, the
        ' dialog is disposed unshown and False is returned.
        If o_stoarage.selected = False Then
            If Not o_stoarage.load_from_device() Then
                f.Dispose()
                Return False
            End If
        End If

        f.Show()
        Me.myfenster = f
        Return True

    End Function

    Public Overrides Sub standard()
        Me.o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\DCS263111\dcs263111.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    Public Function modSW(ByVal index As Byte) As String
        ' A zero software number means no version, so an empty string is returned.
        If Me.mymoduleSW(index) = 0 Then
            Return ""
        End If

        Dim tmp, strbvn1, strbvn2, strbvn3 As String

        tmp = Hex(Me.mymoduleSW(index))
        tmp = Modul_OBDAVIO.Right("000" & tmp, 3)

        ' Each hex digit becomes one version part, e.g. 0x12A gives "12A" and then "Software:
        ' 1.2.10".
        strbvn1 = "&h" & tmp.Substring(0, 1)
        strbvn2 = "&h" & tmp.Substring(1, 1)
        strbvn3 = "&h" & tmp.Substring(2, 1)

        tmp = "Software: " & CInt(strbvn1) & "." & CInt(strbvn2) & "." & CInt(strbvn3)
        Return tmp

    End Function

End Class
