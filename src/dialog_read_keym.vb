Public Class dialog_read_keym
    ''' <summary>
    ''' Keys collected while this dialog is open, stored under each tkey_m.Key, so removal and the
    ''' OK merge can look them up by that key. Cleared on every load.
    ''' </summary>
    Public mykeys As New Collection
    ''' <summary>
    ''' Must be set before the dialog loads, because Load reads its tb_mastertransponder and OK
    ''' reaches the project through myowner.myowner.
    ''' </summary>
    Public myowner As dialog_tLeser_M

    'lokale variablen
    Dim key As Collection

    ''' <summary>
    ''' Merges the read keys into the project's AC_M_Keylist. A key whose number is already present
    ''' is reported and skipped, not overwritten. After the merge, the owner re-sorts its list.
    ''' </summary>
    Private Sub uebernehmen_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Dim temp_aclist = myowner.myowner.myprojekt.AC_M_Keylist
        For Each tmp As tkey_m In mykeys
            If temp_aclist.Contains(tmp.Key) Then
                MessageBox.Show("Schlüssel Nr.: " & tmp.Key & " ist bereits vorhanden")
            Else
                temp_aclist.Add(tmp, tmp.Key)
            End If

        Next
        myowner.sortlist()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_read_keym_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        b_RemoveKey.Text = set_string(1133, "Schlüssel löschen")
        Cancel_Button.Text = set_string(8, "Abbrechen")
        Me.Text = set_string(1129, "Einlesen von Schüsseln")
        Label1.Text = set_string(1131, "aktueller Mastertransponder:")
        Label2.Text = set_string(1132, "Mastertransponder kann in den Erweiterten Einstellungen aktualisiert geändert werden. Anschließen muss der EEPROM aktualisiert werden!")
        Label3.Text = set_string(111, "Bezeichnung:")
        OK_Button.Text = set_string(1130, "Übernehmen")

        ' Starts reading with an empty list, then sets form_main.receivekey and hands it lb_keys.
        ' FormClosed clears the flag again.
        lb_keys.Items.Clear()
        mykeys.Clear()
        form_main.receivekey = True
        form_main.keylistbox = lb_keys
        L_Mastercode.Text = myowner.tb_mastertransponder.Text
        tb_bezeichnung.Text = ""
        ' The description field stays disabled until exactly one key is selected.
        tb_bezeichnung.Enabled = False
    End Sub

    Private Sub dialog_read_keym_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Undoes the receivekey flag set in Load, whether the dialog closed through OK or Cancel.
        form_main.receivekey = False
    End Sub

    Private Sub b_RemoveKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_RemoveKey.Click
        If lb_keys.SelectedItems.Count = 1 Then
            Dim item As tkey_m = lb_keys.SelectedItem
            lb_keys.Items.Remove(lb_keys.SelectedItem)
            ' Removes the key from both the list box and mykeys so the two stay in step.
            mykeys.Remove(item.Key)
        End If
    End Sub

    Private Sub lb_keys_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_keys.SelectedIndexChanged
        If lb_keys.SelectedItems.Count = 1 Then
            Dim item As tkey_m = lb_keys.SelectedItem

            tb_bezeichnung.Text = item.Bezeichnung
            tb_bezeichnung.Enabled = True
        Else
            tb_bezeichnung.Text = ""
            tb_bezeichnung.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Writes the edited description onto the selected tkey_m object when the field loses focus.
    ''' </summary>
    Private Sub tb_bezeichnung_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        If lb_keys.SelectedItems.Count = 1 Then
            Dim item As tkey_m = lb_keys.SelectedItem
            item.Bezeichnung = tb_bezeichnung.Text
            ' Rebuilds the list so the entry's displayed text picks up the new description.
            lb_keys_refresh()
        End If
    End Sub

    ''' <summary>
    ''' Refills the list box from mykeys, in the collection's order.
    ''' </summary>
    Private Sub lb_keys_refresh()
        lb_keys.Items.Clear()
        For Each item As tkey_m In mykeys
            lb_keys.Items.Add(item)
        Next
    End Sub
End Class
