<Serializable()> Public Class IshDeviceConfig
    Inherits obdavio_device
    Public modell As Short = 0
    Public Sub New(ByVal olddevice As obdavio_device, ByVal l_modell As Integer)
        MyBase.New()
        s_class = "0"
        hersteller = 1
        modell = l_modell
        s_label = olddevice.s_label
        s_serialnumber = olddevice.serialnumber
        s_version = olddevice.version
        ' Only modell 1 is named TTN/TTF; every other value gets ISH1030.
        If modell = 1 Then
            s_name = "TTN/TTF:"
        Else
            s_name = "ISH1030:"
        End If

        i_treenode = 0
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 16
        Me.icon = 8
    End Sub
    Public Overrides Function show_me() As Boolean
        Dim myform As New dialog_ish
        myform.myowner = Me
        set_mdi_client(myform)
        If o_stoarage.selected = False Then
            If o_stoarage.load_from_device() = False Then
                myform.Dispose()
                Return False
            End If
        End If
        ' Checked after loading, so the first byte comes from the device; a type starting with 5
        ' is refused and the form is never shown.
        If o_stoarage.get_byte_hex(0, 0).StartsWith("5") Then
            MessageBox.Show("dieser Typ Innenstation kann nicht modifiziert werden")
            Return False
        End If
        myform.Show()
        myfenster = myform
        Return True
    End Function

    Public Overrides Sub standard()
        ' A modell other than 0 or 1 loads no default image.
        Select Case modell
            Case 0
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\ISH\ish1030.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
            Case 1
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\ISH\ttf.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        End Select
    End Sub


    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        ' Without a selected storage the new serial number is not written.
        If o_stoarage.b_selected Then
            o_stoarage.set_bits(0, 0, 3, Dec2Bin(sn_neu), 20)
            o_stoarage.alles_geaendert(False)
        End If
    End Sub
End Class
