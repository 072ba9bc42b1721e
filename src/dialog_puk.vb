''' <summary>
''' Window of a PUK or PUK-DSP (OutdoorKeypadDevice) or AVU/VPUK (AvuKeypadDevice): 1 to 10 bell
''' buttons; myowner.tasten is the number of buttons less one, as show_me reads it from byte 124.
''' </summary>
Public Class dialog_puk
    Inherits dialog_aussenstation

    Public myowner As OutdoorKeypadDevice

    Protected Overrides Sub einrichten()
        mitkamera = TypeOf myowner Is AvuKeypadDevice
        For anzahl As Integer = 1 To 10
            cbox_tasten.Items.Add(tastentext(anzahl))
        Next
        cbox_tasten.SelectedIndex = Math.Max(0, Math.Min(myowner.tasten, 9))
    End Sub
End Class
