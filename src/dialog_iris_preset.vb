' A dialog that sends fixed command strings through SerialPort_senden and shows an MJPEG stream
' from a typed IP address and port. Load builds a two-digit hex suffix from stored bits, sends two
' setup commands, creates the decoder and disables the form's top-level controls until Timer1
' fires seven seconds later. Each direction or zoom button sends its own command on mouse down,
' and all six send one shared command on mouse up. The fbi6110 flag switches between a narrow
' layout and a wide one that shows the second split panel. Closing resets index to 99 and detaches
' and stops the decoder.
Imports MjpegProcessor

Public Class dialog_iris_preset
    Public index As Int16 = 99
    Public myowner As iris
    Private fbi6110 As Boolean = False
    ''' <summary>
    ''' Two uppercase hex characters set in Load and appended to every button command.
    ''' </summary>
    Private myas As String
    Private mymjpegdecoder As MjpegDecoder

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Only OK sends a command before closing; Cancel closes without sending anything.
        SerialPort_senden(" 6800A1CC")
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_iris_preset_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.Text = "Preset " & myowner.s_name & myowner.serialnumber
        Cancel_Button.Text = set_string(8, "Abbrechen")
        OK_Button.Text = set_string(1130, "Übernehmen")

        ' Applies the layout that matches the current flag without flipping it, unlike
        ' B_fbi6110_Click.
        If Me.fbi6110 = False Then
            Me.Width = 405
            SplitContainer1.Panel2Collapsed = True
            B_fbi6110.Text = "IP Gateway -->"
            Me.fbi6110 = False
        Else
            Me.Width = 798
            SplitContainer1.Panel2Collapsed = False
            B_fbi6110.Text = "IP Gateway <--"
            Me.fbi6110 = True
        End If
    End Sub

    Private Sub b_ab_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles b_ab.MouseDown
        SerialPort_senden(" 286400" & myas)
    End Sub

    Private Sub b_auf_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles b_auf.MouseDown
        SerialPort_senden(" 282400" & myas)
    End Sub

    Private Sub b_links_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles b_links.MouseDown
        SerialPort_senden(" 285400" & myas)
    End Sub

    Private Sub b_rechts_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles b_rechts.MouseDown
        SerialPort_senden(" 281400" & myas)
    End Sub

    Private Sub b_zoomin_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles b_zoomin.MouseDown
        SerialPort_senden(" 283100" & myas)
    End Sub

    Private Sub b_zoomout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles b_zoomout.MouseDown
        SerialPort_senden(" 287100" & myas)
    End Sub

    ''' <summary>
    ''' One handler serves the mouse up of all six buttons, so every press is followed by the same
    ''' command.
    ''' </summary>
    Private Sub b_auf_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles b_auf.MouseUp, b_links.MouseUp, b_rechts.MouseUp, b_ab.MouseUp, b_zoomin.MouseUp, b_zoomout.MouseUp
        SerialPort_senden(" 288400" & myas)
    End Sub

    Private Sub dialog_iris_preset_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        index = 99
        ' After the handler is removed, frames no longer reach the picture box before the stream
        ' stops.
        If mymjpegdecoder IsNot Nothing Then
            RemoveHandler mymjpegdecoder.FrameReady, AddressOf _mjpeg_FrameReady
            mymjpegdecoder.StopStream()
        End If
    End Sub

    Private Sub B_fbi6110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_fbi6110.Click
        If Me.fbi6110 = True Then
            Me.Width = 405
            SplitContainer1.Panel2Collapsed = True
            B_fbi6110.Text = "IP Gateway -->"
            Me.fbi6110 = False
        Else
            Me.Width = 798
            SplitContainer1.Panel2Collapsed = False
            B_fbi6110.Text = "IP Gateway <--"
            Me.fbi6110 = True
        End If
    End Sub

    Private Sub b_videostreamer_laden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_videostreamer_laden.Click
        Dim ip As String = tb_ip1.Text & "." & tb_ip2.Text & "." & tb_ip3.Text & "." & tb_ip4.Text
        Dim streamUri As Uri = Nothing
        If Not Uri.TryCreate("http://" & ip & ":" & tb_port.Text & "/stream", UriKind.Absolute, streamUri) Then Exit Sub
        mymjpegdecoder.StopStream()
        ' Blocks the UI thread for 500 ms between stopping the old stream and parsing the new one.
        System.Threading.Thread.Sleep(500)
        mymjpegdecoder.ParseStream(streamUri)
    End Sub

    Private Sub dialog_iris_preset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        b_auf.Text = set_string(1337, "Auf")
        b_ab.Text = set_string(1338, "Ab")
        b_links.Text = set_string(1339, "Links")
        b_rechts.Text = set_string(1340, "Rechts")
        b_videostreamer_laden.Text = set_string(1341, "Laden")

        ' Bits become a number, then hex, padded and cut to the last two characters; for example,
        ' 10 gives "A", then "00A", then "0A".
        myas = Modul_OBDAVIO.Right("00" & Hex(Bin2Dec(myowner.o_stoarage.get_bits(0, 0, 5, 6))), 2)


        ' The serial number is hexed and padded to five digits; for example, 1234 gives "4D2",
        ' then "004D2", which sends " 6004D2CC". CInt throws on non-numeric text.
        SerialPort_senden(" 6" & Modul_OBDAVIO.Right("00000" & Hex(CInt(myowner.serialnumber)), 5) & "CC")
        System.Threading.Thread.Sleep(300)

        SerialPort_senden(" 6800B5CC")

        mymjpegdecoder = New MjpegDecoder()
        AddHandler mymjpegdecoder.FrameReady, AddressOf _mjpeg_FrameReady

        ' Only direct children of the form are switched off; Timer1_Tick switches them back on.
        For Each c As Control In Me.Controls
            c.Enabled = False
        Next

        Timer1.Interval = 7000
        Timer1.Start()
    End Sub

    Private Sub _mjpeg_FrameReady(ByVal sender As Object, ByVal e As FrameReadyEventArgs)
        ' Each decoded frame replaces the background, so the box always shows the newest frame.
        PictureBox1.BackgroundImage = e.Bitmap
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        For Each c As Control In Me.Controls
            c.Enabled = True
        Next

        ' Stopping here makes the timer fire only once per Load.
        Timer1.Stop()
    End Sub
End Class
