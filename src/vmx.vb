Option Compare Text

''' <summary>
''' VMH, VML and VMF: on-site modules of the indoor group, found on the bus in class "0".
''' </summary>
<Serializable()> Public Class vmx
    Inherits obdavio_device

    Public typ As Short

    Public Sub New(ByVal olddevice As obdavio_device, ByVal l_typ As Short)
        s_class = "0"
        hersteller = 1
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        typ = l_typ
        Select Case typ
            Case 0
                s_name = "VMH:"
            Case 1
                s_name = "VML:"
            Case Else
                s_name = "VMF:"
        End Select
        i_treenode = 0
        icon = 8
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 16
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_vmx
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
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\VMX\vmx.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        ' The serial number fills 20 bits from bit 3 of cell 0; CInt throws when sn_neu is not
        ' numeric.
        If o_stoarage.b_selected Then
            o_stoarage.set_bits(0, "0", 3, Dec2Bin(CInt(sn_neu)), 20)
            o_stoarage.alles_geaendert(False)
        End If
    End Sub

End Class
