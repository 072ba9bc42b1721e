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

    Protected Overrides Sub tasten_gewaehlt()
        myowner.tasten = cbox_tasten.SelectedIndex
        pes_modus_schreiben(myowner.tasten)
    End Sub
End Class
