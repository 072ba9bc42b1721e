''' <summary>
''' Edits one Fbi6119Device, which the caller must put in myowner before the form loads. Load
''' translates captions, reads four address fields and the DHCP bit from the owner's storage, and
''' fills name, remark and version text. Handlers then write back to the owner: the remark on every
''' change, the name on leaving its box, and the DHCP bit on every toggle. The password buttons open
''' dialog_change_pw at different start bytes. Closing the form clears the owner's is_visible flag.
''' </summary>
Public Class dialog_fbi6119

#Region "Eigenschaften-Declarations"
    Public Property myowner As Fbi6119Device

#End Region

#Region "EventHandles"

    ''' <summary> Wird beim Schließen der Dialogbox ausgelöst. </summary>
    Private Sub dialog_fbi6119_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' This marks the owner's window as closed, so the device node no longer counts it as
        ' visible.
        Me.myowner.is_visible = False
    End Sub

    ''' <summary>Wird beim Laden der Dialogbox ausgelöst und übergibt die Werte aus unserem Eigenschaften-Objekt in die einzelnen Elemete der Benutzerschnittstelle.</summary>
    Private Sub dialog_fbi6119_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'übersetzen der Fenster
        Label6.Text = set_string(111, "Bezeichnung:")
        Label8.Text = set_string(110, "Bemerkung:")
        l_ipaddress.Text = set_string(1457, "IP Adresse")
        l_subnet.Text = set_string(1458, "Subnetmaske")
        l_gateway.Text = set_string(1459, "Gateway")
        l_dnsserver.Text = set_string(1460, "DNS Server")
        DhcpCheckBox.Text = set_string(1461, "DHCP aktivieren")
        b_PasswordAdmin.Text = set_string(1462, "Passwort") & " ""Admin"""
        b_PasswordUser.Text = set_string(1462, "Passwort") & " ""User"""
        Select Case myowner.o_stoarage.Status
        End Select

        ' resistent stays True while the storage is read into the controls and is reset once all
        ' fields are loaded.
        myowner.o_stoarage.resistent = True
        ' Each address field starts 48 further into the storage: 0, 48, 96 and 144, with the DHCP
        ' bit at 192.
        Ipfeld1.load_my_address(0, 0, myowner.o_stoarage)
        Ipfeld2.load_my_address(0, 48, myowner.o_stoarage)
        Ipfeld3.load_my_address(0, 96, myowner.o_stoarage)
        Ipfeld4.load_my_address(0, 144, myowner.o_stoarage)

        ' Setting Checked can raise cb_dhcp_CheckedChanged, which writes the same bit back and
        ' enables or disables the address fields while resistent is still True.
        DhcpCheckBox.Checked = myowner.o_stoarage.get_bit(0, 192, 0)
        ' The name comes from the constructor's type 6 case, and only this model gets both
        ' password buttons hidden.
        If myowner.s_name.StartsWith("FBI6125") Then
            b_PasswordAdmin.Visible = False
            b_PasswordUser.Visible = False
        End If
        myowner.o_stoarage.resistent = False


        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung

        gb_version.Text = set_string(4, "Version")
        ' An empty or missing software version means the device was never read, so the hardware
        ' line stays blank.
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        'Tags vorbelegen
        Ipfeld4.Tag = l_dnsserver.Text
        Ipfeld3.Tag = l_gateway.Text
        Ipfeld2.Tag = l_subnet.Text
        Ipfeld1.Tag = l_ipaddress.Text
    End Sub

    ''' <summary>Wird ausgelöst, wenn die im richtextbox tb_bemerkung die Textlänge geändert wird.</summary>
    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        ' The remark is copied on every change, whereas the name is only copied on Leave and then
        ' refreshes the tree.
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    ''' <summary>Wird ausgelöst, wenn das Textfeld ' tb_bezeichnung verlassen wird.</summary>
    Private Sub tb_bezeichnung_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

#End Region

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub


    Private Sub cb_dhcp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DhcpCheckBox.CheckedChanged
        ' A checked box means DHCP is on, so the four fixed address fields are locked.
        Ipfeld1.Enabled = Not DhcpCheckBox.Checked
        Ipfeld2.Enabled = Not DhcpCheckBox.Checked
        Ipfeld3.Enabled = Not DhcpCheckBox.Checked
        Ipfeld4.Enabled = Not DhcpCheckBox.Checked
        myowner.o_stoarage.set_bit(0, 192, 0, DhcpCheckBox.Checked)
    End Sub

    Private Sub tb_PasswortUser_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub b_PasswordUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_PasswordUser.Click
        ' The user password starts at byte 216 and the admin password at byte 200, both after the
        ' DHCP bit at 192.
        dialog_change_pw.startbyte = 216
        dialog_change_pw.myowner = Me.myowner
        dialog_change_pw.Text = b_PasswordUser.Text
        ' ShowDialog is modal, so this dialog waits until the password dialog closes.
        dialog_change_pw.ShowDialog()
    End Sub

    Private Sub b_PasswordAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_PasswordAdmin.Click
        dialog_change_pw.startbyte = 200
        dialog_change_pw.myowner = Me.myowner
        dialog_change_pw.Text = b_PasswordAdmin.Text
        dialog_change_pw.ShowDialog()
    End Sub

    Private Sub b_webinterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_webinterface.Click
        ' The web page address is built from the text of the first address field.
        Adresse_oeffnen("http://" & Ipfeld1.Text)
    End Sub

End Class
