''' <summary>
''' Wraps an older device record as a keypad outdoor station by copying its label, serial number and
''' version. show_me makes sure storage data is loaded, sets tasten from it and then opens
''' dialog_puk. The class also exposes the station address and a data-protection mode, both read
''' from or written to that storage, and standard picks the default image by name.
''' </summary>
<Serializable()> Public Class OutdoorKeypadDevice
    Inherits obdavio_device
    Implements Itcs_OutdoorStation
    Implements Itcs_dsgvo


    Public tasten As Int16 = 0
    Public myklingeltastenbezeichnungen As New Collection

    Sub New(ByVal olddevice As obdavio_device)
        s_class = "2"
        s_label = olddevice.s_label
        s_serialnumber = olddevice.serialnumber '28 Byte Seriennummer PUK 
        s_version = olddevice.version 'Byte --> 10100000 = Version 1.0 Revison 0
        s_name = "PUK:"
        i_treenode = 1
        icon = 2
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim newwindow1 As New dialog_puk
        newwindow1.myowner = Me
        set_mdi_client(newwindow1)
        If o_stoarage.selected = False Then
            ' When nothing is selected and reading from the device fails, the new window is
            ' disposed unshown and False is returned.
            If o_stoarage.load_from_device = False Then
                newwindow1.Dispose()
                Return False
            End If 'eeprom vorhanden und geladen?
        End If
        ' Only when bytes 126 and 127 hold 170 and 85 does the key count come from byte 124 minus
        ' one; otherwise it defaults to 9.
        If o_stoarage.get_byte(0, "126") = 170 And o_stoarage.get_byte(0, "127") = 85 Then
            tasten = o_stoarage.get_byte(0, "124") - 1
        Else
            tasten = 9
        End If

        newwindow1.Show()
        myfenster = newwindow1
        Return True
    End Function

    Public Overrides Sub standard()
        ' A name without "PUK-DSP", such as "AVU,VPUK:", gets PUK.eep.
        If s_name.Contains("PUK-DSP") Then
            o_stoarage.load_standard(Application.StartupPath + "\OBDAVIO Geraete\PUK\PUK_DSP.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        Else
            o_stoarage.load_standard(Application.StartupPath + "\OBDAVIO Geraete\PUK\PUK.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        End If
    End Sub

    Public ReadOnly Property AS_Address As Integer Implements Itcs_OutdoorStation.AS_Address
        Get
            If o_stoarage.b_selected Then
                Return Bin2Dec(o_stoarage.get_bits(0, "0", 6, 7))
            Else
                ' Nothing converted to Integer returns 0 when no storage is selected.
                Return Nothing
            End If
        End Get
    End Property

    Public Sub dsgvoOff() Implements Itcs_dsgvo.dsgvoOff
    End Sub

    Public Sub EnterDsgvoMode() Implements Itcs_dsgvo.EnterDsgvoMode
        ' Bit 5 of byte 4 is set only while it is clear, so repeated calls change nothing, and an
        ' open window is closed.
        If Not o_stoarage.get_bit(0, "4", 5) Then
            o_stoarage.set_bit(0, "4", 5, True)
            If Me.is_visible Then
                myfenster.Close()
            End If
        End If
    End Sub

End Class
