''' <summary>
''' Device object for a TCU2 outdoor station, built from an older device's label, serial number and
''' version. show_me opens dialog_tcu, but when the storage is not selected it first loads the
''' storage from the device. If that load fails, it disposes the dialog and returns False.
''' </summary>
<Serializable()> _
Public Class tcu
    Inherits obdavio_device
    Implements Itcs_OutdoorStation, Itcs_dsgvo


    Public tasten As Short = 0
    Public video As Boolean = False
    Public myklingeltastenbezeichnungen As New Collection

    Public Sub New(ByVal olddevice As obdavio_device)
        s_class = "2"
        s_label = olddevice.s_label
        s_serialnumber = olddevice.serialnumber
        s_version = olddevice.version
        s_name = "TCU2:"
        i_treenode = 1
        icon = 2
    End Sub

    Public Overrides Function show_me() As Boolean
        'Dialog anzeigen
        Dim mydialog As New dialog_tcu
        mydialog.myowner = Me
        set_mdi_client(mydialog)

        ' AndAlso skips the device read when the storage is already selected.
        If o_stoarage.selected = False AndAlso o_stoarage.load_from_device() = False Then
            'ist unbestimmt und konnte nicht vom Gerät ausgelesen werden
            mydialog.Dispose()
            Return False
        End If

        mydialog.Show()
        myfenster = mydialog
        Return True
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\TCU\tcu.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

#Region "ITCS_a_station Members"

    ''' <summary>
    ''' Decodes 7 bits read from byte 0; when b_selected is False no value is assigned, so the
    ''' property yields 0.
    ''' </summary>
    Public ReadOnly Property AS_Address() As Integer Implements Itcs_OutdoorStation.AS_Address
        Get
            If o_stoarage.b_selected Then
                Return Bin2Dec(o_stoarage.get_bits(0, "0", 6, 7))
            End If
        End Get
    End Property

#End Region

#Region "ITCS_dsgvo   Members"
    Sub dsgvoOff() Implements Itcs_dsgvo.dsgvoOff

    End Sub

    ''' <summary>
    ''' Sets bit 5 of byte 4 only if it is clear and then closes an open window, so repeated calls
    ''' do nothing further.
    ''' </summary>
    Sub EnterDsgvoMode() Implements Itcs_dsgvo.EnterDsgvoMode
        'Button Löschen des Verlaufes beim TCU
        'Programmierung von Byte ... nur speichern
        'Programmierung im Schnellverfahren
        If o_stoarage.get_bit(0, "4", 5) = False Then
            o_stoarage.set_bit(0, "4", 5, True)
            If is_visible Then
                myfenster.Close()
            End If
        End If

    End Sub

#End Region

End Class
