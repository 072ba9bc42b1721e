Option Compare Text

''' <summary>
''' Window of the AMI11200 code module: Bezeichnung/Bemerkung, AS address and its 20 code slots,
''' one UC_Ami11200 each (8 bytes a slot from byte 32 on).
''' </summary>
Public Class dialog_ami11200

    ''' <summary>
    ''' Must be set before the form loads, because Load and every handler use it without a check.
    ''' </summary>
    Public myowner As Ami11200Module

    Private Sub dialog_ami11200_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = set_string(111, "Bezeichnung:")
        Label2.Text = set_string(110, "Bemerkung:")
        l_as.Text = set_string(225, "AS-Adresse")
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If
        ' The code controls write on every selection they make while loading.
        Dim status As Char = myowner.o_stoarage.Status
        ' This pairs with the end of Load, which clears resistent and puts back the Status read
        ' above, so the storage Status ends as it was before the window opened.
        myowner.o_stoarage.resistent = True
        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung
        For i As Integer = 0 To 63
            cbox_as.Items.Add(i)
        Next
        ' An address of 64 or more leaves the box with no selection, so nothing is written. A
        ' valid address raises SelectedIndexChanged, which writes that same value into bytes 192
        ' and 1.
        If myowner.as_address < 64 Then cbox_as.SelectedIndex = myowner.as_address
        cbox_as.Tag = l_as.Text
        For k As Integer = 0 To 19
            Dim code As New UC_Ami11200
            ' Slots are stacked one control height apart, so slot 3 starts at 3 × Height.
            code.Location = New Point(0, k * code.Height)
            Panel1.Controls.Add(code)
            ' Slot k covers bytes 32 + 8k to 39 + 8k: slot 0 is 32–39 and slot 19 is 184–191, so
            ' the last slot ends just below byte 192.
            code.load_my_address(CByte(32 + 8 * k), myowner)
        Next
        myowner.o_stoarage.resistent = False
        myowner.o_stoarage.Status = status
    End Sub

    Private Sub dialog_ami11200_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        ' Bezeichnung is taken only when the box loses focus, and then the main tree is refreshed,
        ' while Bemerkung is taken on every keystroke.
        form_main.UpdateTree(False)
    End Sub

    ''' <summary>The address goes to byte 192 and byte 1, as Ami11200Module.as_address writes it without a window.</summary>
    Private Sub cbox_as_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_as.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 192, CByte(cbox_as.SelectedIndex), True)
        myowner.o_stoarage.set_byte(0, 1, CByte(cbox_as.SelectedIndex), True)
    End Sub
End Class
