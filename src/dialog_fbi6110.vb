''' <summary>
''' Form that edits the name and remark of the Fbi6110Device in myowner, which must be set before
''' Load runs, since Load reads from it. Load fills labels via set_string and copies the owner's
''' fields into the boxes. The remark is written back on every change; the name is written only when
''' its box loses focus, then the tree is refreshed. Closing clears the owner's is_visible flag.
''' </summary>
Public Class dialog_fbi6110
    '======================================================================================
    'Variablen
    '======================================================================================
    Public myowner As Fbi6110Device
    '======================================================================================
    'EOF Variablen
    '======================================================================================

    '======================================================================================
    'Oberfläche
    '======================================================================================
    Private Sub tb_bemerkung_TextChanged(sender As System.Object, e As System.EventArgs) Handles tb_bemerkung.TextChanged
        ' Also fires from the assignment in Load, which writes the same value back unchanged.
        myowner.bemerkung = Me.tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(sender As System.Object, e As System.EventArgs) Handles tb_bezeichnung.Leave
        ' Written only on Leave, so the tree refresh below runs once per edit rather than once per
        ' keystroke.
        myowner.bezeichung = Me.tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub dialog_fbi6110_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Oberfläche übersetzen
        Label1.Text = set_string(704, "Bezeichnung:")
        Label6.Text = set_string(695, "Bemerkung:")

        Me.tb_bezeichnung.Text = myowner.bezeichung
        Me.tb_bemerkung.Text = myowner.bemerkung
        gb_version.Text = set_string(4, "Version")

        ' When no software version is present, the hardware line stays empty even if hw_version
        ' holds a value.
        If String.IsNullOrEmpty(myowner.sw_version) = True Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If
    End Sub

    Private Sub dialog_fbi6110_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs however the form is closed, so the owner's flag is always reset.
        myowner.is_visible = False
    End Sub
    '======================================================================================
    'EOF Oberfläche
    '======================================================================================

End Class
