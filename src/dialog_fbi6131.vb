''' <summary>
''' Edits an Fbi6131Device through a form. Load fills the captions through set_string and reads the
''' four address fields, the DHCP bit and the HTTP port byte from the owner's o_stoarage. It also
''' copies the name, remark and version strings into the controls. After that, the change handlers
''' write each edit straight back into o_stoarage or into the owner's properties, so myowner must be
''' set before the form loads. Closing the form clears the owner's is_visible flag.
''' </summary>
Public Class dialog_fbi6131
    Private _myowner As Fbi6131Device

    Public Property myowner As Fbi6131Device
        Get
            Return _myowner
        End Get
        Set(value As Fbi6131Device)
            _myowner = value
        End Set
    End Property

    Private Sub dialog_fbi6131_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on close, so myowner must still be assigned at that point.
        myowner.is_visible = False
    End Sub
    Private Sub dialog_fbi6131_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim load As Char
        ' language_support
        Label6.Text = set_string(111, "Bezeichnung:")
        Label8.Text = set_string(110, "Bemerkung:")
        l_ipaddress.Text = set_string(1457, "IP Adresse")
        l_subnet.Text = set_string(1458, "Subnetmaske")
        l_gateway.Text = set_string(1459, "Gateway")
        l_dnsserver.Text = set_string(1460, "DNS Server")
        cb_dhcp.Text = set_string(1461, "DHCP aktivieren")
        b_Password.Text = set_string(1462, "Passwort")
        load = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True 'English: Set that changes are not complete erased
        ' The four fields read from bank 0 at separate offsets; Ipfeld4 uses 88 and Ipfeld3 uses
        ' 104, which matches the DNS and gateway tags assigned at the end.
        Ipfeld1.load_my_address(0, 56, myowner.o_stoarage)
        Ipfeld2.load_my_address(0, 72, myowner.o_stoarage)
        Ipfeld3.load_my_address(0, 104, myowner.o_stoarage)
        Ipfeld4.load_my_address(0, 88, myowner.o_stoarage)

        ' Assigning Checked can raise cb_dhcp_CheckedChanged, which writes the bit back and
        ' toggles the fields while resistent is still True.
        cb_dhcp.Checked = myowner.o_stoarage.get_bit(0, CStr(7), 0)
        ' Index 0 is port 80 and indices 1 to 80 are 8000 to 8079. Because 8080 is skipped, index
        ' 81 onward is 8081 up to 8255.
        cb_HttpPort.Items.Add(80)
        Dim i As Int16
        For i = 0 To 255
            If Not i = 80 Then
                cb_HttpPort.Items.Add(8000 + i)
            End If
        Next
        Dim temp As Int16
        temp = myowner.o_stoarage.get_byte(0, CStr(3))
        ' A stored 80 selects index 0, a byte below 80 is shifted by one, and a byte above 80 is
        ' used as the index itself. For example, byte 5 gives index 6 (8005) and byte 200 gives
        ' index 200 (8200).
        If temp = 80 Then
            cb_HttpPort.SelectedIndex = 0
        Else
            If temp < 80 Then
                temp = temp + 1
            End If
            cb_HttpPort.SelectedIndex = temp
        End If

        ' Reset only after the controls above are filled, so any writes those assignments trigger
        ' happen with resistent True.
        myowner.o_stoarage.resistent = False
        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        ' Tags take the captions after set_string has filled them, so they carry the localized
        ' text.
        cb_HttpPort.Tag = Label1.Text
        Ipfeld4.Tag = l_dnsserver.Text
        Ipfeld3.Tag = l_gateway.Text
        Ipfeld2.Tag = l_subnet.Text
        Ipfeld1.Tag = l_ipaddress.Text
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        ' Stored on every keystroke, whereas the name is taken only on Leave.
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        ' Refreshes the main form's tree so it shows the new name.
        form_main.UpdateTree(False)
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub


    Private Sub cb_dhcp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_dhcp.CheckedChanged
        Ipfeld1.Enabled = Not (cb_dhcp.Checked)
        Ipfeld2.Enabled = Not (cb_dhcp.Checked)
        Ipfeld3.Enabled = Not (cb_dhcp.Checked)
        Ipfeld4.Enabled = Not (cb_dhcp.Checked)
        ' The address fields are locked while DHCP is on, and the state is stored with the same
        ' arguments get_bit uses in Load.
        myowner.o_stoarage.set_bit(0, CStr(7), 0, cb_dhcp.Checked)
    End Sub

    Private Sub tb_PasswortUser_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub b_PasswordAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_Password.Click
        ' Configures the shared dialog_change_pw instance with start byte 216 and this device,
        ' then shows it modally.
        dialog_change_pw.startbyte = 216
        dialog_change_pw.myowner = myowner
        dialog_change_pw.Text = b_Password.Text
        dialog_change_pw.ShowDialog()
    End Sub

    Private Sub cb_HttpPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_HttpPort.SelectedIndexChanged
        Dim tmp_value As Int16
        tmp_value = 80
        If Not cb_HttpPort.SelectedIndex = 0 Then
            ' Reverses the Load mapping: index 81 gives 80, which is then raised to 81, and
            ' indices 1 to 80 give 0 to 79.
            tmp_value = cb_HttpPort.SelectedIndex - 1
            If tmp_value > 79 Then
                tmp_value = tmp_value + 1
            End If

        End If
        myowner.o_stoarage.set_byte(0, CStr(3), tmp_value, True)
    End Sub


    Private Sub b_webinterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_webinterface.Click
        ' Uses plain http on Ipfeld1's address, without the selected port.
        Adresse_oeffnen("http://" & Ipfeld1.Text)
    End Sub
End Class
