Option Compare Text

Public Class StartInfo
    Dim s_psisn As String
    Private Shared laeuft As Threading.Mutex

    ''' <summary>
    ''' Marks the program as running for as long as the process lives: a named mutex that an
    ''' installer can look for.
    ''' </summary>
    Private Sub anwendung_laeuft()
        If laeuft Is Nothing Then laeuft = New Threading.Mutex(False, "CymeLin")
    End Sub

    ''' <summary>
    ''' Ends the program once the main window has closed. Mono posts the quit message of
    ''' Application.Exit to the main form of the message loop, which an Exit from the main window
    ''' (Beenden, a new language) has already disposed; without a main form the loop gets it.
    ''' </summary>
    Private Sub beenden()
        My.Application.ApplicationContext.MainForm = Nothing
        Application.Exit()
    End Sub
    Dim s_fkey As String

    Private Sub b_demo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_demo.Click

        If dialog_register_info.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Hide()
            form_main.demo = True
            form_main.ShowDialog()
            beenden()

        End If


    End Sub


    Private Sub b_reg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_reg.Click

        Me.Cursor = Cursors.WaitCursor
        form_main.online(True)
        Threading.Thread.Sleep(1000)
        form_main.offline()
        Me.Cursor = Cursors.Default

        If form_main.s_psisn = 0 Then
            If MessageBox.Show(set_string(592, "Kein Interface gefunden. Vergewisser Sie sich bitte, dass ein Interface am PC angeschlossen und mit dem Bus verbunden ist."), "", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
                Adresse_oeffnen("https://www.hersteller.example/service/freischaltcode-fuer-software-configo-fbi1210/?no_cache=1")

            End If

        Else
            Adresse_oeffnen("https://www.hersteller.example/service/freischaltcode-fuer-software-configo-fbi1210/?no_cache=1&tx_powermail_pi1[field][seriennummer_configo]=" & form_main.s_psisn)

        End If

    End Sub


    Private Sub b_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_ok.Click

        Select Case key_ok()
            Case 0 ' freischalten 
                Try
                    With Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\OBDAVIO\Konfig\PSI")
                        .SetValue("SN", s_psisn)
                        .SetValue("key", s_fkey)
                        .Close()
                    End With

                    My.Settings.configoKey = s_fkey
                    My.Settings.configoSN = s_psisn
                    MessageBox.Show(set_string(603, "Das Programm wurde erfolgreich freigeschaltet"))
                    Me.Hide()
                    form_main.ShowDialog()
                    beenden()

                Catch ex As Exception
                    With Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\OBDAVIO\Konfig\PSI")
                        .SetValue("SN", s_psisn)
                        .SetValue("key", s_fkey)
                        .Close()
                    End With

                    My.Settings.configoKey = s_fkey
                    My.Settings.configoSN = s_psisn
                    MessageBox.Show(set_string(603, "Das Programm wurde erfolgreich freigeschaltet"))
                    Me.Hide()
                    form_main.ShowDialog()
                    beenden()

                End Try

            Case 1 ' fkey falsch
                MessageBox.Show(set_string(604, "Der eingegebene Freischaltcode ist nicht korrekt"))

            Case 2 ' Interface nicht gefunden 
                MessageBox.Show(set_string(605, "Kein Interface gefunden. Vergewissern Sie sich bitte, dass ein Interface am PC angeschlossen und mit dem Bus verbunden ist."))

        End Select

    End Sub

    Private Function key_ok() As Integer

        Me.Cursor = Cursors.WaitCursor
        form_main.online(True)
        Threading.Thread.Sleep(1000)
        form_main.offline()
        Me.Cursor = Cursors.Default

        If form_main.s_psisn = 0 Then
            Return 2
        Else
            Return check_key(form_main.s_psisn, tb_fkey.Text)
        End If

    End Function

    ''' <summary> überprüft den freischaltcode anhand der übergebenen seriennummer und gibt entsprechenden key_value wieder</summary>
    ''' <param name="psisn">seriennummer als string</param>
    ''' <param name="key">freischaltcode als string</param>
    ''' <returns> | 0 = autorisierung erfolgreich | 1 = freischaltcode falsch | 2 = interface nicht gefunden | etwas anderes = unbekannter fehler |</returns>
    ''' <remarks>
    ''' 22.11.2012      created
    ''' 240412      verschlüsselung geändert
    ''' </remarks>
    Private Function check_key(ByVal psisn As String, ByVal key As String)

        Try
            '---------- verschlüsellung ----------
            Dim key_vers As String = "REPLACE_ME" 'kennwort, aus welchem der freischaltcode ermittelt wird
            Dim psisn_mul As String = (CDbl(psisn) * 4194988117).ToString("0") 'hier wurde aus der seriennummer ein buchstaben-kennwort, bestehend aus dem variable key_vers, ermittel das eine zahlen kombination ergibt, die genauso lang ist wie key_vers. aus dieser zahlenkombination wird jetzt der fkey ermittelt
            Dim s_fkey As String = ""


            For i As Integer = 0 To 9
                s_fkey = s_fkey & key_vers.Chars(CInt(psisn_mul.Substring(i, 1)))

            Next

            If String.Equals(s_fkey, key) Then
                Me.s_psisn = psisn
                Me.s_fkey = s_fkey
                Return 0

            Else
                Return 1

            End If


        Catch ex As Exception
            Return 1

        End Try

    End Function


    Private Sub Timer1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Disposed
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Timer1.Dispose()

        Me.Hide()
        form_main.ShowDialog()
        beenden()

    End Sub

    Private Sub StartInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        b_abbrechen.Text = set_string(8, "Abbrechen")
        b_demo.Text = set_string(104, "Demoversion starten")
        b_ok.Text = set_string(7, "OK")
        b_reg.Text = set_string(105, "Registrieren und Seriennummer auslesen")
        lbl_fkey1.Text = set_string(106, "Freischaltcode:")

        Me.Text = set_string(103, "StartInfo")

        anwendung_laeuft()

        If My.Settings.update Then
            'Daten eines Updates abrufen kann aktuell nur in einer externen sub geschehen, die  Datei von http herunterladen und lokal im Temp-Ordner ablegen. Danach die Lokale Datei starten und dieses Programm beenden
            Try
                Dim request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("https://forum.hersteller.example/download/configo/")
                request.Method = "GET"
                request.Timeout = 10000 '10 Sekunden lang soll der Datenabruf ausgeführt werden, danach wird der Versuch abgebrochen werden, falls es zu einem Fehler in der Verbindung kommt.
                Dim httpResponse As System.Net.HttpWebResponse = request.GetResponse
                Using reader As New System.IO.StreamReader(httpResponse.GetResponseStream)


                    Dim str As String
                    Dim sub_first As Int16 'für den substring
                    Dim sub_last As Int16 'für den substring
                    Dim version As String
                    Dim download_file As String

                    While Not reader.EndOfStream
                        str = reader.ReadLine
                        If str.Contains("href=") And str.Contains("configo_setup") Then
                            sub_first = str.IndexOf("configo_setup")
                            sub_last = str.IndexOf(".exe") + 4
                            download_file = str.Substring(sub_first, sub_last - sub_first)

                            sub_first = download_file.IndexOfAny({"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
                            sub_last = download_file.IndexOf(".exe") 'mit +4 folgt nach der Versionsnummer das ".exe" nun kann daten aus der letzten .nachkommastelle eariert werden.
                            version = download_file.Substring(sub_first, sub_last - sub_first)


                            If version.Contains("_") Then
                                version = version.Replace("_", ".")
                            End If

                            Dim version_array() = version.Split(".")
                            Dim update As Boolean = False

                            Select Case True
                                Case My.Application.Info.Version.Major < CType(version_array(0), Integer)
                                    update = True

                                Case My.Application.Info.Version.Minor < CType(version_array(1), Integer) And My.Application.Info.Version.Major = CType(version_array(0), Integer)
                                    update = True

                                Case My.Application.Info.Version.Build < CType(version_array(2), Integer) And My.Application.Info.Version.Major = CType(version_array(0), Integer) And My.Application.Info.Version.Minor = CType(version_array(1), Integer)
                                    update = True

                                Case My.Application.Info.Version.MinorRevision < CType(version_array(3), Integer) And My.Application.Info.Version.Build = CType(version_array(2), Integer) And My.Application.Info.Version.Major = CType(version_array(0), Integer) And My.Application.Info.Version.Minor = CType(version_array(1), Integer)
                                    update = True

                            End Select


                            If update Then


                                dialog_updateinfo.l_aktVersion.Text = version

                                If dialog_updateinfo.ShowDialog = Windows.Forms.DialogResult.OK Then
                                    ' Mono's progress dialog for the download fails; there it downloads without one.
                                    My.Computer.Network.DownloadFile("https://forum.hersteller.example/download/configo/" & download_file, System.IO.Path.GetTempPath & download_file, "", "", Type.GetType("Mono.Runtime") Is Nothing, 5000, True)
                                    Shell(System.IO.Path.GetTempPath & download_file)
                                    Application.Exit()

                                End If

                            End If

                        End If

                    End While

                End Using

            Catch ex As Exception


            End Try

        End If

        'hintergrundbild festlegen
        'setzen eines gewünschten hintergrundbildes ist in der anwendung nur möglich, wenn es vom namespace des imagelist-bildes abgerufen werden kann. 
        Select Case My.Settings.version
            Case 1

                Me.BackgroundImage = My.Resources.Startbild_Configo
            Case 2
                Me.BackgroundImage = My.Resources.Startbild_BELSAVEX_Beta
            Case 3
                Me.BackgroundImage = My.Resources.Startbild_koch
            Case 4
                Me.BackgroundImage = My.Resources.Startbild_elvinix
                Me.BackgroundImageLayout = ImageLayout.Zoom
            Case 5
                Me.BackgroundImage = My.Resources.Startbild_renvivik
                Me.BackgroundImageLayout = ImageLayout.Zoom

        End Select


        '---------- auslesen der freischaltwerte ------------

        Dim regkey As Microsoft.Win32.RegistryKey
        Dim s_key, s_SN As String

        regkey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\OBDAVIO\Konfig\PSI")
        If regkey Is Nothing Then
            regkey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Wow6432Node\OBDAVIO\Konfig\PSI")
        End If

        If regkey Is Nothing Then
            regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\OBDAVIO\Konfig\PSI")
        End If

        If regkey Is Nothing Then
            regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Wow6432Node\OBDAVIO\Konfig\PSI")
        End If

        If regkey Is Nothing Then
            s_key = My.Settings.configoKey
            s_SN = My.Settings.configoSN

        Else
            s_key = regkey.GetValue("key")
            s_SN = regkey.GetValue("SN")

        End If
        '--------------------------------------------------


        Select Case check_key(s_SN, s_key)
            Case 0   '  freigeschaltet
                Me.Height = 366
                Me.Show()

                Timer1.Interval = 3000
                Timer1.Enabled = True
                Timer1.Start()

            Case 1 ' key falsch
                lbl_fkey1.Visible = True
                tb_fkey.Visible = True
                b_demo.Visible = True
                b_reg.Visible = True
                b_ok.Visible = True
                b_abbrechen.Visible = True

                tb_fkey.Focus()

            Case 2 ' interface nicht gefunden

            Case Else ' unbekannter fehler


        End Select


    End Sub

    Private Sub b_abbrechen_Click(sender As System.Object, e As System.EventArgs) Handles b_abbrechen.Click
        Application.Exit()
    End Sub
End Class
