''' <summary>
''' A dialog that copies display entries from one Ami11110Module's display window into the window of
''' importami11110. When shown, it lists in a combo box each Ami11110Module in the target project's
''' device list that has a display module. b_laden fills the local grid from the chosen module's
''' window and stores that window and its fbo checkbox state in fields. The two add buttons then
''' build new entries at free places in the target window and append matching rows to its grid, so
''' they move data only after b_laden has filled the grid.
''' </summary>
Public Class dialog_import_ds

    ''' <summary>
    ''' Target module, which the caller must set before the dialog is shown: Shown reads its
    ''' project's device list, and both add buttons write into its myfenster window.
    ''' </summary>
    Public importami11110 As Ami11110Module

    ''' <summary>
    ''' The source module and window are set only by b_laden, and both add buttons use them to look
    ''' up entries by key.
    ''' </summary>
    Dim selectedAmi11110 As Ami11110Module
    Dim selectedAmiWindow As dialog_ami11110
    Dim fboMode As Boolean = False

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_schliessen.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the combo box on every showing, so modules added to the project since the last
    ''' showing appear.
    ''' </summary>
    Private Sub dialog_import_ds_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim myponteriami11110 As obdavio_device

        cbox_ami11110.Items.Clear()
        For Each myponteriami11110 In importami11110.myprojekt.geraeteliste
            ' The exact type comparison skips any subclass of Ami11110Module, and importami11110
            ' itself is not excluded, so it can appear in the list.
            If myponteriami11110.GetType Is GetType(Ami11110Module) Then
                Dim myami11110 As Ami11110Module
                myami11110 = myponteriami11110
                If myami11110.mydisplaymodul IsNot Nothing Then
                    cbox_ami11110.Items.Add(myami11110)
                End If
            End If
        Next
        ' Preselects the first module; with an empty list SelectedItem stays Nothing and b_laden
        ' returns at once.
        If cbox_ami11110.Items.Count > 0 Then cbox_ami11110.SelectedIndex = 0

        gridview_display.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Loads the chosen module's entries into the local grid and decides which columns the grid
    ''' shows.
    ''' </summary>
    Private Sub b_laden_Click(sender As Object, e As EventArgs) Handles b_laden.Click
        Dim counter As Int16
        selectedAmi11110 = cbox_ami11110.SelectedItem
        If selectedAmi11110 Is Nothing Then Exit Sub

        ' If the source window is not open, it is opened and its TabDisplayDB tab-enter handler
        ' runs before myeintraege is read; the target window is then displayed again afterwards.
        If Not selectedAmi11110.is_visible Then
            selectedAmi11110.display(selectedAmi11110.myprojekt)
            CType(selectedAmi11110.myfenster, dialog_ami11110).TabDisplayAllg_Enter(CType(selectedAmi11110.myfenster, dialog_ami11110).TabDisplayDB, EventArgs.Empty)

            importami11110.display(importami11110.myprojekt)
        End If

        selectedAmiWindow = selectedAmi11110.myfenster
        ' fboMode chooses the visible columns here, and in b_all_ds_add it forces both functions
        ' of every imported entry to 1.
        fboMode = selectedAmiWindow.cb_fbo1100.Checked

        gridview_display.Rows.Clear()
        For Each element In selectedAmiWindow.myeintraege
            Dim RowNum As Integer
            Dim myeintrag As dialog_ami11110.displayeintrag
            myeintrag = element

            RowNum = gridview_display.Rows.Add()
            gridview_display.Rows(RowNum).Cells(0).Value = myeintrag.Name
            gridview_display.Rows(RowNum).Cells(1).Value = selectedAmiWindow.fkt_display_eintrag(myeintrag.fkt1)
            gridview_display.Rows(RowNum).Cells(2).Value = myeintrag.SN1
            gridview_display.Rows(RowNum).Cells(3).Value = selectedAmiWindow.fkt_display_eintrag(myeintrag.fkt2)
            gridview_display.Rows(RowNum).Cells(4).Value = myeintrag.SN2
            gridview_display.Rows(RowNum).Cells(5).Value = myeintrag.TelNr
            gridview_display.Rows(RowNum).Cells(6).Value = myeintrag.Appartmentnr
            ' Column 7 keeps the source key, which is how the add buttons find the entry again
            ' after sorting has changed the row order.
            gridview_display.Rows(RowNum).Cells(7).Value = myeintrag.mykey
            counter += 1
        Next

        gridview_display.Sort(gridview_display.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        ' In fbo mode only the phone column is shown, and the function and serial columns are
        ' hidden; otherwise it is the reverse.
        gridview_display.Columns(5).Visible = fboMode
        gridview_display.Columns(1).Visible = Not fboMode
        gridview_display.Columns(2).Visible = Not fboMode
        gridview_display.Columns(3).Visible = Not fboMode
        gridview_display.Columns(4).Visible = Not fboMode
    End Sub

    ''' <summary>
    ''' Imports only the selected grid rows into the target window, then closes the dialog.
    ''' </summary>
    Private Sub b_select_ds_add_Click(sender As Object, e As EventArgs) Handles b_select_ds_add.Click
        Dim zieldisplaymodul As dialog_ami11110
        Dim sourcekey As String
        Dim myzieleintrag, mysourceeintrag As dialog_ami11110.displayeintrag

        Dim id As Short

        zieldisplaymodul = importami11110.myfenster

        For Each myrow As DataGridViewRow In gridview_display.SelectedRows

            ' The key cell is turned into a string because myeintraege is indexed by the mykey
            ' value written in b_laden.
            sourcekey = myrow.Cells(7).Value.ToString
            mysourceeintrag = selectedAmiWindow.myeintraege(sourcekey)

            ' A FreePlace above 255 means no slot is left: the handler stops with a message,
            ' entries added in earlier passes stay, and the dialog stays open because Me.Close is
            ' skipped.
            id = zieldisplaymodul.FreePlace
            If id > 255 Then
                MessageBox.Show(set_string(1413, "Keine weiteren Einträge möglich"))
                Exit Sub
            End If

            ' The second argument is derived from the slot, for example id 3 gives 3 * 32 + &H200
            ' = 608; the largest id, 255, gives 8672, which still fits in a Short.
            myzieleintrag = New dialog_ami11110.displayeintrag(zieldisplaymodul, (id * 32) + &H200)
            myzieleintrag.Init()

            myzieleintrag.Name = mysourceeintrag.Name
            myzieleintrag.fkt1 = mysourceeintrag.fkt1
            ' Function 1 copies the first serial number and function 3 copies SFKT; for any other
            ' value neither is copied, and TelNr and Appartmentnr keep the values Init left.
            Select Case myzieleintrag.fkt1
                Case 1
                    myzieleintrag.SN1 = mysourceeintrag.SN1
                Case 3
                    myzieleintrag.SFKT = mysourceeintrag.SFKT
            End Select
            myzieleintrag.fkt2 = mysourceeintrag.fkt2
            If myzieleintrag.fkt2 = 1 Then
                myzieleintrag.SN2 = mysourceeintrag.SN2
            End If
            ' The entry is keyed by id, and the same id goes into column 7 of the new target row.
            zieldisplaymodul.myeintraege.Add(myzieleintrag, id)


            Dim myGridviewIndex As Integer
            zieldisplaymodul.isloaded = False   'Damit textbox1_TextChanged nicht ausgelöst wird
            myGridviewIndex = zieldisplaymodul.gridview_display.Rows.Add
            zieldisplaymodul.isloaded = True

            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(0).Value = myzieleintrag.Name
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(1).Value = zieldisplaymodul.fkt_display_eintrag(myzieleintrag.fkt1)
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(2).Value = myzieleintrag.SN1
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(3).Value = zieldisplaymodul.fkt_display_eintrag(myzieleintrag.fkt2)
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(4).Value = myzieleintrag.SN2
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(5).Value = myzieleintrag.TelNr
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(6).Value = myzieleintrag.Appartmentnr
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(7).Value = id

            ' Each new row is selected and made current in turn, so after the loop the last
            ' imported entry holds the current cell.
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Selected = True
            zieldisplaymodul.gridview_display.CurrentCell = zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(0)
        Next

        ' The target grid is sorted by name once, after all rows are added, so the new rows fall
        ' into place among the existing ones.
        zieldisplaymodul.gridview_display.Sort(zieldisplaymodul.gridview_display.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        ' Closing without setting DialogResult leaves the result as Cancel, the same as the close
        ' button.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Imports every row of the local grid, whether selected or not, and also copies Appartmentnr.
    ''' </summary>
    Private Sub b_all_ds_add_Click(sender As Object, e As EventArgs) Handles b_all_ds_add.Click
        Dim zieldisplaymodul As dialog_ami11110
        Dim sourcekey As String
        Dim myzieleintrag, mysourceeintrag As dialog_ami11110.displayeintrag

        Dim id As Short

        zieldisplaymodul = importami11110.myfenster

        For Each myrow As DataGridViewRow In gridview_display.Rows

            sourcekey = myrow.Cells(7).Value.ToString
            mysourceeintrag = selectedAmiWindow.myeintraege(sourcekey)

            id = zieldisplaymodul.FreePlace
            If id > 255 Then
                MessageBox.Show(set_string(1413, "Keine weiteren Einträge möglich"))
                Exit Sub
            End If

            myzieleintrag = New dialog_ami11110.displayeintrag(zieldisplaymodul, (id * 32) + &H200)
            myzieleintrag.Init()
            If fboMode Then
                myzieleintrag.fkt1 = 1
                myzieleintrag.fkt2 = 1
            End If

            myzieleintrag.Name = mysourceeintrag.Name
            myzieleintrag.Appartmentnr = mysourceeintrag.Appartmentnr
            myzieleintrag.fkt1 = mysourceeintrag.fkt1
            myzieleintrag.fkt2 = mysourceeintrag.fkt2
            ' In fbo mode both functions become 1 after copying, so SN1 and SN2 are always copied;
            ' for example, a source entry with fkt1 = 3 gets its SN1 copied instead of SFKT.
            If fboMode Then
                myzieleintrag.fkt1 = 1
                myzieleintrag.fkt2 = 1
            End If
            Select Case myzieleintrag.fkt1
                Case 1
                    myzieleintrag.SN1 = mysourceeintrag.SN1
                Case 3
                    myzieleintrag.SFKT = mysourceeintrag.SFKT
            End Select
            If myzieleintrag.fkt2 = 1 Then
                myzieleintrag.SN2 = mysourceeintrag.SN2
            End If
            zieldisplaymodul.myeintraege.Add(myzieleintrag, id)

            Dim myGridviewIndex As Integer
            zieldisplaymodul.isloaded = False   'Damit textbox1_TextChanged nicht ausgelöst wird
            myGridviewIndex = zieldisplaymodul.gridview_display.Rows.Add
            zieldisplaymodul.isloaded = True

            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(0).Value = myzieleintrag.Name
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(1).Value = zieldisplaymodul.fkt_display_eintrag(myzieleintrag.fkt1)
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(2).Value = myzieleintrag.SN1
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(3).Value = zieldisplaymodul.fkt_display_eintrag(myzieleintrag.fkt2)
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(4).Value = myzieleintrag.SN2
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(5).Value = myzieleintrag.TelNr
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(6).Value = myzieleintrag.Appartmentnr
            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(7).Value = id

            zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Selected = True
            zieldisplaymodul.gridview_display.CurrentCell = zieldisplaymodul.gridview_display.Rows(myGridviewIndex).Cells(0)

        Next

        zieldisplaymodul.gridview_display.Sort(zieldisplaymodul.gridview_display.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        Me.Close()
    End Sub

    ''' <summary>
    ''' Each caption and header comes from set_string, given a text number and a German fallback;
    ''' column 7, the key column, keeps its designer header.
    ''' </summary>
    Private Sub dialog_import_ds_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Text = set_string(1473, "Datensätze aus anderen Displaymodulen importieren")
        b_all_ds_add.Text = set_string(1474, "Alle Datensätze importieren")
        b_select_ds_add.Text = set_string(1475, "Markierte Datensätze importieren")
        b_laden.Text = set_string(1476, "Datensätze laden")
        b_schliessen.Text = set_string(2, "Schließen")

        gridview_display.Columns(0).HeaderText = set_string(1411, "Name")
        gridview_display.Columns(1).HeaderText = set_string(195, "Belegung 1:")
        gridview_display.Columns(2).HeaderText = "1. " & set_string(59, "Seriennummer") & "/ " & set_string(52, "Steuerfunktion")
        gridview_display.Columns(3).HeaderText = set_string(212, "Belegung 2:")
        gridview_display.Columns(4).HeaderText = "2. " & set_string(59, "Seriennummer")
        gridview_display.Columns(5).HeaderText = set_string(1251, "Telefonnummer")
        gridview_display.Columns(6).HeaderText = set_string(1412, "Appartmentnummer")
    End Sub
End Class
