''' <summary>
''' Models a PDS outdoor station and opens the editor that fits its stored configuration. show_me
''' loads the storage image from the device when none is selected. If fw_version is 2624 or higher,
''' it checks the marker pair 170/85 in cells 126 and 127 and reads the mode byte in cell 124. From
''' these it opens either a dialog_pds owned by this station or a dialog_pes owned by a new
''' OutdoorStation wrapper. standard writes tasten and the marker in the encoding show_me decodes,
''' and reloadme and EnterDsgvoMode close the open window.
''' </summary>
<Serializable()> Public Class PdsStation : Inherits obdavio_device : Implements Itcs_OutdoorStation : Implements Itcs_dsgvo
    Public tasten As Int16 = 0
    Public myklingeltastenbezeichnungen As New Collection
    Public StationType As Int32 = 0
    Public CsValue As Int32 = 0

    Public Sub New(olddevice As obdavio_device, Optional l_fw_version As Int16 = 0)
        s_class = "2"
        s_label = olddevice.s_label
        ' s_version, s_name, i_treenode and icon are set after copyfields, so copied values do not
        ' remain in them.
        olddevice.copyfields(Me)
        s_version = olddevice.version
        s_name = "PDS, ASD:"
        i_treenode = 1
        icon = 2
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim nosel As Boolean = False
        If Not (o_stoarage.selected) Then
            If Not (o_stoarage.load_from_device) Then Return False
            ' nosel marks an image just read from the device; only then does the older-firmware
            ' branch take tasten from it.
            nosel = True
        End If
        If fw_version >= 2624 Then
            'erkennen welche tastenanzahl und moduskennung gewählt.
            s_name = "PDS, ASD:"

            If (o_stoarage.get_byte(0, "126") = 170) And (o_stoarage.get_byte(0, "127") = 85) Then
                'moduskennung ok
                'mode erkennen
                Dim tastenmode As Byte = o_stoarage.get_byte(0, "124")
                Select Case tastenmode
                    Case 0 To 3
                        ' es ist pds
                        Dim sss As New dialog_pds
                        sss.myowner = Me
                        set_mdi_client(sss)
                        ' Mode bytes 1 to 3 give tasten 0 to 2, the reverse of the mapping in
                        ' standard.
                        tasten = tastenmode - 1
                        sss.Show()
                        myfenster = sss
                        Return True
                    Case Else
                        ' es ist pes  
                        Dim sss As New dialog_pes
                        Dim myowner As New OutdoorStation(Me)
                        sss.myowner = myowner
                        myowner.set_mdi_client(sss)
                        ' Higher modes give the wrapper mode/2 - 2, capped at 9: mode 10 gives 3,
                        ' and mode 30 gives 13, which is capped to 9.
                        myowner.tasten = Math.Min(tastenmode / 2 - 2, 9)
                        sss.Show()
                        myowner.myfenster = sss
                        myowner.is_visible = True
                        Return True
                End Select
            Else
                'moduskennung verfälscht !!!
                Dim sss As New dialog_pes
                Dim myowner As New OutdoorStation(Me)
                sss.myowner = myowner
                myowner.set_mdi_client(sss)
                myowner.tasten = 8
                sss.Show()
                myowner.myfenster = sss
                myowner.is_visible = True
                Return True
            End If
        Else
            'firmware version 2622
            'es ist immer pds
            If nosel Then
                If (o_stoarage.get_byte(0, "126") = 170) And (o_stoarage.get_byte(0, "127") = 85) Then
                    ' Older firmware stores the count minus 3: byte 2 gives tasten 5, which
                    ' standard writes back as 2.
                    tasten = o_stoarage.get_byte(0, "124") + 3
                End If

            End If
            Dim sss As New dialog_pds
            sss.myowner = Me
            set_mdi_client(sss)
            sss.Show()
            myfenster = sss
            Return True
        End If
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\PES\pes.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        Select Case tasten
            Case 0, 3, 4
                o_stoarage.set_byte(0, "124", 1, False)
            Case 1, 5
                o_stoarage.set_byte(0, "124", 2, False)
            Case 2, 6
                o_stoarage.set_byte(0, "124", 3, False)
        End Select
        ' This pair is what show_me checks before it trusts the mode byte in cell 124.
        o_stoarage.set_byte(0, "126", 170, False)
        o_stoarage.set_byte(0, "127", 85, False)
    End Sub

    Public Sub reloadme()
        myfenster.Close()
        is_visible = show_me()
    End Sub

    Public ReadOnly Property AS_Address() As Integer Implements Itcs_OutdoorStation.AS_Address
        Get
            If o_stoarage.b_selected Then
                ' Only a selected image yields bits 6 to 7 of cell 0 through Bin2Dec; otherwise
                ' the Integer default 0 is returned.
                Return Bin2Dec(o_stoarage.get_bits(0, "0", 6, 7))
            End If
        End Get
    End Property

    Public Sub dsgvoOff() Implements Itcs_dsgvo.dsgvoOff
    End Sub
    Public Sub EnterDsgvoMode() Implements Itcs_dsgvo.EnterDsgvoMode
        Dim mybit As Boolean = Me.o_stoarage.get_bit(0, "4", 5)
        ' Bit 5 of cell 4 is set only if it is clear, and then a visible window is closed; an
        ' already set bit changes nothing.
        If mybit = False Then
            Me.o_stoarage.set_bit(0, "4", 5, True)
            If Me.is_visible Then
                Me.myfenster.Close()
            End If
        End If
    End Sub
End Class
