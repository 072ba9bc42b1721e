' Edits one entry in a dialog: it writes the name, serial number and apartment boxes into
' myeintrag and into the selected row of mygridview. The caller must set mygridview and myeintrag
' before the form loads, because Load reads both. Load disables four buttons on
' myeintrag.mywindow, and FormClosed enables them again. Apply writes the values without closing
' and may add a new entry. The neweintrag flag lets Cancel remove that new row. Option Compare
' Text makes the string comparisons here case-insensitive.
Option Compare Text

Public Class dialog_eintrag
    Public mygridview As DataGridView
    Public myeintrag As CymeLin.dialog_ami11603.displayeintrag
    ''' <summary>
    ''' When True, Cancel removes the selected row through myeintrag.Remove.
    ''' </summary>
    Public neweintrag As Boolean = False

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        ' Empty boxes become "0", so the entry and the grid never get a blank value.
        If SerialNumber1Box.Text = "" Then SerialNumber1Box.Text = "0"
        If SerialNumber2Box.Text = "" Then SerialNumber2Box.Text = "0"
        If ApartmentBox.Text = "" Then ApartmentBox.Text = "0"

        If Not myeintrag Is Nothing Then
            myeintrag.Name = tb_name.Text
            myeintrag.SN1 = SerialNumber1Box.Text
            myeintrag.SN2 = SerialNumber2Box.Text
            myeintrag.Appartmentnr = ApartmentBox.Text


            ' These writes need at least one selected row. Cell 3 takes myeintrag.TelNr, not
            ' PhoneBox.
            mygridview.SelectedRows(0).Cells(0).Value = tb_name.Text
            mygridview.SelectedRows(0).Cells(1).Value = SerialNumber1Box.Text
            mygridview.SelectedRows(0).Cells(2).Value = SerialNumber2Box.Text
            mygridview.SelectedRows(0).Cells(3).Value = myeintrag.TelNr
            mygridview.SelectedRows(0).Cells(4).Value = ApartmentBox.Text

            ' Re-sorting by the name column moves an edited row into place.
            mygridview.Sort(mygridview.Columns(0), ComponentModel.ListSortDirection.Ascending)

        End If

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        If neweintrag = True Then
            Try
                ' Any exception from the removal, such as no selected row, is swallowed, and the
                ' dialog still closes.
                myeintrag.Remove(mygridview.SelectedRows(0))
            Catch
            End Try
        End If

        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs however the form closes, so the buttons disabled in Load are always enabled again.
    ''' </summary>
    Private Sub dialog_eintrag_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not myeintrag Is Nothing Then
            myeintrag.mywindow.b_bearbeiten.Enabled = True
            myeintrag.mywindow.b_hinzufuegen.Enabled = True
            myeintrag.mywindow.b_Loeschen.Enabled = True
            myeintrag.mywindow.b_AlleLoeschen.Enabled = True
        End If
    End Sub

    Private Sub dialog_eintrag_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The labels copy the grid's header texts, so each box matches its column.
        Label1.Text = mygridview.Columns(0).HeaderText
        SerialNumber1Label.Text = mygridview.Columns(1).HeaderText
        SerialNumber2Label.Text = mygridview.Columns(2).HeaderText
        l_telnr.Text = mygridview.Columns(3).HeaderText
        Label4.Text = mygridview.Columns(4).HeaderText

        b_uebernehmen.Text = set_string(1130, "Übernehmen")

        Me.Text = set_string(1418, "Displayeintrag")

        ' Unlike FormClosed, Load does not check myeintrag for Nothing.
        myeintrag.mywindow.b_bearbeiten.Enabled = False
        myeintrag.mywindow.b_hinzufuegen.Enabled = False
        myeintrag.mywindow.b_Loeschen.Enabled = False
        myeintrag.mywindow.b_AlleLoeschen.Enabled = False

        ApartmentBox.PromptChar = " "c

        ' cb_fbo1100 shows either the phone box or the two serial number boxes, never both.
        PhoneBox.Visible = myeintrag.mywindow.cb_fbo1100.Checked
        l_telnr.Visible = myeintrag.mywindow.cb_fbo1100.Checked

        SerialNumber1Box.Visible = Not myeintrag.mywindow.cb_fbo1100.Checked
        SerialNumber1Label.Visible = Not myeintrag.mywindow.cb_fbo1100.Checked
        SerialNumber2Box.Visible = Not myeintrag.mywindow.cb_fbo1100.Checked
        SerialNumber2Label.Visible = Not myeintrag.mywindow.cb_fbo1100.Checked
    End Sub


    Private Sub b_uebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_uebernehmen.Click
        If SerialNumber1Box.Text = "" Then SerialNumber1Box.Text = "0"
        If SerialNumber2Box.Text = "" Then SerialNumber2Box.Text = "0"
        If ApartmentBox.Text = "" Then ApartmentBox.Text = "0"

        Try
            myeintrag.Name = tb_name.Text
            myeintrag.SN1 = SerialNumber1Box.Text
            myeintrag.SN2 = SerialNumber2Box.Text
            myeintrag.Appartmentnr = ApartmentBox.Text

            mygridview.SelectedRows(0).Cells(0).Value = tb_name.Text
            mygridview.SelectedRows(0).Cells(1).Value = SerialNumber1Box.Text
            mygridview.SelectedRows(0).Cells(2).Value = SerialNumber2Box.Text
            mygridview.SelectedRows(0).Cells(3).Value = myeintrag.TelNr
            mygridview.SelectedRows(0).Cells(4).Value = ApartmentBox.Text
            mygridview.Sort(mygridview.Columns(0), ComponentModel.ListSortDirection.Ascending)

            ' Comparing references after the call shows whether eintrag_hinzufuegen replaced
            ' myeintrag.
            Dim vorher = myeintrag
            myeintrag.mywindow.eintrag_hinzufuegen()

            ' Set only when a new entry was added, so a later Cancel removes that row.
            If myeintrag IsNot vorher Then neweintrag = True
        Catch ex As Exception
            ' Any failure is shown as a message, and focus still returns to the name box.
            MessageBox.Show(ex.Message)
        End Try

        tb_name.Focus()
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on PhoneBox.Leave. The phone text is padded with F's, and the
    ''' ten-character result is split into two five-digit hex halves. For example, "FFFFF12345"
    ''' gives SN1 = 1048575 and SN2 = 74565.
    ''' </summary>
    Private Sub tb_TelNr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PhoneBox.Leave
        Dim mytext As String
        mytext = "FFFFFFFFFF" & PhoneBox.Text
        mytext = Modul_OBDAVIO.Right(mytext, 10)
        ' The serial boxes are written only while the dialog is visible. A non-hex character makes
        ' CInt throw.
        If Me.Visible Then
            SerialNumber1Box.Text = CInt("&H" & mytext.Substring(0, 5))
            SerialNumber2Box.Text = CInt("&H" & mytext.Substring(5, 5))
        End If
    End Sub

    Private Sub tb_name_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_name.TextChanged
        ' A name is required: Apply and OK stay disabled while the name box is empty.
        If tb_name.Text.Length > 0 Then
            b_uebernehmen.Enabled = True
            OK_Button.Enabled = True
        Else
            b_uebernehmen.Enabled = False
            OK_Button.Enabled = False
        End If

    End Sub
End Class
