' Edits one device's settings in a form whose controls read from and write back to bit fields in
' the owner's o_stoarage. Load reads each field into its control while resistent is True, saving
' Status first and restoring it afterwards. The restore is needed because setting SelectedIndex,
' Text or Checked raises the change handlers, and those write the same values back. After loading,
' each handler writes its control's value to the offset and bit position that Load read it from.
' Closing the form clears the owner's is_visible flag.
Option Compare Text
Imports System.IO.Ports
Imports System.ComponentModel
Public Class dialog_ivh3222
    
    ''' <summary>
    ''' Must be assigned before the form is shown, because Load and every handler dereference it.
    ''' </summary>
    Public myowner As IvhDevice
    Private Sub dialog_ivh3222_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub dialog_ivh3222_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Label1.Text = set_string(111, "Bezeichnung:")
        Label2.Text = set_string(1169, "Türruf<=Rufton-AS") & " 15"
        Label3.Text = set_string(1170, "Türruf>Rufton-AS") & " 15"
        Label4.Text = set_string(56, "Internruf")
        Label5.Text = set_string(58, "Etagenruf")
        Label7.Text = set_string(137, "Parallele Seriennummer:")
        Label8.Text = set_string(110, "Bemerkung:")
        Ruftonauswahl.Text = set_string(112, "Ruftonauswahl")
        l_funktionstaste.Text = set_string(133, "Funktionstaste:")
        cbox_sondertaste.Items.Add(set_string(134, "Steuerfunktion 8"))
        cbox_sondertaste.Items.Add(set_string(414, "Bildtaste"))
        cbox_sondertaste.Items.Add(set_string(131, "Lichtfunktion"))

        GroupBox_videoeffekte.Text = set_string(1150, "Bildparameter")
        l_farbton.Text = set_string(1151, "Farbton")
        l_helligkeit.Text = set_string(1152, "Helligkeit")
        l_kontrast.Text = set_string(1153, "Kontrast")
        cb_videoswitching.Text = set_string(1529, "Bildaufschaltung bei Parallelruf")

        ' Saved here because the control assignments below fire the change handlers, which call
        ' set_bits or set_bit on this storage.
        Dim tmp_update_needed As Char = myowner.o_stoarage.Status

        myowner.o_stoarage.resistent = True

        cbox_asruf.initivh3222()
        cbox_as2ruf.initivh3222()
        cbox_as2ruf.Items.Add(set_string(117, "wie AS=0"))
        cbox_intruf.initivh3222()
        cbox_ertruf.initivh3222()

        ' Each ringtone field is 4 bits at bit 7, at offsets 3, 6 and 9. The binary string from
        ' get_bits is converted with Bin2Dec and used directly as the list index.
        cbox_asruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, CStr(3), 7, 4))
        cbox_intruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, CStr(6), 7, 4))
        cbox_ertruf.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, CStr(9), 7, 4))

        Dim tmpasruf As Int16 = Bin2Dec(myowner.o_stoarage.get_bits(0, CStr(12), 7, 4))
        ' The all-ones value 15 is shown as index 7, the "wie AS=0" entry appended after
        ' initivh3222. The handler for cbox_as2ruf turns index 7 back into "1111".
        If tmpasruf = &HF Then
            cbox_as2ruf.SelectedIndex = 7
        Else
            cbox_as2ruf.SelectedIndex = tmpasruf
        End If
        ' The same offset 9 also holds the 4-bit call field read at bit 7. This 20-bit number
        ' starts at bit 3.
        sn_parallel.Text = Bin2Dec(myowner.o_stoarage.get_bits(0, CStr(9), 3, 20))

        ' The 2-bit field can hold 0 to 3, but only three items exist, so it is capped at 2. A
        ' stored 3 shows as item 2, and the SelectedIndexChanged handler then writes 2 back.
        cbox_sondertaste.SelectedIndex = Math.Min(Bin2Dec(myowner.o_stoarage.get_bits(0, CStr(14), 1, 2)), 2)

        If myowner.myType = EnumIVH3220_3222.IVH3222 Then
            cb_videoswitching.Visible = True
            ' Stored inverted: a checked box means bit 0 of offset 19 is cleared.
            cb_videoswitching.Checked = Not myowner.o_stoarage.get_bit(0, CStr(19), 0)
        End If

        ' The trackbars handle only Scroll, which a programmatic Value assignment does not raise,
        ' so these reads cause no write-back.
        TrackBar_Helligkeit.Value = myowner.o_stoarage.get_byte(0, CStr(16))
        TrackBar_Kontrast.Value = myowner.o_stoarage.get_byte(0, CStr(18))
        TrackBar_Farbton.Value = myowner.o_stoarage.get_byte(0, CStr(17))


        draw_ish()

        ' Whatever the handler writes did to Status during loading is undone here.
        myowner.o_stoarage.Status = tmp_update_needed
        myowner.o_stoarage.resistent = False
        form_main.UpdateTree(False)


        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung

        gb_version.Text = set_string(4, "Version")

        ' An empty sw_version means no version has been read, so the hardware label is left blank.
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""

        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If
        ' Each Tag takes the label's caption after translation, so it carries the localized text.
        cbox_sondertaste.Tag = l_funktionstaste.Text
        sn_parallel.Tag = Label7.Text

        cbox_asruf.Tag = Label2.Text
        cbox_as2ruf.Tag = Label3.Text
        cbox_intruf.Tag = Label4.Text
        cbox_ertruf.Tag = Label5.Text

        TrackBar_Farbton.Tag = l_farbton.Text
        TrackBar_Helligkeit.Tag = l_helligkeit.Text
        TrackBar_Kontrast.Tag = l_kontrast.Text

    End Sub

    Private Sub draw_ish()


    End Sub

    ''' <summary>
    ''' Writes the index as a 4-bit binary string to the same position that Load reads.
    ''' </summary>
    Private Sub cbox_ertruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_ertruf.SelectedIndexChanged

        myowner.o_stoarage.set_bits(0, CStr(9), 7, Dec2Bin(cbox_ertruf.SelectedIndex), 4)

    End Sub


    Private Sub cbox_intruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_intruf.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, CStr(6), 7, Dec2Bin(cbox_intruf.SelectedIndex), 4)
    End Sub

    Private Sub cbox_as2ruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_as2ruf.SelectedIndexChanged


        ' Index 7 is stored as "1111", not as Dec2Bin(7), which mirrors the 15-to-7 mapping in
        ' Load.
        If cbox_as2ruf.SelectedIndex = 7 Then
            myowner.o_stoarage.set_bits(0, CStr(12), 7, "1111", 4)
        Else
            myowner.o_stoarage.set_bits(0, CStr(12), 7, Dec2Bin(cbox_as2ruf.SelectedIndex), 4)
        End If


    End Sub

    Private Sub cbox_asruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_asruf.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, CStr(3), 7, Dec2Bin(cbox_asruf.SelectedIndex), 4)
    End Sub

    ''' <summary>
    ''' This runs on every keystroke as well as on Leave. Empty text becomes "0". That assignment
    ''' re-enters this handler once, and the value written is 0. Text that is not a number in the
    ''' 20-bit range is not written.
    ''' </summary>
    Private Sub sn_parallel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sn_parallel.Leave, sn_parallel.TextChanged

        If sn_parallel.Text = "" Then
            sn_parallel.Text = "0"
        End If
        Dim sn As Integer
        ' 0xFFFFF is 1048575, the largest 20-bit value. For example, 1048576 fails this check and
        ' leaves the stored number unchanged.
        If Not Integer.TryParse(sn_parallel.Text, sn) OrElse sn < 0 OrElse sn > &HFFFFF Then
            Exit Sub
        End If
        myowner.o_stoarage.set_bits(0, CStr(9), 3, Dec2Bin(sn), 20)

    End Sub

    ''' <summary>
    ''' Each speaker click plays the ringtone of the combo box beside it.
    ''' </summary>
    Private Sub Panel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lautspr2.Click
        cbox_as2ruf.Play()
    End Sub

    Private Sub lautspr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lautspr1.Click
        cbox_asruf.Play()
    End Sub

    Private Sub lautspr3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lautspr3.Click
        cbox_intruf.Play()
    End Sub

    Private Sub lautspr4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lautspr4.Click
        cbox_ertruf.Play()
    End Sub

    ''' <summary>
    ''' The name is stored only on Leave, followed by a tree update. The remark below is stored on
    ''' every keystroke.
    ''' </summary>
    Private Sub tb_bezeichnung_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    

    
    ''' <summary>
    ''' Writes the 2-bit function-key field at bit 1 of offset 14.
    ''' </summary>
    Private Sub cbox_sondertaste_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_sondertaste.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, CStr(14), 1, Dec2Bin(cbox_sondertaste.SelectedIndex), 2)
    End Sub

    ''' <summary>
    ''' Scroll fires only on user interaction, so these byte writes reflect user moves. They use the
    ''' same offsets 16 to 18 that Load reads.
    ''' </summary>
    Private Sub TrackBar_Farbton_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar_Farbton.Scroll
        myowner.o_stoarage.set_byte(0, CStr(17), CByte(TrackBar_Farbton.Value), True)
    End Sub

    Private Sub TrackBar_Helligkeit_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar_Helligkeit.Scroll
        myowner.o_stoarage.set_byte(0, CStr(16), CByte(TrackBar_Helligkeit.Value), True)
    End Sub

    Private Sub TrackBar_Kontrast_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar_Kontrast.Scroll
        myowner.o_stoarage.set_byte(0, CStr(18), CByte(TrackBar_Kontrast.Value), True)
    End Sub

    Private Sub cb_videoswitching_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_videoswitching.CheckedChanged
        ' The inverted value keeps the same mapping as Load: checked writes False.
        myowner.o_stoarage.set_bit(0, CStr(19), 0, Not cb_videoswitching.Checked)
    End Sub
End Class
