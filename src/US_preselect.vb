''' <summary>
''' Edits one preset slot of an Fbi4500Device's storage: an enable flag held as a single bit, plus a
''' control function at its own address. InitializePreset must run first, since it binds the owner
''' and computes the bit position that the checkbox handler writes.
''' </summary>
Public Class US_preselect
    Implements Itcs_Control

    Dim index As Integer = 0
    Dim cb_byte, cb_index As Short

    Dim myowner As Fbi4500Device

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        myowner.o_stoarage.set_bit(0, cb_byte, cb_index, CheckBox1.Checked)
        Steuerfunktion1.Enabled = CheckBox1.Checked
    End Sub

    Public Sub InitializePreset(ByVal l_index As Short, ByVal l_myowner As Fbi4500Device)
        index = l_index
        myowner = l_myowner
        ' Presets start at address 16, so preset 1 maps to 16 and preset 3 to 18.
        Steuerfunktion1.load_my_address(0, 16 + index - 1, myowner.o_stoarage)

        ' Eight preset flags share each byte from byte 8: preset 1 gives byte 8, bit 0; preset 12
        ' gives byte 9, bit 3.
        cb_byte = (index - 1) \ 8 + 8
        cb_index = (index - 1) Mod 8
        CheckBox1.Text = "Preset " & index
        ' Setting Checked here fires CheckedChanged, which writes the same bit back and sets
        ' whether Steuerfunktion1 is enabled.
        CheckBox1.Checked = myowner.o_stoarage.get_bit(0, cb_byte, cb_index)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_einstellen.Click
        ' The preset dialog needs the open serial bus.
        If form_main.SP_Bus.IsOpen = True Then
            dialog_preset.index = index
            dialog_preset.myowner = myowner
            If dialog_preset.ShowDialog(Me) = DialogResult.OK Then
                ' Checking the box also fires CheckedChanged, so the preset's enable bit is set in
                ' storage.
                CheckBox1.Checked = True
            End If
        Else
            MessageBox.Show(set_string(1326, "Diese Funktion ist nur im Online-Modus möglich"))
        End If


    End Sub

    Private Sub US_preselect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        b_einstellen.Text = set_string(1336, "einstellen")
    End Sub

    Public Function printMe() As String Implements Itcs_Control.printMe
        Dim tempstring As String = ""
        tempstring = tempstring & CheckBox1.Text & ": "
        If CheckBox1.Checked Then
            tempstring = tempstring & set_string(1517, "aktiviert")
        Else
            tempstring = tempstring & set_string(1518, "nicht aktiviert")
        End If
        tempstring = tempstring & ", "
        tempstring = tempstring & set_string(52, "Steuerfunktion") & ": "
        tempstring = tempstring & Steuerfunktion1.Text
        Return tempstring
    End Function
End Class
