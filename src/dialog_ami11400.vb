Option Compare Text

''' <summary>
''' Window of an AMI module whose storage shows no more than its AS address (byte 32):
''' AMI11400, and through the subclasses AMI1010x and AMI10410.
''' </summary>
Public Class dialog_ami11400

    Public myowner As ami11400

    ''' <summary>The module the window edits; the subclasses return their own myowner.</summary>
    Protected Overridable ReadOnly Property modul As ami_modul
        Get
            Return myowner
        End Get
    End Property

    Private Sub dialog_ami11400_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = set_string(111, "Bezeichnung:")
        Label2.Text = set_string(110, "Bemerkung:")
        l_as.Text = set_string(225, "AS-Adresse")
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(modul.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
        Else
            l_software.Text = "Software: " & modul.sw_version
            l_hardware.Text = "Hardware: " & modul.hw_version
        End If
        tb_bezeichnung.Text = modul.bezeichung
        tb_bemerkung.Text = modul.bemerkung
        PictureBox1.Image = modul.mybild
        ' as_combobox writes only after load_my_address, so filling it changes nothing.
        cbox_as.init(0, 63)
        cbox_as.load_my_address(0, 32, modul.o_stoarage)
        cbox_as.Tag = l_as.Text
    End Sub

    Private Sub dialog_ami11400_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        modul.is_visible = False
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        modul.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        modul.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub
End Class
