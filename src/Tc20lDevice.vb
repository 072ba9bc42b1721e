Option Compare Text

''' <summary>
''' class for TC20L device
''' </summary>
<Serializable()> _
Public Class Tc20lDevice
    Inherits obdavio_device

    Sub New(ByVal olddevice As obdavio_device)
        s_class = "5"
        hersteller = 1
        s_label = olddevice.s_label
        s_serialnumber = olddevice.serialnumber
        s_version = CStr(olddevice.version)
        s_name = "TC20L:"
        i_treenode = 0
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 16
        icon = 8
    End Sub


    ''' <summary>
    ''' shows the right dialog
    ''' </summary>
    Public Overrides Function show_me() As Boolean
        Dim geraetedialog As New dialog_tc20l
        geraetedialog.myowner = Me
        set_mdi_client(geraetedialog)
        ' Memory is read from the hardware only when none is selected yet; if that read fails, the
        ' dialog is never shown and False is returned.
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device Then
                geraetedialog.Dispose()
                Return False
            End If
        End If
        geraetedialog.Show()
        myfenster = geraetedialog
        Return True
    End Function


    Overrides Sub standard()
        ' Option Compare Text makes these matches case-insensitive; any other name loads no
        ' default image.
        Select Case s_name
            Case "TC20L:"
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\TC20L\TC20L.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
            Case "TC20LS:"
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\TC20L\TC20LS.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        End Select
    End Sub


    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        ' Written only while memory is selected; CInt throws on a non-numeric or out-of-range
        ' serial number.
        If o_stoarage.b_selected Then
            o_stoarage.set_bits(0, CStr(0), 3, Dec2Bin(CInt(sn_neu)), 20)
            o_stoarage.alles_geaendert(False)
        End If
    End Sub
End Class
