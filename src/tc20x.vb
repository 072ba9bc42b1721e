' One class serves the TC2000, TC20P and TC20F. The constructor takes the label and fields of the
' device it replaces and sets up a 16-cell memory. show_me reads the memory from the device when
' none is selected, then opens dialog_tc20x. standard picks a default image by s_name, and
' sn_aendern writes the serial number into cell 0.
Option Compare Text

''' <summary>
''' TC2000, TC20P and TC20F indoor stations (bus class "5").
''' </summary>
<Serializable()> Public Class tc20x
    Inherits obdavio_device

    Public Sub New(ByVal olddevice As obdavio_device)
        s_class = "5"
        hersteller = 1
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        ' Every instance starts as "TC2000:", so standard loads TC2000.eep unless s_name is
        ' changed afterwards.
        s_name = "TC2000:"
        i_treenode = 0
        icon = 8
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 16
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_tc20x
        fenster.myowner = Me
        set_mdi_client(fenster)
        If Not o_stoarage.selected Then
            ' On a failed read the window is disposed and False returned before Show, so myfenster
            ' keeps its old value.
            If Not o_stoarage.load_from_device Then fenster.Dispose() : Return False
        End If
        fenster.Show()
        myfenster = fenster
        Return True
    End Function

    Public Overrides Sub standard()
        ' Option Compare Text makes these matches case-insensitive.
        Select Case s_name
            ' For example, s_name "tc20f:" picks TC20F.eep, while "TC20:" or any other name falls
            ' through to TC2000.eep.
            Case "TC20P:"
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\TC20x\TC20P.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
            Case "TC20F:"
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\TC20x\TC20F.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
            Case Else
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\TC20x\TC2000.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        End Select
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
