''' <summary>
''' What the windows of the key readers share (dialog_ipakl, dialog_tLeser_M): on the left the
''' project's keys that this reader does not accept, on the right those it does, and the function
''' of the selected key in this reader. Einlernen takes a free slot of the reader (freierplatz
''' claims it) and writes the key into it (the key's register); Auslernen frees the slot again
''' (deregister). The keys are AccessKey or tkey_m, which have the same members, so they and the
''' reader are reached late bound.
''' </summary>
Public MustInherit Class dialog_leser

    ''' <summary>The project's key list this reader draws from (AC_Keylist or AC_M_Keylist).</summary>
    Protected MustOverride ReadOnly Property schluessel As Collection
    ''' <summary>The functions a key can have in this reader, by their number.</summary>
    Protected MustOverride Function funktionen() As String()
    ''' <summary>Brings new keys into the project's list.</summary>
    Protected MustOverride Sub schluessel_neu()

    Private laedt As Boolean

    Private Sub dialog_leser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        gb_schluessel.Text = set_string(3007, "Schlüssel")
        l_projekt.Text = set_string(3001, "Schlüssel im Projekt:")
        l_leser.Text = set_string(3002, "Schlüssel im Leser:")
        b_einlernen.Text = set_string(3003, "Einlernen >>")
        b_auslernen.Text = set_string(3004, "<< Auslernen")
        l_funktion.Text = set_string(161, "Funktion:")
        b_loeschen.Text = set_string(1133, "Schlüssel löschen")
        cb_sortnames.Text = set_string(3006, "Bezeichnung vor Schlüssel anzeigen")
        lb_n_key.Tag = l_projekt.Text
        lb_key.Tag = l_leser.Text
        cb_funktion.Items.AddRange(funktionen())
        For Each key As Object In schluessel
            cb_sortnames.Checked = key.sortnames
            Exit For
        Next
        sortlist()
    End Sub

    ''' <summary>Fills both lists anew from the project's keys, in the chosen order of name and key.</summary>
    Public Sub sortlist()
        laedt = True
        lb_n_key.Items.Clear()
        lb_key.Items.Clear()
        For Each key As Object In schluessel
            key.sortnames = cb_sortnames.Checked
            If key.isactiv(myowner.serialnumber) Then
                lb_key.Items.Add(key)
            Else
                lb_n_key.Items.Add(key)
            End If
        Next
        laedt = False
        lb_key_SelectedIndexChanged(lb_key, EventArgs.Empty)
    End Sub

    Private Sub b_neu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_neu.Click
        schluessel_neu()
    End Sub

    Private Sub b_einlernen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_einlernen.Click
        Dim gewaehlt = lb_n_key.SelectedItems.Cast(Of Object).ToList()
        For Each key As Object In gewaehlt
            Dim platz As Integer = CObj(myowner).freierplatz()
            If platz = -1 Then
                MessageBox.Show(set_string(3005, "Kein freier Speicherplatz im Leser"))
                Exit For
            End If
            key.register(myowner.serialnumber, myowner.o_stoarage, platz)
        Next
        sortlist()
    End Sub

    Private Sub b_auslernen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_auslernen.Click
        For Each key As Object In lb_key.SelectedItems.Cast(Of Object).ToList()
            key.deregister(myowner.serialnumber)
        Next
        sortlist()
    End Sub

    ''' <summary>A key deleted from the project leaves every reader it was registered in.</summary>
    Private Sub b_loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_loeschen.Click
        Dim gewaehlt = lb_n_key.SelectedItems.Cast(Of Object).Concat(lb_key.SelectedItems.Cast(Of Object)).ToList()
        If gewaehlt.Count = 0 Then Exit Sub
        If MessageBox.Show(set_string(1590, "Are you sure"), set_string(1065, "Achtung"), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then Exit Sub
        For Each key As Object In gewaehlt
            key.deregisterall()
            schluessel.Remove(key.Key)
        Next
        sortlist()
    End Sub

    Private Sub cb_sortnames_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_sortnames.CheckedChanged
        If Not laedt Then sortlist()
    End Sub

    ''' <summary>The function can be chosen for one selected key that this reader accepts.</summary>
    Private Sub lb_key_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lb_key.SelectedIndexChanged
        If laedt Then Exit Sub
        laedt = True
        cb_funktion.SelectedIndex = -1
        cb_funktion.Enabled = lb_key.SelectedItems.Count = 1
        If cb_funktion.Enabled Then
            Dim funktion As Object = lb_key.SelectedItem.Funktion_auslesen(myowner.serialnumber)
            If funktion IsNot Nothing AndAlso funktion < cb_funktion.Items.Count Then cb_funktion.SelectedIndex = funktion
        End If
        laedt = False
    End Sub

    Private Sub cb_funktion_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_funktion.SelectedIndexChanged
        If laedt Or cb_funktion.SelectedIndex = -1 Then Exit Sub
        lb_key.SelectedItem.Funktion_setzen(myowner.serialnumber, cb_funktion.SelectedIndex)
    End Sub

End Class
