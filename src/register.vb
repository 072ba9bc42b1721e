''' <summary>
''' Registration dialog that collects contact details and an interface serial number, checks that
''' each field is filled, and hands an activation-request mail to SendFileTo.MAPI. The serial can be
''' typed in or read from a connected interface through form_main.
''' </summary>
Public Class register
    ''' <summary>
    ''' Fields are checked top to bottom in on-screen order. The first empty one shows its message,
    ''' receives focus and ends the handler without sending, so each click reports at most one
    ''' missing field.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' TextLength counts spaces, so a box holding only blanks passes this check and the others
        ' like it. Postal code and serial are trimmed first: "   " there trims to length 0 and is
        ' rejected.
        If tb_firma.TextLength = 0 Then
            MessageBox.Show(set_string(574, "Bitte geben Sie ihre Firma ein"))
            tb_firma.Focus()
            Exit Sub
        End If
        If tb_vorname.TextLength = 0 Then
            MessageBox.Show(set_string(575, "Bitte geben Sie ihre Vornamen ein"))
            tb_vorname.Focus()
            Exit Sub
        End If
        If tb_nachname.TextLength = 0 Then
            MessageBox.Show(set_string(576, "Bitte geben Sie ihren Nachnamen ein"))
            tb_nachname.Focus()
            Exit Sub
        End If
        If tb_strasse.TextLength = 0 Then
            MessageBox.Show(set_string(577, "Bitte geben Sie ihre Straße ein"))
            tb_strasse.Focus()
            Exit Sub
        End If
        If PostalCodeTextBox.Text.Trim.Length = 0 Then
            MessageBox.Show(set_string(578, "Bitte geben Sie ihre PLZ ein"))
            PostalCodeTextBox.Focus()
            Exit Sub
        End If
        If CityTextBox.TextLength = 0 Then
            MessageBox.Show(set_string(579, "Bitte geben Sie ihren Ort ein"))
            CityTextBox.Focus()
            Exit Sub
        End If
        If PhoneTextBox.TextLength = 0 Then
            MessageBox.Show(set_string(580, "Bitte geben Sie ihre Telefonnummer ein"))
            PhoneTextBox.Focus()
            Exit Sub
        End If
        If SerialTextBox.Text.Trim.Length = 0 Then
            MessageBox.Show(set_string(581, "Bitte geben Sie die Seriennummer ihres Bus Interfaces an"))
            SerialTextBox.Focus()
            Exit Sub
        End If

        ' The mail object is only filled and sent inside the Select below; the sentence about
        ' updates becomes the last line of the body in every case.
        Dim mail As New SendFileTo.MAPI
        Dim update As String
        If cb_updates.Checked = True Then
            update = "Bitte über Updates informieren"
        Else
            update = "Bitte nicht über Updates informieren"
        End If
        ' My.Settings.version picks both recipient and subject. Cases 1 to 3 use German field
        ' labels and cases 4 and 5 English ones, but the update sentence is German in all five. A
        ' value outside 1 to 5 matches no Case, so no mail is built, yet the dialog still closes
        ' below.
        Select Case My.Settings.version
            Case 1
                mail.AddRecipientTo("activation@vendor.example")
                ' The body has one "Label: value" pair per field, separated by ControlChars.Cr
                ' alone (no line feed). For example, company "A" and surname "B" give "Firma: A" &
                ' Cr & "Nachname: B" & Cr and so on, ending with the update sentence.
                mail.SendMailPopup("Freischaltkey configo", "Firma: " & tb_firma.Text & ControlChars.Cr & "Nachname: " & tb_nachname.Text & ControlChars.Cr & "Vorname: " & tb_vorname.Text & ControlChars.Cr & "Straße: " & tb_strasse.Text & ControlChars.Cr & "PLZ: " & PostalCodeTextBox.Text & ControlChars.Cr & "Ort: " & CityTextBox.Text & ControlChars.Cr & "Tel: " & PhoneTextBox.Text & ControlChars.Cr & "PSI: " & SerialTextBox.Text & ControlChars.Cr & update)
            Case 2
                mail.AddRecipientTo("activation@partner-one.example")
                mail.SendMailPopup("Freischaltkey BELSAVEX-IBS", "Firma: " & tb_firma.Text & ControlChars.Cr & "Nachname: " & tb_nachname.Text & ControlChars.Cr & "Vorname: " & tb_vorname.Text & ControlChars.Cr & "Straße: " & tb_strasse.Text & ControlChars.Cr & "PLZ: " & PostalCodeTextBox.Text & ControlChars.Cr & "Ort: " & CityTextBox.Text & ControlChars.Cr & "Tel: " & PhoneTextBox.Text & ControlChars.Cr & "PSI: " & SerialTextBox.Text & ControlChars.Cr & update)
            Case 3
                mail.AddRecipientTo("info@partner-two.example")
                mail.SendMailPopup("Freischaltkey configo", "Firma: " & tb_firma.Text & ControlChars.Cr & "Nachname: " & tb_nachname.Text & ControlChars.Cr & "Vorname: " & tb_vorname.Text & ControlChars.Cr & "Straße: " & tb_strasse.Text & ControlChars.Cr & "PLZ: " & PostalCodeTextBox.Text & ControlChars.Cr & "Ort: " & CityTextBox.Text & ControlChars.Cr & "Tel: " & PhoneTextBox.Text & ControlChars.Cr & "PSI: " & SerialTextBox.Text & ControlChars.Cr & update)
            Case 4
                mail.AddRecipientTo("support@partner-three.example")
                mail.SendMailPopup("Activation key for configo", "Company: " & tb_firma.Text & ControlChars.Cr & "Last name: " & tb_nachname.Text & ControlChars.Cr & "First name: " & tb_vorname.Text & ControlChars.Cr & "Street: " & tb_strasse.Text & ControlChars.Cr & "Post Code: " & PostalCodeTextBox.Text & ControlChars.Cr & "Town: " & CityTextBox.Text & ControlChars.Cr & "Tel: " & PhoneTextBox.Text & ControlChars.Cr & "PSI: " & SerialTextBox.Text & ControlChars.Cr & update)
            Case 5
                mail.AddRecipientTo("info@partner-four.example")
                mail.SendMailPopup("Activation key for configo", "Company: " & tb_firma.Text & ControlChars.Cr & "Last name: " & tb_nachname.Text & ControlChars.Cr & "First name: " & tb_vorname.Text & ControlChars.Cr & "Street: " & tb_strasse.Text & ControlChars.Cr & "Post Code: " & PostalCodeTextBox.Text & ControlChars.Cr & "Town: " & CityTextBox.Text & ControlChars.Cr & "Tel: " & PhoneTextBox.Text & ControlChars.Cr & "PSI: " & SerialTextBox.Text & ControlChars.Cr & update)
        End Select
        ' Reached after any version value, so the form closes once the Select finishes, whichever
        ' case ran.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without validating or sending anything.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every caption comes from set_string with a German fallback text beside its number, and the
    ''' dialog title is set the same way. Focus goes to the company box, the first field
    ''' OK_Button_Click checks.
    ''' </summary>
    Private Sub register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        b_snauslesen.Text = set_string(102, "SN Auslesen")
        Cancel_Button.Text = set_string(8, "Abbrechen")
        cb_updates.Text = set_string(853, "bitte informieren Sie mich über Programm-Updates")
        Label1.Text = set_string(90, "Firma:")
        Label2.Text = set_string(91, "Vorname:")
        Label3.Text = set_string(92, "Nachname:")
        Label4.Text = set_string(93, "Straße:")
        Label5.Text = set_string(94, "PLZ:")
        Label6.Text = set_string(95, "Tel:")
        Label7.Text = set_string(98, "Ort:")
        Label8.Text = set_string(99, "Interface SN:")
        OK_Button.Text = set_string(89, "Email senden")
        Me.Text = set_string(88, "Bitte Geben Sie Ihre Daten ein")
        tb_firma.Focus()
    End Sub

    ''' <summary>
    ''' Briefly brings form_main online, waits one second, then takes it offline again, and only
    ''' after that reads form_main.s_psisn. A value of 0 is treated as no interface found.
    ''' </summary>
    Private Sub b_snauslesen_Click(sender As System.Object, e As System.EventArgs) Handles b_snauslesen.Click
        Me.Cursor = Cursors.WaitCursor
        form_main.online(True)
        Threading.Thread.Sleep(1000)
        form_main.offline()
        ' The cursor is restored before any message box, so the dialog no longer shows as busy
        ' while the user reads the result.
        Me.Cursor = Cursors.Default
        If form_main.s_psisn = 0 Then
            MessageBox.Show(set_string(592, "Kein Interface gefunden. Vergewisser Sie sich bitte, dass ein Interface am PC angeschlossen und mit dem Bus verbunden ist."))
        Else
            ' The serial read is written into the editable serial box, where it still passes
            ' through the usual trim check when OK is pressed.
            SerialTextBox.Text = form_main.s_psisn
        End If
    End Sub
End Class
