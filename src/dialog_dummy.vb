Public Class dialog_dummy

  ' Typed as the base, so the windows of devices whose memory layout is not known (dialog_vsw05,
  ' dialog_tre2, ...) are this window and add their own controls.
  Public myowner As obdavio_device

  ''' <summary>
  ''' The remark is written to the device on every keystroke. The name waits until the field is
  ''' left, so the tree is not rebuilt per character.
  ''' </summary>
  Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
    myowner.bemerkung = tb_bemerkung.Text
  End Sub

  Private Sub tb_bezeichnung_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
    myowner.bezeichung = tb_bezeichnung.Text 'bemerkung oder Bezeichnung im Baum ggf. anpassen. Bassiert auch aufs Dummy()
    form_main.UpdateTree(False) 'zuletzt noch das Baum anpassen
  End Sub

  ''' <summary>
  ''' myowner must be assigned before Show, because Load reads it straight away.
  ''' </summary>
  Private Sub dialog_dummy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'sprache anpassen
    Label1.Text = set_string(704, "Bezeichnung:")
    Label3.Text = set_string(695, "Bemerkung:")

    'daten rein
    tb_bezeichnung.Text = myowner.bezeichung
    tb_bemerkung.Text = myowner.bemerkung

    'Featurebeschreibung eintragen
    gb_version.Text = set_string(4, "Version")

    ' Without a software version the hardware line stays blank, even if hw_version is set.
    If String.IsNullOrEmpty(myowner.sw_version) Then
      l_software.Text = set_string(1298, "nicht ausgelesen")
      l_hardware.Text = ""
    Else
      l_software.Text = "Software: " & myowner.sw_version
      l_hardware.Text = "Hardware: " & myowner.hw_version
    End If

    ' For any other setting value, and for the devices with an EEPROM, l_text stays empty.
    If TypeOf myowner Is dummy Then
      Select Case My.Settings.version
        Case 1, 3, 4, 5
          l_text.Text = set_string(703, "Keine Konfiguration dieses Gerätes mit Configo möglich")
        Case 2
          l_text.Text = set_string(979, "Keine Konfiguration dieses Gerätes mit der BELSAVEX Inbetriebnahme-Software möglich")
      End Select
    End If

  End Sub

  Private Sub dialog_dummy_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    myowner.is_visible = False
  End Sub
End Class
