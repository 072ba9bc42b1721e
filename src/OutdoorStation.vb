''' <summary>
''' Represents an outdoor station device built either from a generic obdavio_device or from a
''' PdsStation, copying its fields and taking over its child list. The PdsStation path also adopts
''' that station's storage and project, and replaces the old entry in the project's device list
''' under the same serial number. show_me opens a dialog_pes window, loading storage from the device
''' when it is not yet selected, and decodes the key count from EEPROM bytes 124 to 127. standard
''' encodes that count back after loading the default image. EnterDsgvoMode sets a storage bit and
''' closes any open window.
''' </summary>
<Serializable()> Public Class OutdoorStation
    Inherits obdavio_device
    Implements Itcs_OutdoorStation
    Implements Itcs_dsgvo

    Public ReadOnly Property AS_Address As Integer Implements Itcs_OutdoorStation.AS_Address
        Get
            ' When storage is not selected, the Get assigns nothing, so the property returns 0.
            If o_stoarage.b_selected Then AS_Address = Bin2Dec(o_stoarage.get_bits(0, "0", 6, 7))
        End Get
    End Property

    Public tasten As Int16 = 0
    Public video As Boolean = False
    Public myklingeltastenbezeichnungen As New Collection
    Public DeviceType As Integer = 0
    Public CSsr As Integer = 0


    Public Sub New(ByVal olddevice As obdavio_device)
        s_class = "2"
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        s_version = olddevice.version
        childs = olddevice.childs
        s_name = "PES, ASE:"
        i_treenode = 1
        icon = 2
    End Sub

    Public Sub New(ByVal oldpds As PdsStation)
        s_class = "2"
        s_label = oldpds.s_label
        oldpds.copyfields(Me)
        s_version = oldpds.version
        childs = oldpds.childs
        s_name = "PES, ASE:"
        i_treenode = 1
        icon = 2
        o_stoarage = oldpds.o_stoarage
        myprojekt = oldpds.myprojekt
        ' Removing before adding under the same key swaps the PdsStation entry for this object;
        ' adding alone would fail because a Collection rejects a duplicate key.
        myprojekt.geraeteliste.Remove(s_serialnumber)
        myprojekt.geraeteliste.Add(Me, s_serialnumber)
        erkannt = True
    End Sub

    Public Sub reloadme()
        ' Closes the current window and opens a fresh one, so the new window rereads the current
        ' storage; myfenster must already hold an open window.
        myfenster.Close()
        is_visible = show_me()
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim l_fenster As New dialog_pes
        l_fenster.myowner = Me
        set_mdi_client(l_fenster)
        If Not (o_stoarage.selected) Then
            If Not (o_stoarage.load_from_device()) Then
                l_fenster.Dispose()
                Return False
            End If
        End If
        ' Bytes 126 and 127 holding 170 and 85 act as a marker saying byte 124 is valid. Byte 124
        ' stores (keys + 2) * 2, so 20 decodes to 20 / 2 - 2 = 8. Without the marker, the count
        ' falls back to 8.
        If o_stoarage.get_byte(0, 126) = 170 And o_stoarage.get_byte(0, 127) = 85 Then
            tasten = CType(o_stoarage.get_byte(0, 124) / 2 - 2, Int16)
        Else
            tasten = 8
        End If

        l_fenster.Show()
        myfenster = l_fenster
        Return True
    End Function

    Public Overrides Sub standard()
        Call o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\PES\pes.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        ' This is the inverse of show_me's decoding: six keys write (6 + 2) * 2 = 16, and zero or
        ' fewer write 4, which decodes to 0. With 8 keys, bytes 124 to 127 stay as loaded from the
        ' file.
        If Not (tasten = 8) Then
            If tasten > 0 Then
                o_stoarage.set_byte(0, 124, CType((tasten + 2) * 2, Byte), False)
            Else
                o_stoarage.set_byte(0, 124, 4, False)
            End If
            o_stoarage.set_byte(0, 126, 170, False)
            o_stoarage.set_byte(0, 127, 85, False)
        End If
    End Sub

    Public Sub dsgvoOff() Implements Itcs_dsgvo.dsgvoOff
    End Sub

    Public Sub EnterDsgvoMode() Implements Itcs_dsgvo.EnterDsgvoMode
        ' The bit is set and the window closed only on the first call; repeated calls change
        ' nothing.
        If Not o_stoarage.get_bit(0, 4, 5) Then
            o_stoarage.set_bit(0, 4, 5, True)
            If is_visible Then
                myfenster.Close()
            End If
        End If
    End Sub
End Class
