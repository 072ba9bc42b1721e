''' <summary>
''' Window of a PAK (PakOutdoorStation): 1 to 8 bell buttons, 1 to 3 on the video PAK (pakversion
''' 3). myowner.tasten is the number of buttons less one, as show_me reads it from byte 124.
''' </summary>
Public Class dialog_pak
    Inherits dialog_aussenstation

    Public myowner As PakOutdoorStation

    Protected Overrides Sub einrichten()
        mitkamera = myowner.pakversion = 3
        For anzahl As Integer = 1 To If(mitkamera, 3, 8)
            cbox_tasten.Items.Add(tastentext(anzahl))
        Next
        cbox_tasten.SelectedIndex = Math.Max(0, Math.Min(myowner.tasten, cbox_tasten.Items.Count - 1))
    End Sub
End Class
