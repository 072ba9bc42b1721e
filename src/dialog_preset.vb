''' <summary>
''' A dialog that sends serial commands to the device in myowner, in one of two modes chosen by
''' index. With a preset number it loads that preset on OK, wrapped in address select and release
''' commands; with 99 it acts as an OSD menu remote. Hold-to-move buttons send motion and zoom
''' commands, each ending in a byte read from the owner's storage on Load. A side panel, toggled by
''' a flag kept across showings, plays an MJPEG stream from an entered address. The decoder is built
''' on Load, paints the picture box on each frame, and is stopped on close.
''' </summary>
Public Class dialog_preset
    ''' <summary>
    ''' Preset numbers are sent zero-based in hex: index 1 gives " 6800A1CC" and index 12 gives
    ''' Hex(11) = "B", so " 680BA1CC"; from 17 upward Hex yields two digits and the command grows by
    ''' one character.
    ''' </summary>
    Public index As Int16 = 99
    ''' <summary>
    ''' Must be set before the dialog loads, because Load reads its storage and OK reads its serial
    ''' number, which is sent as zero-padded hex, e.g. 300 becomes "0012C".
    ''' </summary>
    Public myowner As obdavio_device

    ''' <summary>
    ''' FormClosed does not reset this flag, so Shown reopens the side panel in the state it had at
    ''' the last close.
    ''' </summary>
    Private fbi6110 As Boolean = False
    Private myas As String
    ''' <summary>
    ''' Load replaces this decoder each time, and FormClosed only stops it.
    ''' </summary>
    Private mymjpegdecoder As MjpegProcessor.MjpegDecoder

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' An index of 99 means OSD menu mode rather than a preset; FormClosed sets it back to 99,
        ' so a reused dialog must get its index again before showing.
        If index = 99 Then

            ' In menu mode OK sends one fixed key and returns without setting DialogResult or
            ' closing, so the user can keep sending OSD keys.
            SerialPort_senden(" 6800B2CC")
            Exit Sub
        End If
        'Adress laden
        SerialPort_senden(" 6" & Modul_OBDAVIO.Right("00000" & Hex(CInt(myowner.serialnumber)), 5) & "CC")
        ' The three commands go out in this order with 300 ms between them; the preset load sits
        ' between selecting and releasing the address, and the UI thread blocks meanwhile.
        Threading.Thread.Sleep(300)
        'Preset Laden
        SerialPort_senden(" 680" & Hex(index - 1) & "A1CC")
        Threading.Thread.Sleep(300)
        'Adress freilassen
        SerialPort_senden(" 6" & Modul_OBDAVIO.Right("00000" & Hex(CInt(myowner.serialnumber)), 5) & "D7")


        ' Setting DialogResult before Close lets a ShowDialog caller tell an applied preset from a
        ' cancel.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_preset_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown


        If index = 99 Then
            Cancel_Button.Text = set_string(2, "Schließen")
            OK_Button.Text = "OSD ESC"

            OsdOkButton.Visible = True
            b_osd_exit.Visible = True
        Else


            Me.Text = "Preset " & index

            Cancel_Button.Text = set_string(8, "Abbrechen")
            OK_Button.Text = set_string(1130, "Übernehmen")
            OsdOkButton.Visible = False
            b_osd_exit.Visible = False
        End If

        ' Only the layout is applied here; the assignments to fbi6110 leave it as it was.
        If Not fbi6110 Then

            Me.Width = 405
            SplitContainer1.Panel2Collapsed = True
            FbiToggleButton.Text = "FBI6110 -->"
            fbi6110 = False

        Else
            ' These widths must match those in B_fbi6110_Click, which toggles the same layout.
            Me.Width = 798
            SplitContainer1.Panel2Collapsed = False
            FbiToggleButton.Text = "FBI6110 <--"
            fbi6110 = True


        End If
        ' Sent on every showing, in both modes, after the layout is set.
        SerialPort_senden(" 600000EE")

    End Sub
    Private Sub b_ab_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DownButton.MouseDown
        ' All six motion commands share the " 28" prefix, differ only in the next four characters
        ' and end with myas.
        SerialPort_senden(" 286400" & myas)
    End Sub

    Private Sub b_auf_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UpButton.MouseDown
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
    ''' Every move and zoom runs only while its button is held; this one handler sends the stop on
    ''' release for all six.
    ''' </summary>
    Private Sub b_auf_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UpButton.MouseUp, DownButton.MouseUp, b_zoomout.MouseUp, b_zoomin.MouseUp, b_links.MouseUp, b_rechts.MouseUp
        SerialPort_senden(" 288400" & myas)
    End Sub
    Private Sub b_osd_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OsdOkButton.Click
        SerialPort_senden(" 6800B1CC")
    End Sub

    Private Sub b_osd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_osd_exit.Click
        SerialPort_senden(" 6800BFCC")
    End Sub

    Private Sub dialog_preset_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        index = 99
        ' The FrameReady handler stays attached here; Load detaches it if the same instance is
        ' shown again.
        If mymjpegdecoder IsNot Nothing Then mymjpegdecoder.StopStream()

    End Sub

    Private Sub B_fbi6110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FbiToggleButton.Click
        If fbi6110 Then

            Me.Width = 405
            SplitContainer1.Panel2Collapsed = True
            FbiToggleButton.Text = "FBI6110 -->"
            fbi6110 = False

        Else
            Me.Width = 798
            SplitContainer1.Panel2Collapsed = False
            FbiToggleButton.Text = "FBI6110 <--"
            fbi6110 = True


        End If
    End Sub

    Private Sub b_videostreamer_laden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_videostreamer_laden.Click
        Dim ipstring As String = IpOctet1Box.Text & "." & IpOctet2Box.Text & "." & IpOctet3Box.Text & "." & IpOctet4Box.Text
        Dim streamUri As Uri = Nothing
        If Not Uri.TryCreate("http://" & ipstring & ":" & tb_port.Text & "/stream", UriKind.Absolute, streamUri) Then Exit Sub
        mymjpegdecoder.StopStream()
        ' The old stream is stopped and given half a second before the new one starts, and the UI
        ' thread blocks meanwhile.
        Threading.Thread.Sleep(500)
        mymjpegdecoder.ParseStream(streamUri)

    End Sub

    Private Sub dialog_preset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpButton.Text = set_string(1337, "Auf")
        DownButton.Text = set_string(1338, "Ab")
        b_links.Text = set_string(1339, "Links")
        b_rechts.Text = set_string(1340, "Rechts")
        b_videostreamer_laden.Text = set_string(1341, "Laden")
        ' myas is appended to every move and stop command, so it must be read here before any
        ' button can be pressed.
        myas = myowner.o_stoarage.get_byte_hex(0, 0)


        ' When the same instance is loaded again, the old decoder is stopped and unhooked, so only
        ' the new one paints the picture box.
        If mymjpegdecoder IsNot Nothing Then
            mymjpegdecoder.StopStream()
            RemoveHandler mymjpegdecoder.FrameReady, AddressOf _mjpeg_FrameReady
        End If
        mymjpegdecoder = New MjpegProcessor.MjpegDecoder
        AddHandler mymjpegdecoder.FrameReady, AddressOf _mjpeg_FrameReady
    End Sub

    Private Sub _mjpeg_FrameReady(ByVal sender As Object, ByVal e As MjpegProcessor.FrameReadyEventArgs)
        ' Each decoded frame replaces the background image outright; no earlier frame is kept.
        PictureBox1.BackgroundImage = e.Bitmap


    End Sub
End Class
