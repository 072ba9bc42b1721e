Option Compare Text

Imports System.Threading

''' <summary>
''' Button test mode: selects the outdoor station on its own port (" 6SSSSSCC") and waits up to
''' ten seconds for the telegram a pressed bell button sends, "$6" + module serial (5 hex digits)
''' + button index (2 hex digits). tastenprotokoll keeps serial and index, e.g. "0A1F31F".
''' </summary>
Public Class dialog_tastenpruefmodus

    Public myowner As obdavio_device
    Public tastenprotokoll As String = ""
    Dim gettastenprotokoll As Boolean = False
    Dim asiambus As Boolean = False

    ''' <summary>
    ''' Raised on a serial-port thread; Load and Timer1_Tick poll the flags it sets.
    ''' </summary>
    Private Sub SP_Testing_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SP_Testing.DataReceived
        Dim data As Byte
        Dim returnstring As String = ""
        Try
            While SP_Testing.BytesToRead > 0
                data = SP_Testing.ReadByte()
                Select Case data
                    Case &H1
                        returnstring = ""
                        Thread.Sleep(100)
                    Case &H20 To &H46
                        returnstring = returnstring & Chr(data)
                    Case &H4
                        If returnstring = "%1" Then asiambus = True
                        ' "$6" + 5 digits serial + 2 digits button index
                        If Len(returnstring) = 9 AndAlso returnstring.Substring(1, 1) = "6" Then
                            tastenprotokoll = returnstring.Substring(2, 7)
                            gettastenprotokoll = True
                            Exit While
                        End If
                End Select
            End While
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancel_button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_tastenpruefmodus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = set_string(2401, "Tastenprüfmodus")
        Label1.Text = set_string(2400, "Klingeltaste drücken!")
        cancel_button.Text = set_string(8, "Abbrechen")
        ProgressBar1.Value = 0
        tastenprotokoll = ""
        gettastenprotokoll = False
        asiambus = False
        Timer1.Start()

        Dim serialnumberstring = Modul_OBDAVIO.Right("00000" & Hex(CInt(myowner.serialnumber)), 5)
        SP_Testing.Write(Chr(&H1) & " 6" & serialnumberstring & "CC" & Chr(&H4))
        ' Blocks the UI so the "%1" reply can set asiambus before it is checked.
        Thread.Sleep(500)
        If Not asiambus Then
            MessageBox.Show(set_string(445, "Gerät nicht gefunden"))
            Timer1.Stop()
            Me.Close()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Ten one-second steps. A received button telegram ends the wait at the next tick.
        If ProgressBar1.Value < 10 And Not gettastenprotokoll Then
            ProgressBar1.PerformStep()
        Else
            Timer1.Stop()
            DialogResult = If(gettastenprotokoll, DialogResult.OK, DialogResult.Cancel)
            Close()
        End If
    End Sub

    Private Sub dialog_tastenpruefmodus_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If SP_Testing.IsOpen Then SP_Testing.Write(Chr(&H1) & " 6FFFFFCC" & Chr(&H4))
    End Sub

End Class
