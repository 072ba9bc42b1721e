' Runs a timed manual-programming exchange over the serial bus. When the dialog is shown, it
' checks that the bus port is open and starts Timer1. Each tick then uses ProgressBar1's value as
' a step counter. The first tick sends the start command followed by etagenruf, and later ticks
' poll form_main.tuerruf for a matching reply. A match, or reaching step 12, sends the stop
' command, stops the timer and enables OK. Callers must set etagenruf, at least six characters
' long, before showing the dialog.
Option Compare Text

Public Class Dialog_manprog
    Public etagenruf As String

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The bar value is the state: 0 sends, 1 to 11 are polling attempts, and 12 is the
        ' timeout. Each PerformStep is expected to advance the value by exactly one.
        Select Case ProgressBar1.Value
            Case 0 'Starten
                ' Clearing the last reply first means only an answer that arrives after this start
                ' can match in the polling steps.
                form_main.tuerruf = ""
                SerialPort_senden(" 5041") 'programmierstart senden
                Threading.Thread.Sleep(200)
                SerialPort_senden(" " & etagenruf)
                ProgressBar1.PerformStep()
            Case 1 To 11
                ' The length guard is needed because Substring(2, 5) needs seven characters. For
                ' example, etagenruf "A12345" yields "12345", which matches a reply "xy12345z";
                ' Option Compare Text makes the comparison case-insensitive.
                If form_main.tuerruf.Length > 6 Then
                    If form_main.tuerruf.Substring(2, 5) = etagenruf.Substring(1, 5) Then
                        Label1.ForeColor = Color.Red
                        Label1.Text = set_string(797, "Programmierung erfolgreich")
                        SerialPort_senden(" 5040") 'programmierstopp senden
                        Timer1.Enabled = False
                        OkButton.Enabled = True
                        ' The timer is already stopped, so setting the bar full never leads into
                        ' the failure branch.
                        ProgressBar1.Value = 12
                    Else
                        ProgressBar1.PerformStep()
                    End If
                Else
                    ProgressBar1.PerformStep()
                End If
            ' Reached only after eleven polling ticks without a matching reply.
            Case 12
                Label1.ForeColor = Color.Red
                Label1.Text = set_string(798, "Programmierung fehlgeschlagen")
                SerialPort_senden(" 5040") 'programmierstopp senden
                Timer1.Enabled = False
                OkButton.Enabled = True
        End Select

    End Sub

    Private Sub b_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.Close()
    End Sub

    Private Sub Dialog_manprog_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Resetting to 0 lets a reused instance start again from the send step.
        ProgressBar1.Value = 0
    End Sub

    Private Sub Dialog_manprog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        OkButton.Enabled = False
        Label1.ForeColor = Color.Black
        ProgressBar1.Value = 0
        If Not (form_main.SP_Bus.IsOpen) Then
            MessageBox.Show(set_string(799, "Funktion nur im Online Modus möglich!"))
            Me.Close()
        Else
            ' Ticks run on the UI thread, so the first tick only runs after the blocking sleep
            ' below. DoEvents is called first so that "Bitte warten!" is actually painted before
            ' the wait.
            Timer1.Enabled = True
            Dim myoldtext As String = Label1.Text
            Label1.Text = "Bitte warten!"
            My.Application.DoEvents()
            Threading.Thread.Sleep(2000)
            Label1.Text = myoldtext
        End If

    End Sub

    Private Sub Dialog_manprog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OkButton.Text = set_string(7, "OK")
        Text = set_string(719, "Manuelles Programmieren")

    End Sub
End Class
