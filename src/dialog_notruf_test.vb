' Sends an alarm or stop command for a chosen group over the serial port to test alarming.
' Starting an alarm needs explicit confirmation. The same stop string is sent from the Stop button
' and whenever the form closes.
Imports System.Windows.Forms
Public Class dialog_notruf_test

    Private Sub b_alarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_alarm.Click
        If MessageBox.Show(set_string(1020, "Sind Sie ganz sicher?") & vbLf & _
                           set_string(1021, "Bitte bedenken Sie die Wirkung einer Alarmierung auf die Bewohner. Wir empfehlen einen Test nie ohne schrifliche Vorwarnung der Bewohner auszuführen !"), set_string(1022, "Warnhinweis"), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            ' The group from cb_gruppe is inserted in hex form between fixed command characters.
            SerialPort_senden(" 618F" & (cb_gruppe.tohex) & "FF")
        End If


    End Sub

    Private Sub b_stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_stop.Click
        SerialPort_senden(" 6000FFFF")
    End Sub

    Private Sub b_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_schliessen.Click
        Me.Close()
    End Sub

    Private Sub dialog_notruf_test_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        b_alarm.Text = set_string(731, "Alarm starten")
        b_schliessen.Text = set_string(2, "Schließen")
        b_stop.Text = set_string(733, "Stop")
        Text = set_string(729, "Alarmierung testen")
        Label1.Text = set_string(730, "Gruppe:")
        ' The group selector is set up with bounds 0 and 63, and the first entry is selected.
        cb_gruppe.init(0, 63, "", -1, False)
        cb_gruppe.SelectedIndex = 0
    End Sub

    Private Sub dialog_notruf_test_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close path, including the close button and the window frame, so no
        ' test is left without the stop string being sent.
        SerialPort_senden(" 6000FFFF")
    End Sub
End Class
