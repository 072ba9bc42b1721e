''' <summary>
''' Shows the live voltage the device reports over the serial port. While the dialog is visible,
''' Timer1 sends a request, waits, and then formats the reply that form_main collects in s_TraceBuf.
''' </summary>
Public Class dialog_voltmeter

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_voltmeter_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The closed dialog stays alive; it polls only while it is shown.
        Timer1.Enabled = Me.Visible
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Sleep blocks the UI thread for half a second so the reply can reach s_TraceBuf before it
        ' is read.
        SerialPort_senden(",")
        System.Threading.Thread.Sleep(500)
        Dim StrVoltage As String = ""
        Dim myText As String = ""
        Try
            If form_main.s_TraceBuf.Length >= 3 Then
                If form_main.s_TraceBuf.Length = 3 Then
                    ' A three-character reply skips its first character and reads two hex digits
                    ' as tenths of a volt, so "x7B" gives 123 and is shown as 12,3V.
                    StrVoltage = Modul_OBDAVIO.Right("000" & CInt("&H" & form_main.s_TraceBuf.Substring(1, 2)), 3)
                    StrVoltage = StrVoltage.Substring(0, 2) & "," & StrVoltage.Substring(2, 1) & "V"
                ElseIf form_main.s_TraceBuf.Length = 7 Then
                    ' A seven-character reply holds two three-digit values, so "x123045" is shown
                    ' as 12,3V   P: 04,5V.
                    StrVoltage = form_main.s_TraceBuf.Substring(1, 6)
                    StrVoltage = StrVoltage.Substring(0, 2) & "," & StrVoltage.Substring(2, 1) & "V   P: " & StrVoltage.Substring(3, 2) & "," & StrVoltage.Substring(5, 1) & "V"
                End If
                myText = form_main.SP_Bus.PortName & " a: " & StrVoltage
            End If
        Catch ex As Exception
            myText = "Kein auswertbares Ergebnis"
        End Try

        Label1.Text = myText
    End Sub
End Class
