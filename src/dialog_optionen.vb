''' <summary>
''' Extras › Optionen: the settings no other window edits, and the port of the bus interface
''' (form_main.fixcomport; "automatisch" leaves it empty, so online() searches the USB ports).
''' </summary>
Public Class dialog_optionen

    Private Sub dialog_optionen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = set_string(1902, "Optionen")
        cb_obdavio.Text = set_string(1903, "OBDAVIO-Geräte anzeigen")
        cb_belsavex.Text = set_string(1904, "BELSAVEX-Geräte anzeigen")
        cb_showAmiModul.Text = set_string(1905, "AMI-Module auch einzeln im Baum anzeigen")
        cb_erwtkisv.Text = set_string(1906, "Videokonfiguration der TKISV bearbeiten")
        cb_update.Text = set_string(1907, "Beim Start nach Updates suchen")
        cb_suppressReadWriteProtocol.Text = set_string(1908, "Busprotokoll während Lesen und Schreiben unterdrücken")
        l_comport.Text = set_string(1909, "Schnittstelle:")
        OK_Button.Text = set_string(7, "OK")
        Cancel_Button.Text = set_string(8, "Abbrechen")

        ' The check boxes start from the stored settings; only OK writes them back, so Cancel
        ' leaves them unchanged.
        cb_obdavio.Checked = My.Settings.obdavio
        cb_belsavex.Checked = My.Settings.belsavex
        cb_showAmiModul.Checked = My.Settings.showAmiModul
        cb_erwtkisv.Checked = My.Settings.erwtkisv
        cb_update.Checked = My.Settings.update
        cb_suppressReadWriteProtocol.Checked = My.Settings.suppressReadWriteProtocol

        ' Entry 0 is always "automatisch", which stands for an empty fixcomport; the ports found
        ' on the system follow it.
        cbox_comport.Items.Clear()
        cbox_comport.Items.Add(set_string(1910, "automatisch"))
        cbox_comport.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        ' A fixed port not present now is appended, so it can still be shown and kept; for
        ' example, a saved "COM7" missing from GetPortNames becomes the last entry.
        If form_main.fixcomport <> "" And Not cbox_comport.Items.Contains(form_main.fixcomport) Then cbox_comport.Items.Add(form_main.fixcomport)
        If form_main.fixcomport = "" Then
            cbox_comport.SelectedIndex = 0
        Else
            ' The item is selected by its string, which the step above guarantees is in the list.
            cbox_comport.SelectedItem = form_main.fixcomport
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Settings.obdavio = cb_obdavio.Checked
        My.Settings.belsavex = cb_belsavex.Checked
        My.Settings.showAmiModul = cb_showAmiModul.Checked
        My.Settings.erwtkisv = cb_erwtkisv.Checked
        My.Settings.update = cb_update.Checked
        My.Settings.suppressReadWriteProtocol = cb_suppressReadWriteProtocol.Checked
        ' The settings are saved before the port is taken over; the port goes to
        ' form_main.fixcomport, not to My.Settings.
        My.Settings.Save()
        ' A typed port name counts as well as a listed one.
        If cbox_comport.SelectedIndex = 0 Or cbox_comport.Text = "" Then
            ' Index 0 or an empty box both mean automatic search, so an empty fixcomport is the
            ' only form of that choice.
            form_main.fixcomport = ""
        Else
            ' Text is used rather than SelectedItem, so a typed name such as "COM12" is kept as
            ' well.
            form_main.fixcomport = cbox_comport.Text
        End If
        ' The tree is refreshed only after the new settings and port are stored.
        form_main.UpdateTree(False)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Nothing is written on Cancel, so the settings and fixcomport keep their old values.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
