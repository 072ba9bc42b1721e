' A settings dialog that shows one owner object's stored configuration bytes and bits as controls
' and writes every edit straight back into the owner's o_stoarage. Load fills the controls from
' storage, and the change handlers wired to those controls save the new value as soon as it
' changes. Choosing a ringtone profile rebuilds the item lists of all eight ringtone boxes and
' reselects each box from its stored 4-bit field. Name and description edits also refresh the main
' tree.
Option Compare Text
Public Class dialog_tklw

    ''' <summary>
    ''' Must be assigned before the form loads, because Load and every handler read or write this
    ''' owner's o_stoarage and properties.
    ''' </summary>
    Public myowner As TKLW
    ''' <summary>
    ''' Filled during Load with the eight ringtone boxes so the profile handler can rebuild them all
    ''' in one loop.
    ''' </summary>
    Private my_ringtone_boxes As New Collection

    ''' <summary>
    ''' Marks the owner as hidden, so the owner's flag stays in step with the dialog when it is
    ''' closed.
    ''' </summary>
    Private Sub dialog_tklw_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'ausgelöst durch Schliessen-X, Alt+F4 oder Steuerungsmenü -> Schliessen
        myowner.is_visible = False      'oder von außen !
    End Sub

    Private Sub dialog_tklw_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'SETUP Stringtable
        Me.L_ParalleleSN1.Text = set_string(784, "Parallele Seriennummer 1: ")
        Me.l_Bezeichnung.Text = set_string(111, "Bezeichnung:")
        Me.l_Bemerkung.Text = set_string(870, "Bemerkung :")
        Me.L_ParalleleSN2.Text = set_string(785, "Parallele Seriennummer 2: ")
        Me.l_GrenzRuftonAS.Text = set_string(128, "Grenz-Rufton-AS")
        Me.l_ruftonlautstaerke.Text = set_string(863, "Ruftonlautstärke:")
        Me.l_gespraech.Text = set_string(864, "Gesprächslautstärke:")
        Me.cb_durchsage_n_ir.Text = set_string(1095, "Freigabe Durchsage nach Internruf")
        Me.cb_sync.Text = set_string(1320, "mit TKISV synchronisieren")
        'media
        Me.l_Klangprofil.Text = set_string(1288, "Klangprofil:")
        'Rufton
        Me.Ruftonauswahl.Text = set_string(112, "Ruftonauswahl")
        Me.Label_asklein.Text = set_string(118, "AS <= Grenz-AS")
        Me.Label_asgroß.Text = set_string(119, "AS > Grenz-AS")
        Me.Label_internruf.Text = set_string(56, "Internruf")
        Me.Label_etagenruf.Text = set_string(58, "Etagenruf")
        Me.Label_sub1.Text = set_string(113, "Subrufton 1")
        Me.Label_sub2.Text = set_string(114, "Subrufton 2")
        Me.Label_sub3.Text = set_string(115, "Subrufton 3")
        Me.Label_sub4.Text = set_string(116, "Subrufton 4")
        Me.l_rufton.Text = set_string(1290, "Rufton")
        Me.l_typ.Text = set_string(896, "Type:")

        ' The status is saved here and written back after the controls are filled, because setting
        ' Value, SelectedIndex or Checked below raises the handlers that write to storage.
        Dim my_stat = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True
        Me.sn_parallel_1.load_my_address(0, 3, myowner.o_stoarage)
        Me.sn_parallel_2.load_my_address(0, 9, myowner.o_stoarage)
        ' Values are capped at 7 for the volume sliders; a stored byte of 9 is shown as 7.
        Me.TrackBar_rufton.Value = Math.Min(myowner.o_stoarage.get_byte(0, 20), 7)
        Me.TrackBar_gespraech.Value = Math.Min(myowner.o_stoarage.get_byte(0, 21), 7)
        ' The limit box lists 0 to 63, so a stored byte above 63 is shown as 63.
        Me.cbox_grenzas.init(0, 63, "", -1, False)
        Me.cbox_grenzas.SelectedIndex = Math.Min(myowner.o_stoarage.get_byte(0, 22), 63)

        Me.cb_sync.Checked = myowner.o_stoarage.get_bit(0, 13, 0)
        Me.cb_durchsage_n_ir.Checked = myowner.o_stoarage.get_bit(0, 15, 1)


        ' The boxes must be in this collection before the profile index is set, since that
        ' triggers the handler that loops over it.
        my_ringtone_boxes.Add(cbox_as2ruf)
        my_ringtone_boxes.Add(cbox_asruf)
        my_ringtone_boxes.Add(cbox_ertruf)
        my_ringtone_boxes.Add(cbox_intruf)
        my_ringtone_boxes.Add(cbox_subrufton1)
        my_ringtone_boxes.Add(cbox_subrufton2)
        my_ringtone_boxes.Add(cbox_subrufton3)
        my_ringtone_boxes.Add(cbox_subrufton4)
        ' Each speaker panel's Tag holds its ringtone box, which lautspr_Click uses to know which
        ' tone to play.
        lautspr1.Tag = cbox_asruf
        lautspr2.Tag = cbox_as2ruf
        lautspr3.Tag = cbox_intruf
        lautspr4.Tag = cbox_ertruf
        lautspr5.Tag = cbox_subrufton1
        lautspr6.Tag = cbox_subrufton2
        lautspr7.Tag = cbox_subrufton3
        lautspr8.Tag = cbox_subrufton4

        ' Each Tag is the field position passed to get_bits and set_bits for that box's 4-bit
        ' ringtone value; these must be set before the profile index below fires the handler that
        ' reads them.
        Me.cbox_as2ruf.Tag = 12
        Me.cbox_asruf.Tag = 3
        Me.cbox_intruf.Tag = 6
        Me.cbox_ertruf.Tag = 9
        Me.cbox_subrufton1.Tag = 16
        Me.cbox_subrufton2.Tag = 17
        Me.cbox_subrufton3.Tag = 18
        Me.cbox_subrufton4.Tag = 19
        ' The profile is a 2-bit value capped at 2; a stored value of 3 selects index 2.
        Me.comb_ringtone_profile.SelectedIndex = Math.Min(Modul_OBDAVIO.Bin2Dec(myowner.o_stoarage.get_bits(0, 14, 1, 2)), 2)

        myowner.o_stoarage.Status = my_stat
        myowner.o_stoarage.resistent = False
        'Nachbearbeitungen
        form_main.UpdateTree(False)

        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung
        'Wenn wir versionsinfos übergeben haben, können wir sie auch anzeigen

        gb_version.Text = Module_MultiLanguage.set_string(4, "Version")
        ' Without a software version nothing was read from the device, so the hardware line is
        ' cleared too.
        If String.IsNullOrEmpty(Me.myowner.sw_version) Then
            Me.l_software.Text = Module_MultiLanguage.set_string(1298, "nicht ausgelesen")

            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        ' The stored name carries a trailing colon added by the name handler; splitting at the
        ' colon gives back the list item, so "abc:" selects "abc".
        cbox_tklw_name.SelectedItem = myowner.s_name.Split(":")(0)

    End Sub

    ''' <summary>
    ''' An empty field is written as 0 so CInt has a number to convert.
    ''' </summary>
    Private Sub sn_parallel_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If sn_parallel_1.Text = "" Then sn_parallel_1.Text = "0"
        myowner.o_stoarage.set_bits(0, 16, 3, Dec2Bin(CInt(sn_parallel_1.Text)), 20)
    End Sub
    Private Sub sn_parallel_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If sn_parallel_2.Text = "" Then sn_parallel_2.Text = "0"
        myowner.o_stoarage.set_bits(0, 19, 3, Dec2Bin(CInt(sn_parallel_2.Text)), 20)
    End Sub
    ''' <summary>
    ''' Runs when the field is left, not on each keystroke, and refreshes the tree so the new label
    ''' shows there.
    ''' </summary>
    Private Sub tb_bezeichnung_TextChanged(sender As Object, e As EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub tb_bemerkung_TextChanged(sender As Object, e As EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub
    Private Sub TrackBar_rufton_Scroll(sender As Object, e As EventArgs) Handles TrackBar_rufton.Scroll
        myowner.o_stoarage.set_byte(0, 20, CByte(TrackBar_rufton.Value), True)
    End Sub

    Private Sub TrackBar_gespraech_Scroll(sender As Object, e As EventArgs) Handles TrackBar_gespraech.Scroll
        myowner.o_stoarage.set_byte(0, 21, CByte(TrackBar_gespraech.Value), True)
    End Sub

    Private Sub cbox_grenzas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbox_grenzas.SelectedIndexChanged
        myowner.o_stoarage.set_byte(0, 22, CByte(cbox_grenzas.SelectedIndex), True)
    End Sub

    Private Sub comb_ringtone_profile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comb_ringtone_profile.SelectedIndexChanged
        ' The profile is stored first, then each box's item list is reloaded for that profile
        ' before its stored index is reapplied, because the old indexes mean nothing once the list
        ' changes.
        myowner.o_stoarage.set_bits(0, 14, 1, Dec2Bin(comb_ringtone_profile.SelectedIndex), 2)

        Dim lcbox As rufton_cb

        For Each lcbox In my_ringtone_boxes
            Select Case comb_ringtone_profile.SelectedIndex
                'bei änderungen muss man das schon vorher machen, denn wenn man jetzt die index größe ändert, gibt es denn content nicht mehr :P
                Case 0
                    lcbox.set_obdavio()
                    lcbox.LoadStandardTones()
                Case 1

                    lcbox.set_obdavio()
                    lcbox.initish3030()
                Case 2

                    lcbox.set_belsavex(True)
                    lcbox.LoadStandardTones()
            End Select

            Try
                ' Only the second limit box gets this extra last entry, which stands for the
                ' stored value 15.
                If (lcbox.Name.Contains("cbox_as2ruf")) Then lcbox.Items.Add(set_string(117, "wie AS=0"))
                ' A stored 15 selects the extra last entry; for other boxes an index past the list
                ' end throws, and the empty Catch leaves that box's selection as it is.
                If (lcbox.Name.Contains("cbox_as2ruf") And Bin2Dec(myowner.o_stoarage.get_bits(0, lcbox.Tag, 7, 4)) = 15) Then

                    lcbox.SelectedIndex = lcbox.Items.Count - 1 'die letzte

                Else
                    lcbox.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, lcbox.Tag, 7, 4))
                End If
            Catch ex As Exception

            End Try
        Next

    End Sub

    Private Sub lautspr_Click(sender As Object, e As EventArgs) Handles lautspr8.Click, lautspr7.Click, lautspr6.Click, lautspr5.Click, lautspr4.Click, lautspr3.Click, lautspr2.Click, lautspr1.Click
        ' The sender is always one of the eight panels, whose Tag Load set to a ringtone box.
        CType(CType(sender, Panel).Tag, rufton_cb).Play()
    End Sub

    Private Sub cbox_ruf_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbox_as2ruf.SelectedIndexChanged, cbox_asruf.SelectedIndexChanged, cbox_ertruf.SelectedIndexChanged, cbox_intruf.SelectedIndexChanged, cbox_subrufton1.SelectedIndexChanged, cbox_subrufton2.SelectedIndexChanged, cbox_subrufton3.SelectedIndexChanged, cbox_subrufton4.SelectedIndexChanged
        Dim my_rufton = CType(sender, rufton_cb)

        ' The extra last entry of the second limit box is saved as 1111, which the profile handler
        ' reads back as 15 to reselect it.
        If (my_rufton.Name.Contains("cbox_as2ruf") And my_rufton.SelectedIndex = my_rufton.Items.Count - 1) Then
            myowner.o_stoarage.set_bits(0, my_rufton.Tag, 7, "1111", 4)
        Else
            myowner.o_stoarage.set_bits(0, my_rufton.Tag, 7, Dec2Bin(my_rufton.SelectedIndex), 4)
        End If
    End Sub

    Private Sub cb_durchsage_n_ir_CheckedChanged(sender As Object, e As EventArgs) Handles cb_durchsage_n_ir.CheckedChanged
        myowner.o_stoarage.set_bit(0, 15, 1, cb_durchsage_n_ir.Checked)
    End Sub

    Private Sub cb_sync_CheckedChanged(sender As Object, e As EventArgs) Handles cb_sync.CheckedChanged
        myowner.o_stoarage.set_bit(0, 13, 0, cb_sync.Checked)
    End Sub

    Private Sub cbox_belsavex_name_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbox_tklw_name.SelectedIndexChanged
        ' The colon is appended here and removed again in Load when the name is shown.
        myowner.s_name = cbox_tklw_name.SelectedItem & ":"
        form_main.UpdateTree(False)


    End Sub
End Class
