''' <summary>
''' Variant of PdsStation with its own name and icon that repeats the base mode selection with a
''' firmware threshold of 2656 and loads defaults from vpes.eep. Valid PES modes are opened through
''' a VpesDevice wrapper, while a mismatched marker falls back to an OutdoorStation wrapper with
''' tasten 8, as in the base class. The encoding of tasten in standard and its decoding in show_me
''' are the same as in PdsStation.
''' </summary>
<Serializable()> Public Class VpdsStation : Inherits PdsStation
    Sub New(olddevice As obdavio_device)
        ' The base constructor sets the PDS name and icon 2, which are replaced here.
        MyBase.New(olddevice)
        s_name = "AVD,VPDS:"
        icon = 3
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim nosel As Boolean = False
        If Not (o_stoarage.selected) Then
            If Not (o_stoarage.load_from_device) Then Return False
            nosel = True
        End If
        If fw_version >= 2656 Then
            'erkennen welche tastenanzahl und moduskennung gewählt.
            s_name = "AVD,VPDS:"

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
                        ' As in the base class, mode bytes 1 to 3 become tasten 0 to 2.
                        tasten = tastenmode - 1
                        sss.Show()
                        myfenster = sss
                        Return True
                    Case Else
                        ' es ist pes  
                        Dim sss As New dialog_pes
                        Dim myowner As New VpesDevice(Me)
                        sss.myowner = myowner
                        myowner.set_mdi_client(sss)
                        ' tasten = mode/2 - 2, capped at 9; for example, mode 12 gives 4.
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
            'es ist immer pds
            If nosel Then
                If (o_stoarage.get_byte(0, "126") = 170) And (o_stoarage.get_byte(0, "127") = 85) Then
                    ' Below 2656 the count is mode byte + 3, read only from a freshly loaded image
                    ' with a valid marker.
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
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\PES\vpes.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        Select Case tasten
            Case 0, 3, 4
                o_stoarage.set_byte(0, "124", 1, False)
            Case 1, 5
                o_stoarage.set_byte(0, "124", 2, False)
            Case 2, 6
                o_stoarage.set_byte(0, "124", 3, False)
        End Select
        ' The marker written here is the pair show_me tests before it trusts cell 124.
        o_stoarage.set_byte(0, "126", 170, False)
        o_stoarage.set_byte(0, "127", 85, False)
    End Sub

End Class
