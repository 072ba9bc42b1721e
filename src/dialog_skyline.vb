' Draws a device front panel into Panel1 and places seven round key controls on it, reading and
' writing LED settings in the owner's storage. draw_sky paints the housing and creates the keys
' only on its first run. Each key's index picks its tooltip, colour and click action: some keys
' show a message box, and keys 2 and 3 open a settings dialog. form_main.tastendialog blocks
' clicks on every key while such a dialog is open. Option Compare Text makes the = and Select Case
' string comparisons here case-insensitive; String methods such as Contains and Replace are not
' affected.
Option Compare Text

Public Class dialog_skyline
    Inherits dialog_sky
    ''' <summary>
    ''' A round key control whose index, 0 to 6 as created in draw_sky, selects its tooltip, fill
    ''' colour and click behaviour.
    ''' </summary>
    Public Class skylinetaste
        Inherits Control
        Implements Itcs_Control
        Public x, y As Int16
        Public i_byte As Int16
        Dim index As Int16
        Dim mywindow As dialog_skyline
        Public myname As String = ""
        ''' <summary>
        ''' Created once in the constructor and reused by drawme for every paint, instead of the
        ''' PaintEventArgs graphics.
        ''' </summary>
        Dim g As Graphics
        Dim toolTip1 As New ToolTip()
        Public Sub New(l_index As Int16, l_x As Int16, l_y As Int16, l_f As Single, l_i_byte As Int16, l_mywindow As dialog_skyline)
            x = l_x
            y = l_y
            i_byte = l_i_byte
            mywindow = l_mywindow
            Top = y
            Left = x
            ' Size scales with the window factor f: for f = 1 the key is 17 by 17 pixels, one
            ' pixel larger than the ellipse drawn in drawme.
            Height = mywindow.f * 17
            Width = mywindow.f * 17
            Cursor = Cursors.Hand
            BackColor = Color.Gray
            index = l_index
            ' The tooltip text is taken from storage here, at construction, so a later change to
            ' those bits shows up only when the key is created again.
            addtooltip()
            g = Me.CreateGraphics
            mywindow.Panel1.Controls.Add(Me)

            ' Every "2" in the localized text is replaced by the one-based key number, so index 4
            ' gives "Skyline Taste 5".
            myname = set_string(1043, "Skyline Taste 2").Replace("2", l_index + 1)

            AddHandler Paint, AddressOf drawme
            AddHandler Me.Click, AddressOf myClick

        End Sub
        ''' <summary>
        ''' Public so dialog_bildspeichertaste_neu can clear it when it closes.
        ''' </summary>
        Public isclicked As Boolean = False

        Private Sub myClick(sender As Object, e As EventArgs)
            ' While a key dialog is open, clicks on any key are ignored.
            If form_main.tastendialog = True Then Exit Sub
            ' Makes drawme paint the key darker. The message-box keys reset it once the modal box
            ' returns. Keys 2 and 3 leave it and tastendialog set for the dialog they open, as
            ' dialog_bildspeichertaste_neu clears them on close.
            isclicked = True
            Refresh()
            Select Case index
                Case 2 ' die beleuchtete Taste
                    form_main.tastendialog = True
                    With New dialog_ecoos_taste(Me, mywindow.myowner)
                        .Text = myname
                        .StartPosition = FormStartPosition.CenterScreen
                        .Show(mywindow)
                    End With
                Case 0 ' Menu Taste

                    ' MessageBox.Show is modal, so the reset below runs only after the box is
                    ' dismissed.
                    MessageBox.Show(set_string(1042, "Menütaste"), set_string(1044, "Skyline Taste 1"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    isclicked = False
                    Refresh()

                Case 1 ' Bildtaste

                    MessageBox.Show(set_string(414, "Bildtaste"), set_string(1043, "Skyline Taste 2"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    isclicked = False
                    Refresh()

                Case 3 ' Bildspeichertaste
                    ' Names containing IVW3011 get the same dialog, which hides its SMS part for
                    ' them. The Exit Sub keeps it from opening twice.
                    If mywindow.myowner.GetName().Contains("IVW3011") Then
                        form_main.tastendialog = True
                        With New dialog_bildspeichertaste_neu(Me, mywindow.myowner)
                            .StartPosition = FormStartPosition.CenterScreen
                            .Show(mywindow)
                        End With
                        Exit Sub
                    End If
                    form_main.tastendialog = True
                    With New dialog_bildspeichertaste_neu(Me, mywindow.myowner)
                        .StartPosition = FormStartPosition.CenterScreen
                        .Show(mywindow)
                    End With
                Case 4 ' Ruftonabschaltung
                    MessageBox.Show(set_string(324, "Ruftonabschaltung"), set_string(1045, "Skyline Taste 5"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    isclicked = False
                    Refresh()
                Case 5 ' Rufannahme
                    MessageBox.Show(set_string(1046, "Rufannahmetaste"), set_string(1047, "Skyline Taste 6"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    isclicked = False
                    Refresh()
                Case 6 ' Türöffner
                    MessageBox.Show(set_string(322, "Türöffnertaste"), set_string(1048, "Skyline Taste 7"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    isclicked = False
                    Refresh()
            End Select

        End Sub

        Overloads Sub addtooltip()
            Select Case index
                Case 2 ' die eine Taste
                    ' If this bit is set, the tooltip is fixed; otherwise a 4-bit pattern read as
                    ' a string of 0 and 1 chooses it, and a pattern not listed leaves the key
                    ' without a tooltip.
                    If mywindow.myowner.o_stoarage.get_bit(0, 13, 2) Then
                        toolTip1.SetToolTip(Me, set_string(196, "Licht"))
                    Else
                        Dim teststring As String = mywindow.myowner.o_stoarage.get_bits(0, 13, 7, 4)
                        Select Case teststring
                            Case "0000"
                                toolTip1.SetToolTip(Me, set_string(134, "Steuerfunktion 8"))
                            Case "0101"
                                toolTip1.SetToolTip(Me, set_string(980, "Türöffnerautomatik"))
                            Case "1010"
                                ' The same 20-bit field, converted with Bin2Dec, is appended for
                                ' both call-forwarding and internal-call patterns.
                                toolTip1.SetToolTip(Me, set_string(326, "Rufumleitung SN: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(0, 3, 3, 20)))
                            Case "0011"
                                toolTip1.SetToolTip(Me, set_string(327, "Internruf SN: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(0, 3, 3, 20)))
                            Case "1100"
                                toolTip1.SetToolTip(Me, set_string(991, "Steuerfunktion OSD Menü"))
                            Case "1111"
                                toolTip1.SetToolTip(Me, set_string(992, "Internruf OSD Menü"))

                        End Select
                    End If
                Case 0 ' Menu Taste

                    toolTip1.SetToolTip(Me, set_string(1042, "Menütaste"))

                Case 1 ' Bildtaste

                    toolTip1.SetToolTip(Me, set_string(414, "Bildtaste"))

                Case 3 ' Bildspeichertaste
                    toolTip1.SetToolTip(Me, set_string(970, "Bildspeichertaste"))
                Case 4 ' Ruftonabschaltung
                    toolTip1.SetToolTip(Me, set_string(324, "Ruftonabschaltung"))
                Case 5 ' Rufannahme
                    toolTip1.SetToolTip(Me, set_string(1046, "Rufannahmetaste"))
                Case 6 ' Türöffner
                    toolTip1.SetToolTip(Me, set_string(322, "Türöffnertaste"))

            End Select
            toolTip1.Active = True
        End Sub

        Sub drawme(ByVal sender As Object, ByVal e As PaintEventArgs)
            g.Clear(Color.Gray)
            Dim b As Brush
            Dim p As Pen = Pens.Black
            ' The pressed state wins over the door-opener colour, so key 6 also turns dark gray
            ' while clicked.
            If isclicked Then
                b = Brushes.DarkGray
            Else
                If index = 6 Then ' türöffnertaste
                    b = Brushes.DarkBlue
                Else
                    b = Brushes.LightGray
                End If
            End If
            g.FillEllipse(b, 0, 0, mywindow.f * 16, mywindow.f * 16)
            g.DrawEllipse(p, 0, 0, mywindow.f * 16, mywindow.f * 16)
        End Sub
        Public Overloads Function printMe() As String Implements Itcs_Control.printMe
            Dim s As String = myname & ": "
            ' Pads the name to 25 characters so the tooltip text starts in a fixed column;
            ' "Skyline Taste 1: " has 17 characters and gets 8 spaces, while a longer name gets
            ' none.
            Do Until s.Length >= 25
                s &= " "
            Loop

            ' Each further tooltip line is indented by 25 spaces to line up under the first; an
            ' empty tooltip leaves only the padded name.
            Dim sa As String() = toolTip1.GetToolTip(Me).Split(vbCr)
            s &= sa(0)
            For i As Int16 = 1 To sa.Length - 1
                s &= vbLf & "                         " & sa(i)
            Next
            Return s
        End Function
    End Class

    Protected Overrides Sub dialog_ecoos_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        MyBase.dialog_ecoos_Load(sender, e)

        ' The two control functions and the SN value are bound to addresses 48, 49 and 50; the
        ' checkbox below reads bit 7 of the same address 50.
        Steuerfunktion_LED_an.load_my_address(0, 48, myowner.o_stoarage)
        Steuerfunktion_LED_aus.load_my_address(0, 49, myowner.o_stoarage)
        SN_LED.load_my_address(0, 50, myowner.o_stoarage)
        cb_LED_eSN.Checked = myowner.o_stoarage.get_bit(0, 50, 7)
        cb_betriebsled.Checked = myowner.o_stoarage.get_bit(0, 23, 2)

        myowner.o_stoarage.resistent = False

        form_main.UpdateTree(False)

    End Sub

    Protected Overrides Sub draw_sky()
        ' The panel is 281 by 216 units scaled by f, and every coordinate below is multiplied by
        ' the same factor.
        Panel1.Width = 281 * f
        Panel1.Height = 216 * f
        Dim g As Graphics = Panel1.CreateGraphics
        g.Clear(Me.BackColor)
        g.FillRectangle(Brushes.LightGray, 0, 0, f * 280, f * 216)
        g.FillRectangle(Brushes.Gray, f * 14, 0, f * 252, f * 195)
        g.FillRectangle(Brushes.Black, f * 45, f * 31, f * 110, f * 81)
        g.DrawLine(Pens.Black, f * 14, f * 143, f * 265, f * 143)
        Dim i, j As Int16
        ' Start values go into Int16, so fractional products of f are rounded.
        Dim start_x As Int16 = f * 168
        Dim start_y As Int16 = f * 30
        ' A 10 by 10 grid of 3f dots spaced 9f apart; the last row and column start 81f after the
        ' first, at x = 249f.
        For i = 0 To 9
            For j = 0 To 9
                g.FillEllipse(Brushes.Black, start_x + j * 9.0! * f, start_y + i * 9.0! * f, f * 3.0!, f * 3.0!)
            Next
        Next

        g.FillEllipse(Brushes.LightGray, f * 20, f * 149, f * 40, f * 40)
        Dim kreuz As New Pen(Color.Gray, 1)
        kreuz.Width = f * 3
        g.DrawLine(kreuz, f * 20, f * 149, f * 60, f * 189)
        g.DrawLine(kreuz, f * 20, f * 189, f * 60, f * 149)
        g.FillEllipse(Brushes.Gray, f * 25, f * 154, f * 30, f * 30)
        kreuz.Dispose()
        g.Dispose()
        ' draw_sky can run more than once, and this check keeps repeated draws from adding
        ' duplicate keys.
        If skytasten.Count = 0 Then
            skytasten.Add(New skylinetaste(0, f * 32, f * 161, f, 0, Me)) ' menü
            For i = 0 To 5
                '0 = Menu Taste
                '1 = Bildtaste
                '2 = die eine Taste
                '3 = Bildspeichertaste ?
                '4 = Ruftonabschaltung
                '5 = Rufannahme
                '6 = Türöffner
                skytasten.Add(New skylinetaste(i + 1, f * (68 + i * 20), f * 161, f, 0, Me))
            Next
        End If
    End Sub

    Private Sub cb_LED_eSN_CheckedChanged(sender As Object, e As EventArgs) Handles cb_LED_eSN.CheckedChanged
        myowner.o_stoarage.set_bit(0, 50, 7, cb_LED_eSN.Checked)
        ' The SN field and its label are hidden while the checkbox bit is set, and shown again
        ' when it is cleared.
        l_LED_SN.Visible = Not cb_LED_eSN.Checked
        SN_LED.Visible = Not cb_LED_eSN.Checked
    End Sub

    Private Sub cb_betriebsled_CheckedChanged(sender As Object, e As EventArgs) Handles cb_betriebsled.CheckedChanged
        myowner.o_stoarage.set_bit(0, 23, 2, cb_betriebsled.Checked)
    End Sub
End Class
