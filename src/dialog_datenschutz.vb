' Shows localized text explaining the DSGVO viewing lock and lets the user switch it on centrally.
' A click sends a fixed serial command, then calls the DSGVO method of each selected device in
' myProjekt's geraeteliste that implements Itcs_dsgvo, and closes the dialog. myProjekt must be
' assigned before a click, since the handlers loop over its list.
Option Explicit On
Public Class dialog_datenschutz

    Public myProjekt As obdavio_project

    Private Sub dialog_datenschutz_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Each caption comes from set_string with a text id and a German default string.
        Me.Text = set_string(1600, "Datenschutz-Grundverordnung (DSGVO)")

        l_top.Text = set_string(1601, "Zur Erfüllung der Datenschutz-Grundverordnung (DSGVO) darf das Videobild einer Video-Außenstation nur bei einer aktiven Sprechverbindung aufgeschaltet werden. Folgende OBDAVIO:BUS-Geräte sind mit dieser aktivierbaren Funktion ausgestattet:")
        l_bottom.Text = set_string(1606, "HINWEIS: Die Funktion kann bei ausgewählten Video-Innenstationen (z.B. Empfang) ausgeschaltet/ deaktiviert werden. Rufen Sie dazu die Konfiguration der entsprechenden Video-Innenstation auf. Deaktivieren Sie die Funktion Mitsehsperre (DSGVO) und aktualisieren Sie den EEPROM.")
        l_S1Text.Text = set_string(1602, "Lesen Sie den EEPROM der Video-Außenstation aus.")
        l_S2Text.Text = set_string(1603, "Klicken Sie auf den Button zentral EIN. Die Funktion Mitsehsperre (DSGVO) bei den Video-Innenstationen und die Funktion Sprechen nur bei aktiver Türbereitschaft bei den Video-Außenstationen wird aktiviert.")
        l_S3Text.Text = set_string(1604, "Aktualisieren Sie den EEPROM der Video-Außenstation. Das Videobild der Video-Außenstation kann ohne aktive Sprechverbindung nicht mehr aufgeschaltet werden.")

        ' The step number is appended after the looked-up word, so all three labels share text id
        ' 1610.
        l_S1.Text = set_string(1610, "Schritt") & " 1:"
        l_S2.Text = set_string(1610, "Schritt") & " 2:"
        l_S3.Text = set_string(1610, "Schritt") & " 3:"

        b_ein.Text = set_string(1605, "zentral EIN")
        l_vInnen.Text = set_string(1608, "Video-Innenstationen")


    End Sub
    ''' <summary>
    ''' Mirrors b_ein_Click_1, but sends " 60D9" and calls dsgvoOff on the same selected devices.
    ''' </summary>
    Private Sub b_aus_Click(sender As Object, e As EventArgs)
        Call SerialPort_senden(" 60D9")

        For Each x As obdavio_device In myProjekt.geraeteliste


            If TypeOf (x) Is Itcs_dsgvo Then

                If x.o_stoarage.b_selected Then
                    CType(x, Itcs_dsgvo).dsgvoOff()
                End If

            End If

        Next
        Me.Close()
    End Sub

    Private Sub b_ein_Click_1(sender As Object, e As EventArgs) Handles b_ein.Click
        ' The command is sent once before any device is handled, even if no device is selected.
        Call SerialPort_senden(" 61D9")
        For Each x As obdavio_device In myProjekt.geraeteliste

            If TypeOf (x) Is Itcs_dsgvo Then

                If x.o_stoarage.b_selected Then
                    CType(x, Itcs_dsgvo).EnterDsgvoMode()
                End If

            End If

        Next
        ' The dialog closes even when no device matched.
        Me.Close()
    End Sub
End Class
