''' <summary>
''' Bell-button editor of the TCKE (dialog_tcke). With einfach its slots are 3 bytes, so only
''' assignment 1 is offered and the byte after the slot, the next button's, is kept as it was.
''' </summary>
Public Class dialog_pak_klingel
    Inherits dialog_pes_klingel

    Private einfach As Boolean
    Private naechstes As Byte

    Public Sub New(ByVal owner As Control, ByVal einfach As Boolean)
        MyBase.New(owner)
        Me.einfach = einfach
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        If einfach Then
            naechstes = speicher.get_byte(myside, startbyte + 3)
            cbox_funktion2.SelectedIndex = 1 'keine Funktion
            cbox_funktion2.Enabled = False
        End If
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' OK marks assignment 2 as unused in the function bits of startbyte + 3; here that byte
        ' belongs to the next button.
        If einfach And DialogResult = System.Windows.Forms.DialogResult.OK Then
            speicher.set_byte(myside, startbyte + 3, naechstes)
        End If
        MyBase.OnFormClosed(e)
    End Sub
End Class
