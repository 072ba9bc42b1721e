''' <summary>
''' A settings dialog for one Fbs1105Device: it shows the device's fields stored in
''' myowner.o_stoarage, along with its name, remark and version text, and writes each edit straight
''' back. myowner must be set before the form loads. On load, the captions are filled in first. Then
''' the stored bits are read into the controls, with Status saved and resistent set to True for the
''' whole read. The change handlers set bit 0 via set_bit(0, 0, 0, True) and then write their own
''' byte or bits. Closing the form clears the owner's is_visible flag.
''' </summary>
Public Class dialog_fbs1105

    Public myowner As Fbs1105Device

    Private Sub dialog_fbs1105_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub dialog_fbs1105_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        l_Bezeichnung.Text = set_string(111, "Bezeichnung:")
        l_Bemerkung.Text = set_string(110, "Bemerkung:")

        ' Removes any colon that the looked-up caption contains.
        l_Sensorprotokoll.Text = set_string(685, "Sensorprotokoll").Replace(":", "")

        rb_internruf.Text = set_string(56, "Internruf")

        rb_etagenruf.Text = set_string(58, "Etagenruf")
        rb_licht.Text = set_string(196, "Licht")
        rb_steuerprotokoll.Text = set_string(228, "Steuerprotokoll")
        rb_tuerlang.Text = set_string(229, "Türöffner, lang")
        rb_tuerkurz.Text = set_string(1296, "Türöffner, kurz")
        l_seriennummer.Text = set_string(59, "Seriennummer")
        l_as.Text = set_string(225, "AS-Adresse")


        gb_KontaktOptionen.Text = set_string(1297, "Kontakt Optionen")
        rb_normalyclosed.Text = set_string(688, "Protokoll bei Öffnen des Sensors senden")
        rb_normalyopen.Text = set_string(689, "Protokoll bei Schließen des Sensors senden")

        'Laden der Daten aus dem Objekt
        Dim back As Char = myowner.o_stoarage.Status
        ' Setting Checked and SelectedIndex below fires the change handlers, which write back into
        ' o_stoarage. For that reason Status is saved in back first and restored after the last
        ' control is loaded.
        myowner.o_stoarage.resistent = True

        Steuerfunktion1.load_my_address(0, 5, myowner.o_stoarage)

        As_combobox1.init(0, 63, "", -1, False)
        ' The combo covers indexes 0 to 63. The stored bits go through Bin2Dec to give the index,
        ' and setting it fires SelectedIndexChanged, which writes byte 4.
        As_combobox1.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 4, 5, 6))

        Seriennummer1.load_my_address(0, 1, myowner.o_stoarage)

        'Sensorprotokoll 
        rb_normalyopen.Checked = True
        ' rb_normalyopen is checked first so it remains the choice when the stored bit is False.
        rb_normalyclosed.Checked = myowner.o_stoarage.get_bit(0, 7, 0)

        rb_etagenruf.Checked = myowner.o_stoarage.get_bit(0, 6, 1)
        rb_internruf.Checked = myowner.o_stoarage.get_bit(0, 6, 2)
        rb_licht.Checked = myowner.o_stoarage.get_bit(0, 6, 3)
        rb_steuerprotokoll.Checked = myowner.o_stoarage.get_bit(0, 6, 4)
        rb_tuerlang.Checked = myowner.o_stoarage.get_bit(0, 6, 5)
        rb_tuerkurz.Checked = myowner.o_stoarage.get_bit(0, 6, 7)

        myowner.o_stoarage.resistent = False
        myowner.o_stoarage.Status = back
        form_main.UpdateTree(False)

        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung

        gb_version.Text = set_string(4, "Version")


        ' An empty or Nothing sw_version shows the "nicht ausgelesen" text and leaves the hardware
        ' label blank.
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        ' Each control's Tag holds the text of its label.
        As_combobox1.Tag = l_as.Text
        Seriennummer1.Tag = l_seriennummer.Text
        Steuerfunktion1.Tag = l_stfkt.Text

    End Sub

    Private Sub anpassen()

    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        ' The remark is copied on every keystroke, while the name is copied only on Leave, which
        ' also refreshes the tree.
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub rb_normalyopen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_normalyopen.CheckedChanged, rb_normalyclosed.CheckedChanged
        myowner.o_stoarage.set_bit(0, 0, 0, True) 'für die Übersicht in der Kopfdaten 
        ' Both buttons share this handler, and only rb_normalyclosed.Checked decides the bit, so
        ' the result is the same whichever event fires.
        myowner.o_stoarage.set_bit(0, 7, 0, rb_normalyclosed.Checked)

    End Sub

    Private Sub rb_sensorprotokoll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_internruf.CheckedChanged, rb_etagenruf.CheckedChanged, rb_licht.CheckedChanged, rb_steuerprotokoll.CheckedChanged, rb_tuerlang.CheckedChanged, rb_tuerkurz.CheckedChanged
        myowner.o_stoarage.set_bit(0, 0, 0, True) 'für die Übersicht in der Kopfdaten 
        ' Byte 6 is zeroed before the bits are written, so only the checked option's bit stays
        ' set. Example: choosing rb_licht leaves only bit 3, giving 8.
        myowner.o_stoarage.set_byte(0, 6, 0, False)
        myowner.o_stoarage.set_bit(0, 6, 1, rb_etagenruf.Checked)

        myowner.o_stoarage.set_bit(0, 6, 2, rb_internruf.Checked)

        myowner.o_stoarage.set_bit(0, 6, 3, rb_licht.Checked)

        myowner.o_stoarage.set_bit(0, 6, 4, rb_steuerprotokoll.Checked)

        myowner.o_stoarage.set_bit(0, 6, 5, rb_tuerlang.Checked)

        myowner.o_stoarage.set_bit(0, 6, 7, rb_tuerkurz.Checked)


        ' The serial number is shown only for Internruf, Etagenruf and long door opener. The AS
        ' address and Steuerfunktion controls swap visibility depending on Steuerprotokoll.
        l_seriennummer.Visible = rb_internruf.Checked Or rb_etagenruf.Checked Or rb_tuerlang.Checked
        Seriennummer1.Visible = rb_internruf.Checked Or rb_etagenruf.Checked Or rb_tuerlang.Checked

        l_as.Visible = Not rb_steuerprotokoll.Checked
        As_combobox1.Visible = Not rb_steuerprotokoll.Checked

        l_stfkt.Visible = rb_steuerprotokoll.Checked
        Steuerfunktion1.Visible = rb_steuerprotokoll.Checked


    End Sub

    Private Sub As_combobox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles As_combobox1.SelectedIndexChanged
        myowner.o_stoarage.set_bit(0, 0, 0, True) 'für die Übersicht in der Kopfdaten 
        ' The index becomes the byte value directly. Example: index 17 writes 17 to byte 4.
        myowner.o_stoarage.set_byte(0, 4, CByte(As_combobox1.SelectedIndex), False)
    End Sub

End Class
