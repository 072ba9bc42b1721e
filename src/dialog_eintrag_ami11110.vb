' An edit dialog for one grid row and its linked entry object. The caller must set mygridview and
' myeintrag before the form loads. Load fills the two function combo boxes from the owning window,
' copies the entry's values into the inputs, and disables the owner's four edit buttons;
' FormClosed turns them back on. OK and b_uebernehmen both write the inputs into myeintrag and
' into the grid's first selected row, then sort by column 0. anpassen shows or hides inputs to
' match the chosen functions, or switches to phone-number mode when the owner's cb_fbo1100 is
' checked.
Option Compare Text
Public Class dialog_eintrag_ami11110
    ''' <summary>
    ''' Load and the write-back code index cells 0 to 6 of SelectedRows(0), so the grid needs at
    ''' least seven columns and a selected row.
    ''' </summary>
    Public mygridview As DataGridView
    Public myeintrag As CymeLin.dialog_ami11110.displayeintrag
    ''' <summary>
    ''' When True, Cancel removes the selected row through myeintrag.Remove; b_uebernehmen sets it
    ''' when eintrag_hinzufuegen has swapped in a different entry.
    ''' </summary>
    Public neweintrag As Boolean = False

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Empty serial and apartment fields become "0" before use, so neither the entry nor the
        ' grid receives an empty value from these boxes.
        If SerialNumberBox1.Text = "" Then
            SerialNumberBox1.Text = "0"
        End If
        If SerialNumberBox2.Text = "" Then
            SerialNumberBox2.Text = "0"
        End If
        If AppartmentNumberBox.Text = "" Then
            AppartmentNumberBox.Text = "0"
        End If

        'Übernehme Werte...
        If myeintrag IsNot Nothing Then
            myeintrag.Appartmentnr = AppartmentNumberBox.Text
            myeintrag.Name = tb_name.Text
            myeintrag.fkt1 = cbox_funktion1.SelectedIndex
            myeintrag.fkt2 = cbox_funktion2.SelectedIndex
            'Wert zurück an DataGridView übergeben.
            mygridview.SelectedRows(0).Cells(1).Value = cbox_funktion1.SelectedItem.ToString
            mygridview.SelectedRows(0).Cells(3).Value = cbox_funktion2.SelectedItem.ToString
            mygridview.SelectedRows(0).Cells(6).Value = AppartmentNumberBox.Text
            mygridview.SelectedRows(0).Cells(0).Value = tb_name.Text
            ' Only index 1 stores SN1 and only index 3 stores SFKT; the other indexes clear grid
            ' cell 2 but leave the entry's stored values as they were.
            Select Case cbox_funktion1.SelectedIndex
                Case 0
                    mygridview.SelectedRows(0).Cells(2).Value = ""
                Case 1
                    myeintrag.SN1 = SerialNumberBox1.Text
                    mygridview.SelectedRows(0).Cells(2).Value = SerialNumberBox1.Text
                Case 2
                    mygridview.SelectedRows(0).Cells(2).Value = ""
                Case 3
                    myeintrag.SFKT = Steuerfunktion1.Text
                    mygridview.SelectedRows(0).Cells(2).Value = Steuerfunktion1.Text
                Case 4
                    mygridview.SelectedRows(0).Cells(2).Value = ""
            End Select
            Select Case cbox_funktion2.SelectedIndex
                Case 0
                    mygridview.SelectedRows(0).Cells(4).Value = ""
                Case 1
                    myeintrag.SN2 = SerialNumberBox2.Text
                    mygridview.SelectedRows(0).Cells(4).Value = SerialNumberBox2.Text
            End Select
            mygridview.SelectedRows(0).Cells(5).Value = myeintrag.TelNr
            ' Sorting runs after every SelectedRows(0) write, because the row order can change
            ' once the names are re-sorted.
            mygridview.Sort(mygridview.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        'Lösche hinzugefügte Zeile
        If neweintrag = True Then
            Try
                ' Any exception from Remove is swallowed, so Cancel always closes the dialog.
                Me.myeintrag.Remove(mygridview.SelectedRows(0))
            Catch
            End Try
        End If
        Me.Close()
    End Sub

    Private Sub dialog_eintrag_ami11110_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If myeintrag IsNot Nothing Then
            ' Reverses the disabling done in Load, and runs however the form was closed.
            myeintrag.mywindow.b_bearbeiten.Enabled = True
            myeintrag.mywindow.b_hinzufuegen.Enabled = True
            myeintrag.mywindow.b_Loeschen.Enabled = True
            myeintrag.mywindow.b_AlleLoeschen.Enabled = True
        End If
    End Sub

    Private Sub dialog_eintrag_ami11110_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Füge Werte ein
        cbox_funktion1.Items.Clear()
        ' Function 1 offers entries 0 to 4 and function 2 only entries 0 and 1. fkt2 must
        ' therefore be -1, 0 or 1, or setting SelectedIndex throws ArgumentOutOfRangeException.
        cbox_funktion1.Items.Add(myeintrag.mywindow.fkt_display_eintrag(0))
        cbox_funktion1.Items.Add(myeintrag.mywindow.fkt_display_eintrag(1))
        cbox_funktion1.Items.Add(myeintrag.mywindow.fkt_display_eintrag(2))
        cbox_funktion1.Items.Add(myeintrag.mywindow.fkt_display_eintrag(3))
        cbox_funktion1.Items.Add(myeintrag.mywindow.fkt_display_eintrag(4))
        ' Changing SelectedIndex raises SelectedIndexChanged, which runs anpassen before
        ' cbox_funktion2 is filled; at that point its index is -1 and no function-2 case matches.
        cbox_funktion1.SelectedIndex = myeintrag.fkt1
        cbox_funktion2.Items.Clear()
        cbox_funktion2.Items.Add(myeintrag.mywindow.fkt_display_eintrag(0))
        cbox_funktion2.Items.Add(myeintrag.mywindow.fkt_display_eintrag(1))
        cbox_funktion2.SelectedIndex = myeintrag.fkt2
        Steuerfunktion1.Text = myeintrag.SFKT
        SerialNumberBox1.Text = myeintrag.SN1
        SerialNumberBox2.Text = myeintrag.SN2
        ' Each label takes its text from the matching grid column header, so the dialog and the
        ' grid stay labelled alike.
        Label1.Text = mygridview.Columns(0).HeaderText
        SerialNumber1Label.Text = mygridview.Columns(2).HeaderText
        l_belegung1.Text = mygridview.Columns(1).HeaderText
        l_belegung2.Text = mygridview.Columns(3).HeaderText
        SerialNumber2Label.Text = mygridview.Columns(4).HeaderText
        l_telnr.Text = mygridview.Columns(5).HeaderText
        Label4.Text = mygridview.Columns(6).HeaderText

        b_uebernehmen.Text = set_string(1130, "Übernehmen")

        'MultiLanguage
        Cancel_Button.Text = set_string(8, "Abbrechen")
        Me.Text = set_string(1418, "Displayeintrag")

        ' Blocks edits on the owner while this dialog is open; FormClosed re-enables these same
        ' four buttons.
        myeintrag.mywindow.b_bearbeiten.Enabled = False
        myeintrag.mywindow.b_hinzufuegen.Enabled = False
        myeintrag.mywindow.b_Loeschen.Enabled = False
        myeintrag.mywindow.b_AlleLoeschen.Enabled = False

        'Appartement Nr Eigenschaften
        AppartmentNumberBox.PromptChar = " "c
        AppartmentNumberBox.InsertKeyMode = InsertKeyMode.Insert
        AppartmentNumberBox.HidePromptOnLeave = True
        ' Called once more after all values are set, so the final layout also reflects cb_fbo1100.
        anpassen()
    End Sub

    ''' <summary>
    ''' Does the same write-back as OK but keeps the dialog open, then has the owner add an entry so
    ''' the user can go on entering rows.
    ''' </summary>
    Private Sub b_uebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_uebernehmen.Click
        If SerialNumberBox1.Text = "" Then
            SerialNumberBox1.Text = "0"
        End If
        If SerialNumberBox2.Text = "" Then
            SerialNumberBox2.Text = "0"
        End If
        If AppartmentNumberBox.Text = "" Then
            AppartmentNumberBox.Text = "0"
        End If
        Try
            myeintrag.Appartmentnr = AppartmentNumberBox.Text
            myeintrag.Name = tb_name.Text
            myeintrag.fkt1 = cbox_funktion1.SelectedIndex
            myeintrag.fkt2 = cbox_funktion2.SelectedIndex

            'Wert zurück an DataGridView uebergeben.
            mygridview.SelectedRows(0).Cells(1).Value = cbox_funktion1.SelectedItem.ToString
            mygridview.SelectedRows(0).Cells(3).Value = cbox_funktion2.SelectedItem.ToString
            mygridview.SelectedRows(0).Cells(6).Value = AppartmentNumberBox.Text
            mygridview.SelectedRows(0).Cells(0).Value = tb_name.Text
            Select Case cbox_funktion1.SelectedIndex
                Case 0
                    mygridview.SelectedRows(0).Cells(2).Value = ""
                Case 1
                    myeintrag.SN1 = SerialNumberBox1.Text
                    mygridview.SelectedRows(0).Cells(2).Value = SerialNumberBox1.Text
                Case 2
                    mygridview.SelectedRows(0).Cells(2).Value = ""
                Case 3
                    myeintrag.SFKT = Steuerfunktion1.Text
                    mygridview.SelectedRows(0).Cells(2).Value = Steuerfunktion1.Text
                Case 4
                    mygridview.SelectedRows(0).Cells(2).Value = ""
            End Select
            Select Case cbox_funktion2.SelectedIndex
                Case 0
                    mygridview.SelectedRows(0).Cells(4).Value = ""
                Case 1
                    myeintrag.SN2 = SerialNumberBox2.Text
                    mygridview.SelectedRows(0).Cells(4).Value = SerialNumberBox2.Text
            End Select
            mygridview.SelectedRows(0).Cells(5).Value = myeintrag.TelNr
            mygridview.Sort(mygridview.Columns(0), System.ComponentModel.ListSortDirection.Ascending)


            ' This runs inside the same Try, so a failure anywhere above skips it and is reported.
            Dim vorher = myeintrag
            myeintrag.mywindow.eintrag_hinzufuegen()
            ' Once a new entry was added, Cancel treats the selected row as newly added.
            If myeintrag IsNot vorher Then neweintrag = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Focus goes back to the name box whether the apply succeeded or failed.
        tb_name.Focus()
    End Sub

    Private Sub tb_TelNr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhoneNumberBox.TextChanged
        ' Pads on the left with F so that s has at least ten characters before the last ten are
        ' taken.
        Dim s As String = "FFFFFFFFFF" + PhoneNumberBox.Text
        s = Modul_OBDAVIO.Right(s, 10)
        If Me.Visible = True Then
            ' The ten hex digits are split into two five-digit halves. For example, if Right keeps
            ' the last ten, "123" gives "FFFFFFF123", so box 1 gets 1048575 (&HFFFFF) and box 2
            ' gets 1044771 (&HFF123). A non-hex character makes CInt throw. Text changes made
            ' while the form is hidden leave both boxes untouched.
            SerialNumberBox1.Text = CStr(CInt("&H" & s.Substring(0, 5)))
            SerialNumberBox2.Text = CStr(CInt("&H" & s.Substring(5, 5)))
        End If
    End Sub

    Private Sub tb_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_name.TextChanged
        ' OK and apply are enabled only while a name is present.
        If tb_name.Text.Length > 0 Then
            Me.b_uebernehmen.Enabled = True
            OK_Button.Enabled = True
        Else
            Me.b_uebernehmen.Enabled = False
            OK_Button.Enabled = False
        End If
    End Sub

    'Anpassen
    Private Sub anpassen()
        'Funktion 1
        Select Case cbox_funktion1.SelectedIndex
            ' Function-1 indexes 0, 2 and 4 hide both the serial box and the control-function box.
            ' Index 1 shows the serial box, and index 3 shows the control-function box with the
            ' serial label.
            Case 0
                SerialNumberBox1.Visible = False
                Steuerfunktion1.Visible = False
                SerialNumber1Label.Visible = False
            Case 1
                SerialNumber1Label.Visible = True
                SerialNumberBox1.Visible = True
                Steuerfunktion1.Visible = False
                ' Only index 1 makes cbox_funktion2 visible; the other cases leave its visibility
                ' unchanged.
                cbox_funktion2.Visible = True
            Case 2
                SerialNumberBox1.Visible = False
                SerialNumber1Label.Visible = False
                Steuerfunktion1.Visible = False
            Case 3
                SerialNumberBox1.Visible = False
                SerialNumber1Label.Visible = True
                Steuerfunktion1.Visible = True
            Case 4
                SerialNumberBox1.Visible = False
                SerialNumber1Label.Visible = False
                Steuerfunktion1.Visible = False
        End Select
        'funktion 2
        Select Case cbox_funktion2.SelectedIndex
            Case 0
                SerialNumberBox2.Visible = False
                SerialNumber2Label.Visible = False
            Case 1
                SerialNumberBox2.Visible = True
                SerialNumber2Label.Visible = True
        End Select
        ' Phone mode hides every function and serial input and forces both combo boxes to index 1.
        ' The write-back then takes the Case 1 branches and stores SN1 and SN2, which the
        ' phone-number handler fills.
        If myeintrag.mywindow.cb_fbo1100.Checked = True Then
            PhoneNumberBox.Visible = True
            l_telnr.Visible = True

            SerialNumberBox1.Visible = False
            SerialNumber1Label.Visible = False
            SerialNumberBox2.Visible = False
            SerialNumber2Label.Visible = False
            Steuerfunktion1.Visible = False
            l_belegung1.Visible = False
            l_belegung2.Visible = False
            cbox_funktion1.Visible = False
            ' This assignment raises SelectedIndexChanged and re-enters anpassen. The recursion
            ' ends because setting an index that is already selected raises no event.
            cbox_funktion1.SelectedIndex = 1
            cbox_funktion2.Visible = False
            cbox_funktion2.SelectedIndex = 1
        Else
            PhoneNumberBox.Visible = False
            l_telnr.Visible = False
        End If
    End Sub

    Private Sub cbox_funktion1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_funktion1.SelectedIndexChanged
        anpassen()
    End Sub

    Private Sub cbox_funktion2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_funktion2.SelectedIndexChanged
        anpassen()
    End Sub
End Class
