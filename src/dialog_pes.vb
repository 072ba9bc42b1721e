''' <summary>
''' Window of a PES/ASE (OutdoorStation) or AVE/VPES (VpesDevice), and of a PDS whose mode byte
''' makes it a PES: 4 to 20 bell buttons in two columns, button n in the 6-byte slot from byte 6n.
''' </summary>
Public Class dialog_pes
    Inherits dialog_aussenstation

    Public myowner As OutdoorStation

    Protected Overrides Sub einrichten()
        spalten = 2
        mitkamera = myowner.video
        For anzahl As Integer = 4 To 20 Step 2
            cbox_tasten.Items.Add(tastentext(anzahl))
        Next
        ' A PDS mode byte can give 9; the list ends at 20 buttons (8).
        cbox_tasten.SelectedIndex = Math.Max(0, Math.Min(myowner.tasten, 8))
    End Sub

    Protected Overrides Function tastenanzahl() As Integer
        Return (cbox_tasten.SelectedIndex + 2) * 2
    End Function

    ''' <summary>
    ''' As OutdoorStation.standard: byte 124 = number of buttons with the marker, except for 20
    ''' buttons, which show_me reads from a missing marker (button 20's slot then reaches byte 125).
    ''' </summary>
    Protected Overrides Sub tasten_gewaehlt()
        myowner.tasten = cbox_tasten.SelectedIndex
        If myowner.tasten = 8 Then
            myowner.o_stoarage.set_byte(0, 126, 0, True)
            myowner.o_stoarage.set_byte(0, 127, 0, True)
        Else
            tastenmodus_schreiben((myowner.tasten + 2) * 2)
        End If
    End Sub
End Class
