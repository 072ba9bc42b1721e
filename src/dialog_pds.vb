''' <summary>
''' Window of a PDS/ASD (PdsStation) or AVD/VPDS (VpdsStation) in a PDS mode: 1 to 3 bell buttons.
''' On the firmware that also knows the PES modes (show_me's limits) the list goes on with 4 to 20
''' buttons; choosing one writes that mode and reopens the station, now as a PES.
''' </summary>
Public Class dialog_pds
    Inherits dialog_aussenstation

    Public myowner As PdsStation

    Protected Overrides Sub einrichten()
        mitkamera = TypeOf myowner Is VpdsStation
        For anzahl As Integer = 1 To 3
            cbox_tasten.Items.Add(tastentext(anzahl))
        Next
        If myowner.fw_version >= If(mitkamera, 2656, 2624) Then
            For anzahl As Integer = 4 To 20 Step 2
                cbox_tasten.Items.Add(tastentext(anzahl))
            Next
        End If
        ' The same grouping as PdsStation.standard.
        Select Case myowner.tasten
            Case 1, 5
                cbox_tasten.SelectedIndex = 1
            Case 2, 6
                cbox_tasten.SelectedIndex = 2
            Case Else
                cbox_tasten.SelectedIndex = 0
        End Select
    End Sub

    Protected Overrides Function tastenanzahl() As Integer
        Return Math.Min(cbox_tasten.SelectedIndex + 1, 3)
    End Function

    Protected Overrides Sub tasten_gewaehlt()
        If cbox_tasten.SelectedIndex < 3 Then
            MyBase.tasten_gewaehlt()
        Else
            pes_modus_schreiben(cbox_tasten.SelectedIndex - 3)
            BeginInvoke(New Action(AddressOf myowner.reloadme))
        End If
    End Sub
End Class
