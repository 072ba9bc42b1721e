' Handles the ISH/ISW 3030 family of devices. The constructor turns the model number into a device
' name, and the name's prefix then sets the bus class. show_me opens the device window, reading
' the 16-byte image from the device first unless storage is already selected. standard loads the
' default image from a file beside the program, and sn_aendern writes a new serial number into
' that image.
Option Compare Text

''' <summary>
''' ISH3030 family. The ISH models are found on the bus in class "0", the ISW models in class "1".
''' </summary>
<Serializable()> Public Class Ish3030Device
    Inherits obdavio_device

    Public modell As Short

    Public Sub New(ByVal olddevice As obdavio_device, ByVal l_modell As Integer)
        hersteller = 1
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        modell = l_modell
        ' Example: modell 3 gives "ISW3230:" and so class "1"; any value above 6 falls to
        ' "ISH3022:" and class "0".
        Select Case modell
            Case 0
                s_name = "ISH3030:"
            Case 1
                s_name = "ISW3030:"
            Case 2
                s_name = "ISH3230:"
            Case 3
                s_name = "ISW3230:"
            Case 4
                s_name = "ISH3130:"
            Case 5
                s_name = "ISW3130:"
            Case 6
                s_name = "ISW3330:"
            Case Else
                s_name = "ISH3022:"
        End Select
        ' The class comes from the name, so a new model only needs its own Case.
        If s_name.StartsWith("ISW") Then
            s_class = "1"
        Else
            s_class = "0"
        End If
        i_treenode = 0
        icon = 8
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 16
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_ish3030
        fenster.myowner = Me
        set_mdi_client(fenster)
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device Then fenster.Dispose() : Return False
        End If
        fenster.Show()
        myfenster = fenster
        Return True
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\ISH3030\ish3030.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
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
