' A modal dialog that sends a framed request over the serial port SP_Testing and waits for the
' device's reply. The handler collects reply bytes into frames and sets the flags shared with Load
' and Timer1_Tick. Load sends the request containing the owner's serial number and closes the
' dialog if no "%1" frame arrived within 500 ms. Timer1_Tick closes the dialog with OK once a
' matching reply is seen, or with Cancel after ten steps. Closing sends a second frame.
Option Compare Text

Imports System.Threading

Public Class dialog_FunksensorPruefmode

    Public myowner As dialog_ish3030
    ''' <summary>
    ''' Set by the serial handler when a matching reply frame arrives, and read by Timer1_Tick to
    ''' choose OK.
    ''' </summary>
    Dim getfunkfingerprotokoll As Boolean = False
    Public funkfingerprotokoll As String
    Dim asiambus = False

    ''' <summary>
    ''' A frame runs from byte 1 to byte 4. Only bytes 0x20 to 0x46 (space through "F") are kept,
    ''' and any other byte is dropped.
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

                        ' For example, " 690000CC" has 9 characters, so it sets the flag, stores
                        ' "690000CC" and stops reading.
                        If Len(returnstring) = 9 Then

                            If returnstring.Substring(1).StartsWith(("690000CC")) Then getfunkfingerprotokoll = True

                            If getfunkfingerprotokoll = True Then

                                funkfingerprotokoll = returnstring.Substring(1, 8)

                                Exit While

                            End If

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

    Private Sub dialog_FunksensorPruefmode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cancel_button.Text = set_string(8, "Abbrechen")

        ProgressBar1.Value = 0


        ' A serial number of 1000 becomes Hex "3E8", padded to "000003E8", and its right five
        ' characters give "003E8".
        Dim serialnumberstring = Modul_OBDAVIO.Right("00000" & Hex(CInt(myowner.myowner.serialnumber)), 5)

        SP_Testing.Write(Chr(&H1) & " 6" & serialnumberstring & "CC" & Chr(&H4))

        Thread.Sleep(500)

        ' The 500 ms sleep above gives the handler time to set this flag.
        If Not asiambus Then

            MessageBox.Show(set_string(445, "Gerät nicht gefunden"))

            Me.Close()

        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If (ProgressBar1.Value < 10 And getfunkfingerprotokoll = False) Then

            ProgressBar1.PerformStep()

        Else

            If getfunkfingerprotokoll = True Then
                DialogResult = Windows.Forms.DialogResult.OK
            Else
                DialogResult = Windows.Forms.DialogResult.Cancel
            End If

            Close()

        End If

    End Sub

    Private Sub dialog_FunksensorPruefmode_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The FFFFF frame is written only if the port is still open.
        If SP_Testing.IsOpen Then SP_Testing.Write(Chr(&H1) & " 6FFFFFCC" & Chr(&H4))

    End Sub

End Class
