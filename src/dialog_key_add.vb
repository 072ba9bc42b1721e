' Dialog that adds named access keys to the caller's mykeys collection and keeps the owning
' dialog_ipakl list sorted and selected. A key can be typed in, or read from a reader on a chosen
' COM port: received bytes build a value, which is then passed to the text box on the UI thread.
' The port is opened on port selection or when the dialog is shown, and closed on uncheck, on
' reselection and on closing.
Imports System.IO.Ports

Public Class dialog_key_add
    Public mykeys As Collection 'In diese Collection wird der neue Key aufgenommen
    Public myowner As dialog_ipakl
    Private Wert As String

    ''' <summary>
    ''' The delegate lets the serial receive handler update the text box through Invoke instead of
    ''' from its own thread.
    ''' </summary>
    Private TextboxAktualisieren As DelegateSub = AddressOf Wertübergabe
    Private Delegate Sub DelegateSub()

    Private Sub Wertübergabe()
        tb_key.BackColor = Color.Red
        tb_key.ForeColor = Color.White
        tb_key.Text = Wert
        tb_bezeichnung.Focus()
    End Sub


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The key is left-padded with zeros to 12 characters, so "1A2B" is stored as
        ' "000000001A2B". The padded value is also the collection key.
        Dim hkey As New AccessKey(Modul_OBDAVIO.Right("000000000000" & tb_key.Text, 12), tb_bezeichnung.Text)
        ' Duplicates are detected by the padded key, so "1A2B" and "0001A2B" collide.
        If mykeys.Contains(hkey.Key) Then
            MessageBox.Show(set_string(795, "Schlüssel ist bereits vorhanden"))
        Else
            mykeys.Add(hkey, hkey.Key)
            tb_key.Text = ""
            tb_bezeichnung.Text = ""
            tb_key.BackColor = Color.White
            tb_key.ForeColor = Color.Black
            ' The dialog stays open after a successful add so further keys can be entered. The
            ' owner re-sorts and selects the new entry.
            myowner.sortlist()
            myowner.lb_n_key.SelectedItem = hkey
        End If
        tb_key.Focus()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub cb_read_key_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_read_key.CheckedChanged
        cb_com.Visible = cb_read_key.Checked
        cb_com.SelectedIndex = -1
        ' Setting SelectedIndex to -1 above also runs cb_com_SelectedIndexChanged, which closes an
        ' open port as well.
        If cb_read_key.Checked = False And key_reader_port.IsOpen Then
            key_reader_port.Close()
        End If
    End Sub

    Private Sub cb_com_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_com.SelectedIndexChanged
        If key_reader_port.IsOpen Then key_reader_port.Close()
        If cb_com.SelectedIndex <> -1 Then
            Try
                ' List index 0 maps to COM1 and index 15 to COM16.
                key_reader_port.PortName = "COM" & CStr(cb_com.SelectedIndex + 1)
                key_reader_port.Open()
                Empfang_starten(key_reader_port)
            Catch
                MessageBox.Show(set_string(796, "COM Port belegt oder nicht vorhanden"))
                ' Resetting the index re-runs the handler with -1, which only closes the port if
                ' it is open.
                cb_com.SelectedIndex = -1
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Byte 1 starts a new value, bytes 0x20 to 0x46 are appended as characters, and byte 4 ends
    ''' the value and hands it to the UI. All other bytes are ignored.
    ''' </summary>
    Private Sub key_reader_port_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles key_reader_port.DataReceived
        While key_reader_port.BytesToRead > 0
            Dim inB As Byte = key_reader_port.ReadByte
            Select Case inB
                Case 1
                    Wert = ""
                Case &H20 To &H46 'alle Zahlen von 0...9 sowie A...F sind erlaubt.
                    Wert &= Chr(inB)
                Case 4
                    ' Invoke blocks until Wertübergabe has run on the UI thread, so the value is
                    ' shown before later bytes are read.
                    Invoke(TextboxAktualisieren)
            End Select

        End While
    End Sub

    Private Sub dialog_key_add_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        tb_bezeichnung.Text = ""
        tb_key.Text = ""
        tb_key.BackColor = Color.White
        tb_key.ForeColor = Color.Black
        ' Clearing tb_key has already fired TextChanged. OK becomes enabled only once text is
        ' entered.
        OK_Button.Enabled = False

        If cb_read_key.Checked Then
            ' With reading enabled but no port chosen, the method exits early, so focus is not
            ' set.
            If cb_com.SelectedIndex = -1 Then Exit Sub
            Try
                key_reader_port.PortName = "COM" & CStr(cb_com.SelectedIndex + 1)
                key_reader_port.Open()
                Empfang_starten(key_reader_port)
            Catch
                MessageBox.Show(set_string(796, "COM Port belegt oder nicht vorhanden"))
                cb_com.SelectedIndex = -1
            End Try
        End If
        tb_key.Focus()
    End Sub

    Private Sub tb_key_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_key.TextChanged
        OK_Button.Enabled = tb_key.TextLength > 0
    End Sub

    Private Sub dialog_key_add_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The port is released on close, so the next Shown can reopen it.
        If key_reader_port.IsOpen Then key_reader_port.Close()
    End Sub

    ''' <summary>
    ''' Captions come from set_string with German defaults. cb_com must already hold at least 16
    ''' items, or the index assignments throw.
    ''' </summary>
    Private Sub dialog_key_add_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Cancel_Button.Text = set_string(1138, "Schließen")
        cb_com.Items(0) = set_string(763, "COM 1")
        cb_com.Items(1) = set_string(764, "COM 2")
        cb_com.Items(10) = set_string(773, "COM 11")
        cb_com.Items(11) = set_string(774, "COM 12")
        cb_com.Items(12) = set_string(775, "COM 13")
        cb_com.Items(13) = set_string(776, "COM 14")
        cb_com.Items(14) = set_string(777, "COM 15")
        cb_com.Items(15) = set_string(778, "COM 16")
        cb_com.Items(2) = set_string(765, "COM 3")
        cb_com.Items(3) = set_string(766, "COM 4")
        cb_com.Items(4) = set_string(767, "COM 5")
        cb_com.Items(5) = set_string(768, "COM 6")
        cb_com.Items(6) = set_string(769, "COM 7")
        cb_com.Items(7) = set_string(770, "COM 8")
        cb_com.Items(8) = set_string(771, "COM 9")
        cb_com.Items(9) = set_string(772, "COM 10")
        cb_read_key.Text = set_string(762, "Schlüssel einlesen")
        Me.Text = set_string(759, "Schlüssel dem Projekt hinzufügen")
        Label1.Text = set_string(760, "Key: ")
        Label2.Text = set_string(761, "Bezeichnung: ")
        OK_Button.Text = set_string(7, "OK")
    End Sub
End Class
