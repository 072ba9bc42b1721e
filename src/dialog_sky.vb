Option Compare Text

''' <summary>
''' IVW2220/IVW2221 (Sky). It is also the base of dialog_ecoos and dialog_cai2000, which choose
''' their own tone list and key type, and of dialog_skyline, which draws its own housing and keys
''' and loads the LED settings.
''' </summary>
Public Class dialog_sky
    Public myowner As ecoos
    ''' <summary>
    ''' Scale of the drawing. It has no type, because dialog_skyline passes products of it with
    ''' Double values to Graphics methods that would be ambiguous for a typed number.
    ''' </summary>
    Public f = 2
    Public skytasten As New Collection

    Public Sub New()
        InitializeComponent()
        ' dialog_skyline handles Load with its own override and ends the load itself; wiring the
        ' load here for it as well would run its body twice.
        If Not TypeOf Me Is dialog_skyline Then AddHandler Load, AddressOf laden
    End Sub

    Private Sub laden(ByVal sender As Object, ByVal e As EventArgs)
        dialog_ecoos_Load(sender, e)
        myowner.o_stoarage.resistent = False
        form_main.UpdateTree(False)
    End Sub

    ''' <summary>
    ''' Leaves the memory image write-protected (resistent), so that a subclass can fill its own
    ''' controls; the caller ends the load.
    ''' </summary>
    Protected Overridable Sub dialog_ecoos_Load(ByVal sender As Object, ByVal e As EventArgs)
        l_hinweis.Text = set_string(1096, "Klicken Sie auf die zu programmierende Taste!!")
        cb_betriebsled.Text = set_string(2800, "Betriebs-LED")
        cb_LED_eSN.Text = set_string(2801, "LED mit eigener Seriennummer")
        l_LED_an.Text = set_string(2802, "Steuerfunktion LED an:")
        l_LED_aus.Text = set_string(2803, "Steuerfunktion LED aus:")
        l_LED_SN.Text = set_string(14, "Seriennummer:")
        ' Only the Skyline has these settings; dialog_skyline loads and stores them.
        gb_led.Visible = TypeOf myowner Is skyline

        Dim oldstatus As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True
        tonliste(cbox_asruf)
        tonliste(cbox_as2ruf)
        tonliste(cbox_intruf)
        tonliste(cbox_ertruf)
        innenstation_laden(myowner)
        draw_sky()
        myowner.o_stoarage.Status = oldstatus

        Steuerfunktion_LED_an.Tag = l_LED_an.Text
        Steuerfunktion_LED_aus.Tag = l_LED_aus.Text
        SN_LED.Tag = l_LED_SN.Text
    End Sub

    ''' <summary>Fills one ring-tone box with the tone list of the family.</summary>
    Protected Overridable Sub tonliste(ByVal box As rufton_cb)
        box.initsky()
    End Sub

    ''' <summary>
    ''' The key of the given index for this window, or Nothing where the station has none. Index 2
    ''' is the programmable key, 3 the picture-memory key (numbered as in dialog_skyline).
    ''' </summary>
    Protected Overridable Function neue_taste(ByVal index As Short, ByVal x As Short, ByVal y As Short) As Control
        Return New skystaste(index, x, y, Me)
    End Function

    Protected Overridable Sub draw_sky()
        Panel1.Width = 180 * f
        Panel1.Height = 230 * f
        Dim g As Graphics = Panel1.CreateGraphics
        g.Clear(BackColor)
        g.FillRectangle(Brushes.LightGray, 0, 0, f * 180, f * 230)
        g.DrawRectangle(Pens.Gray, 0, 0, f * 180 - 1, f * 230 - 1)
        g.FillRectangle(Brushes.Black, f * 20, f * 20, f * 140, f * 105)
        g.DrawLine(Pens.Gray, 0, f * 145, f * 180, f * 145)
        ' Keys are created once; draw_sky runs again on every paint.
        If skytasten.Count = 0 Then
            For index As Short = 2 To 3
                Dim taste As Control = neue_taste(index, f * (55 + (index - 2) * 50), f * 170)
                If taste IsNot Nothing Then skytasten.Add(taste)
            Next
        End If
        g.Dispose()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Panel1.Paint
        draw_sky()
    End Sub

    Private Sub dialog_sky_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    ''' <summary>
    ''' A key of the Ecoos family. The programmable key opens dialog_ecoos_taste, the
    ''' picture-memory key dialog_bildspeichertaste_neu.
    ''' </summary>
    Public Class skystaste
        Inherits Control
        Implements Itcs_Control
        Public isclicked As Boolean = False
        Public myname As String
        Private index As Short
        Private mywindow As dialog_sky
        Private toolTip1 As New ToolTip()

        Public Sub New(ByVal l_index As Short, ByVal l_x As Short, ByVal l_y As Short, ByVal l_mywindow As dialog_sky)
            index = l_index
            mywindow = l_mywindow
            Left = l_x
            Top = l_y
            Height = mywindow.f * 17
            Width = mywindow.f * 17
            Cursor = Cursors.Hand
            BackColor = Color.LightGray
            myname = If(index = 2, set_string(334, "Taste 1"), set_string(335, "Taste 2"))
            addtooltip()
            mywindow.Panel1.Controls.Add(Me)
            AddHandler Paint, AddressOf drawme
            AddHandler Click, AddressOf myClick
        End Sub

        Private Sub myClick(ByVal sender As Object, ByVal e As EventArgs)
            If form_main.tastendialog Then Exit Sub
            form_main.tastendialog = True
            isclicked = True
            Refresh()
            If index = 3 Then
                Dim dialog As New dialog_bildspeichertaste_neu(Me, mywindow.myowner)
                ' That window clears isclicked only for a Skyline key.
                AddHandler dialog.FormClosed, Sub()
                                                  isclicked = False
                                                  Refresh()
                                              End Sub
                dialog.StartPosition = FormStartPosition.CenterScreen
                dialog.Show(mywindow)
            Else
                With New dialog_ecoos_taste(Me, mywindow.myowner)
                    .Text = myname
                    .StartPosition = FormStartPosition.CenterScreen
                    .Show(mywindow)
                End With
            End If
        End Sub

        ''' <summary>
        ''' Byte 13 bit 2 makes the key a light switch. Otherwise IVW2221 and CAI2000 keep a 4-bit
        ''' pattern at 13/7, the other stations a 2-bit index at 13/5, as dialog_ecoos_taste
        ''' writes them; forwarding and internal call name the serial number at 3/3.
        ''' </summary>
        Public Sub addtooltip()
            Dim speicher As eeprom = mywindow.myowner.o_stoarage
            Dim text As String = ""
            If index = 3 Then
                text = set_string(970, "Bildspeichertaste")
            ElseIf speicher.get_bit(0, 13, 2) Then
                text = set_string(196, "Licht")
            Else
                Dim funktion As Integer
                If mywindow.myowner.s_name.Contains("IVW2221") Or mywindow.myowner.s_name.Contains("CAI2000") Then
                    funktion = Array.IndexOf({"0000", "0101", "1010", "0011", "1100", "1111"}, speicher.get_bits(0, 13, 7, 4))
                Else
                    funktion = Bin2Dec(speicher.get_bits(0, 13, 5, 2))
                End If
                Dim sn As String = Bin2Dec(speicher.get_bits(0, 3, 3, 20))
                Select Case funktion
                    Case 0 : text = set_string(134, "Steuerfunktion 8")
                    Case 1 : text = set_string(980, "Türöffnerautomatik")
                    Case 2 : text = set_string(326, "Rufumleitung SN: ") & sn
                    Case 3 : text = set_string(327, "Internruf SN: ") & sn
                    Case 4 : text = set_string(991, "Steuerfunktion OSD Menü")
                    Case 5 : text = set_string(992, "Internruf OSD Menü")
                End Select
            End If
            toolTip1.SetToolTip(Me, text)
            toolTip1.Active = True
        End Sub

        Private Sub drawme(ByVal sender As Object, ByVal e As PaintEventArgs)
            Dim b As Brush = If(isclicked, Brushes.DarkGray, Brushes.White)
            e.Graphics.Clear(Color.LightGray)
            e.Graphics.FillEllipse(b, 0, 0, mywindow.f * 16, mywindow.f * 16)
            e.Graphics.DrawEllipse(Pens.Black, 0, 0, mywindow.f * 16, mywindow.f * 16)
        End Sub

        Public Function printMe() As String Implements Itcs_Control.printMe
            Return myname & ": " & toolTip1.GetToolTip(Me)
        End Function
    End Class
End Class
