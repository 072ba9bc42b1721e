' Option Compare Text makes every string comparison here case-insensitive, including the
' header-row check in b_laden_Click. The dialog pastes tab-separated rows from the clipboard into
' gridview_display, and the add buttons turn all rows, or only the selected ones, into
' dialog_ami11110.displayeintrag entries. Each entry is stored in the window held by
' importami11110.myfenster and shown in that window's grid. importami11110 must be assigned before
' the dialog is shown, because Shown and both add buttons read it. fboMode must also be set first,
' since Shown, the paste step and the add step all branch on it.
Option Compare Text

Public Class dialog_clipboard_import
    ''' <summary>
    ''' Supplies the target through myfenster, which the add buttons cast to dialog_ami11110, and
    ''' the device list through myprojekt.geraeteliste, which is read in Shown.
    ''' </summary>
    Public importami11110 As Ami11110Module
    Private selectedAmi11110 As Ami11110Module
    Private selectedAmiWindow As dialog_ami11110
    ''' <summary>
    ''' When True, the grid shows only the name, phone (column 5) and apartment (column 6), and
    ''' pasted rows are read as name, phone, apartment instead of the six-field layout.
    ''' </summary>
    Public fboMode As Boolean = False
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_schliessen.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_clipboard_import_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        For Each ami1 As obdavio_device In importami11110.myprojekt.geraeteliste
            If ami1.GetType Is GetType(Ami11110Module) Then
                Dim ami11110eintrag As Ami11110Module = ami1
            End If
        Next
        ' Earlier pasted rows are removed only here, so repeated clicks on b_laden append to the
        ' grid. Columns 0 and 6 stay visible in both modes.
        gridview_display.Rows.Clear()
        gridview_display.Columns(5).Visible = fboMode
        gridview_display.Columns(1).Visible = Not fboMode
        gridview_display.Columns(2).Visible = Not fboMode
        gridview_display.Columns(3).Visible = Not fboMode
        gridview_display.Columns(4).Visible = Not fboMode
    End Sub

    Private Sub b_laden_Click(sender As Object, e As EventArgs) Handles b_laden.Click
        Dim firstline = True
        ' Splitting on both CR and LF with RemoveEmptyEntries means a CRLF pair produces no blank
        ' record and empty lines are dropped.
        Dim datensaetze() As String = Clipboard.GetText.Split(New Char() {ControlChars.Lf, ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
        For Each zeile In datensaetze
            ' Only spaces are trimmed, so a leading tab keeps an empty first field instead of
            ' shifting the columns left.
            Dim eintrag() As String = zeile.Trim(" "c).Split(ControlChars.Tab)
            ' An empty name becomes Nothing, so Value.ToString throws when that row is imported
            ' and the row is skipped there.
            If eintrag(0) = "" Then eintrag(0) = Nothing
            ' Every record is padded with Nothing or truncated to exactly seven fields, so indexes
            ' 0 to 6 below are always valid.
            If eintrag.Length <> 7 Then
                Array.Resize(eintrag, 7)
            End If
            ' Example in FBO mode: "Mayer<Tab>5551234<Tab>A12" pads to seven fields, then moves
            ' phone 5551234 to index 5 and apartment A12 to index 6, blanking indexes 1 to 4.
            If fboMode Then
                eintrag(5) = eintrag(1)
                eintrag(6) = eintrag(2)
                eintrag(1) = ""
                eintrag(2) = ""
                eintrag(3) = ""
                eintrag(4) = ""
            Else
                ' In the normal layout the apartment arrives at index 5 and moves to index 6.
                ' Whatever was in clipboard field 6 is overwritten, and the phone column is
                ' blanked.
                eintrag(6) = eintrag(5)
                eintrag(5) = ""
            End If

            If firstline Then
                ' The loop runs from Count-1 up to 6, so it adds columns only when the grid has at
                ' most seven columns.
                For i = gridview_display.Columns.Count - 1 To eintrag.Length - 1
                    gridview_display.Columns.Add(String.Format("C{0}", i), i.ToString)
                Next
                firstline = False
                ' A first line whose name equals the localized "Name" caption, compared
                ' case-insensitively, is treated as a header and not added.
                If eintrag(0) = set_string(1411, "Name") Then Continue For
            End If

            gridview_display.Rows.Add(eintrag)
        Next
    End Sub

    Private Sub b_select_ds_add_Click(sender As Object, e As EventArgs) Handles b_select_ds_add.Click
        Dim selectedwindow As dialog_ami11110 = CType(importami11110.myfenster, dialog_ami11110)
        For Each row As DataGridViewRow In gridview_display.SelectedRows
            ' FreePlace is read again for each row because every Add below occupies the slot it
            ' returned.
            Dim freeplace = selectedwindow.FreePlace
            ' A slot above 255 means the target is full. Rows added before this point stay, but
            ' the sort and the Close at the end are skipped.
            If freeplace > 255 Then
                MessageBox.Show(set_string(1413, "Keine weiteren Einträge möglich"))
                Exit Sub
            Else
                Dim neu As dialog_ami11110.displayeintrag
                ' Each slot gets a 32-unit block starting at 512, e.g. slot 3 gives 512 + 3*32 =
                ' 608. Slot 255 gives 8672, which still fits in a Short.
                neu = New dialog_ami11110.displayeintrag(selectedwindow, CType(512 + freeplace * 32, Short))
                neu.Init()
                Try
                    neu.Name = row.Cells(0).Value.ToString
                Catch ex As Exception
                    ' A row whose name cell is Nothing is skipped entirely. The entry built for it
                    ' is never added.
                    Continue For
                End Try
                Try
                    neu.fkt1 = neu.funktionNr(row.Cells(1).Value.ToString)
                Catch ex As Exception
                    ' A missing or unrecognized function text leaves fkt1 at 0, so the Select
                    ' below sets neither SN1 nor SFKT.
                    neu.fkt1 = 0
                End Try
                ' Column 2 holds a serial number when function 1 is chosen and a control function
                ' when function 3 is chosen. For other values it is ignored.
                Select Case neu.fkt1
                    Case 1
                        Try
                            neu.SN1 = row.Cells(2).Value.ToString
                        Catch ex As Exception
                            neu.SN1 = 0
                        End Try
                    Case 3
                        Try
                            neu.SFKT = row.Cells(2).Value.ToString
                        Catch ex As Exception
                            neu.SFKT = 0
                        End Try
                End Select
                Try
                    neu.fkt2 = neu.funktionNr(row.Cells(3).Value.ToString)
                Catch ex As Exception
                    neu.fkt2 = 0
                End Try

                ' The second serial number is read only for function 1. Otherwise SN2 keeps what
                ' Init gave it.
                If neu.fkt2 = 1 Then
                    Try
                        neu.SN2 = row.Cells(4).Value.ToString
                    Catch ex As Exception
                        neu.SN2 = 0
                    End Try
                End If

                ' The phone number is taken only in FBO mode, where the paste step put it in
                ' column 5.
                If fboMode Then
                    Try
                        neu.TelNr = row.Cells(5).Value.ToString
                    Catch ex As Exception
                        neu.TelNr = ""
                    End Try
                End If

                Try
                    neu.Appartmentnr = row.Cells(6).Value.ToString
                Catch ex As Exception
                    neu.Appartmentnr = ""
                End Try
                selectedwindow.myeintraege.Add(neu, freeplace)

                Dim newdisplay As Integer
                ' isloaded is False only while the empty row is appended and is set back to True
                ' before the cells are filled.
                selectedwindow.isloaded = False
                newdisplay = selectedwindow.gridview_display.Rows.Add
                selectedwindow.isloaded = True


                selectedwindow.gridview_display.Rows(newdisplay).Cells(0).Value = neu.Name
                selectedwindow.gridview_display.Rows(newdisplay).Cells(1).Value = selectedwindow.fkt_display_eintrag(neu.fkt1)
                selectedwindow.gridview_display.Rows(newdisplay).Cells(2).Value = neu.SN1
                selectedwindow.gridview_display.Rows(newdisplay).Cells(3).Value = selectedwindow.fkt_display_eintrag(neu.fkt2)
                selectedwindow.gridview_display.Rows(newdisplay).Cells(4).Value = neu.SN2
                selectedwindow.gridview_display.Rows(newdisplay).Cells(5).Value = neu.TelNr
                selectedwindow.gridview_display.Rows(newdisplay).Cells(6).Value = neu.Appartmentnr
                ' Column 7 records the slot number the entry was stored under in myeintraege.
                selectedwindow.gridview_display.Rows(newdisplay).Cells(7).Value = freeplace
                selectedwindow.gridview_display.Rows(newdisplay).Selected = True
                selectedwindow.gridview_display.CurrentCell = selectedwindow.gridview_display.Rows(newdisplay).Cells(0)
            End If
        Next
        ' The target grid is re-sorted by name once, after all rows have been added, and then this
        ' dialog closes.
        selectedwindow.gridview_display.Sort(selectedwindow.gridview_display.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Me.Close()
    End Sub

    Private Sub b_all_ds_add_Click(sender As Object, e As EventArgs) Handles b_all_ds_add.Click
        Dim selectedwindow As dialog_ami11110 = CType(importami11110.myfenster, dialog_ami11110)
        ' The same conversion as the selected-rows import runs here over every row. A row with no
        ' name value is skipped by the Name catch.
        For Each row As DataGridViewRow In gridview_display.Rows
            Dim freeplace = selectedwindow.FreePlace
            If freeplace > 255 Then
                MessageBox.Show(set_string(1413, "Keine weiteren Einträge möglich"))
                Exit Sub
            Else
                Dim neu As dialog_ami11110.displayeintrag
                ' As in the selected-rows import, slot n maps to 512 + n*32, e.g. slot 0 gives
                ' 512.
                neu = New dialog_ami11110.displayeintrag(selectedwindow, CType(512 + freeplace * 32, Short))
                neu.Init()
                Try
                    neu.Name = row.Cells(0).Value.ToString
                Catch ex As Exception
                    Continue For
                End Try
                Try
                    neu.fkt1 = neu.funktionNr(row.Cells(1).Value.ToString)
                Catch ex As Exception
                    neu.fkt1 = 0
                End Try
                ' Column 2 is read as SN1 for function 1 and as SFKT for function 3, with 0 when
                ' the cell is empty.
                Select Case neu.fkt1
                    Case 1
                        Try
                            neu.SN1 = row.Cells(2).Value.ToString
                        Catch ex As Exception
                            neu.SN1 = 0
                        End Try
                    Case 3
                        Try
                            neu.SFKT = row.Cells(2).Value.ToString
                        Catch ex As Exception
                            neu.SFKT = 0
                        End Try
                End Select
                Try
                    neu.fkt2 = neu.funktionNr(row.Cells(3).Value.ToString)
                Catch ex As Exception
                    neu.fkt2 = 0
                End Try

                If neu.fkt2 = 1 Then
                    Try
                        neu.SN2 = row.Cells(4).Value.ToString
                    Catch ex As Exception
                        neu.SN2 = 0
                    End Try
                End If

                If fboMode Then
                    Try
                        neu.TelNr = row.Cells(5).Value.ToString
                    Catch ex As Exception
                        neu.TelNr = ""
                    End Try
                End If

                Try
                    neu.Appartmentnr = row.Cells(6).Value.ToString
                Catch ex As Exception
                    neu.Appartmentnr = ""
                End Try
                ' The entry is stored under the slot number from FreePlace, so the next iteration
                ' receives a different slot.
                selectedwindow.myeintraege.Add(neu, freeplace)

                Dim newdisplay As Integer
                selectedwindow.isloaded = False
                newdisplay = selectedwindow.gridview_display.Rows.Add
                selectedwindow.isloaded = True


                selectedwindow.gridview_display.Rows(newdisplay).Cells(0).Value = neu.Name
                selectedwindow.gridview_display.Rows(newdisplay).Cells(1).Value = selectedwindow.fkt_display_eintrag(neu.fkt1)
                selectedwindow.gridview_display.Rows(newdisplay).Cells(2).Value = neu.SN1
                selectedwindow.gridview_display.Rows(newdisplay).Cells(3).Value = selectedwindow.fkt_display_eintrag(neu.fkt2)
                selectedwindow.gridview_display.Rows(newdisplay).Cells(4).Value = neu.SN2
                selectedwindow.gridview_display.Rows(newdisplay).Cells(5).Value = neu.TelNr
                selectedwindow.gridview_display.Rows(newdisplay).Cells(6).Value = neu.Appartmentnr
                selectedwindow.gridview_display.Rows(newdisplay).Cells(7).Value = freeplace
                selectedwindow.gridview_display.Rows(newdisplay).Selected = True
                selectedwindow.gridview_display.CurrentCell = selectedwindow.gridview_display.Rows(newdisplay).Cells(0)
            End If
        Next
        ' Sorting by name once at the end keeps the newly added entries in name order within the
        ' target grid.
        selectedwindow.gridview_display.Sort(selectedwindow.gridview_display.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Me.Close()
    End Sub

    Private Sub dialog_clipboard_import_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each caption comes from set_string with a numeric text id and a German default text.
        Me.Text = set_string(1473, "Datensätze aus anderen Displaymodulen importieren")
        Me.b_all_ds_add.Text = set_string(1474, "Alle Datensätze importieren")
        Me.b_select_ds_add.Text = set_string(1475, "Markierte Datensätze importieren")
        Me.b_laden.Text = set_string(1598, "Datensätze aus Zwischenablage importieren")
        Me.b_schliessen.Text = set_string(2, "Schließen")
        gridview_display.Columns(0).HeaderText = set_string(1411, "Name")
        gridview_display.Columns(1).HeaderText = set_string(195, "Belegung 1:")
        ' Column 2's header names both meanings because that column holds either a serial number
        ' or a control function, depending on function 1.
        gridview_display.Columns(2).HeaderText = "1. " & set_string(59, "Seriennummer") & "/ " & set_string(52, "Steuerfunktion")
        gridview_display.Columns(3).HeaderText = set_string(212, "Belegung 2:")
        gridview_display.Columns(4).HeaderText = "2. " & set_string(59, "Seriennummer")
        gridview_display.Columns(5).HeaderText = set_string(1251, "Telefonnummer")
        gridview_display.Columns(6).HeaderText = set_string(1412, "Appartmentnummer")
    End Sub
End Class
