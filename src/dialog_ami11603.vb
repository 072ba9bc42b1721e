Option Compare Text

''' <summary>
''' Window of the AMI11603 display module: general settings with the start screen, and its
''' display directory (the same entries as the AMI11110 edits, without the function columns).
''' </summary>
Public Class dialog_ami11603

    ''' <summary>
    ''' Must be set before the form loads, because Load, the handlers and each displayeintrag reach
    ''' the storage through it.
    ''' </summary>
    Public myowner As Ami11603Module
    ''' <summary>
    ''' Keys are looked up as CStr of a slot number, so the free-slot and duplicate tests find an
    ''' entry only when its mykey is that number as text.
    ''' </summary>
    Private myeintraege As New Collection
    ''' <summary>
    ''' Holds the entry dialog opened last; each open replaces it, and eintrag_hinzufuegen refills
    ''' only this one.
    ''' </summary>
    Private eintragfenster As dialog_eintrag

    Private Sub dialog_ami11603_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabAllg.Text = set_string(913, "Allgemein")
        TabEintraege.Text = set_string(1570, "Einträge")
        Label1.Text = set_string(111, "Bezeichnung:")
        Label2.Text = set_string(110, "Bemerkung:")
        l_as.Text = set_string(225, "AS-Adresse")
        cb_startbild.Text = set_string(2007, "Startbildschirm anzeigen")
        b_startbild.Text = set_string(2008, "Startbildschirm")
        cb_fbo1100.Text = set_string(2009, "FBO1100-Modus (Telefonnummern)")
        b_hinzufuegen.Text = set_string(31, "hinzufügen")
        b_bearbeiten.Text = set_string(2005, "Bearbeiten")
        b_Loeschen.Text = set_string(909, "Löschen")
        b_AlleLoeschen.Text = set_string(2006, "Alle löschen")
        gridview_display.Columns(0).HeaderText = set_string(1411, "Name")
        gridview_display.Columns(1).HeaderText = "1. " & set_string(59, "Seriennummer")
        gridview_display.Columns(2).HeaderText = "2. " & set_string(59, "Seriennummer")
        gridview_display.Columns(3).HeaderText = set_string(1251, "Telefonnummer")
        gridview_display.Columns(4).HeaderText = set_string(1412, "Appartmentnummer")
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        Dim status As Char = myowner.o_stoarage.Status
        ' This pairs with the end of Load, which clears resistent and puts back the Status read
        ' here, so loading leaves the storage Status unchanged.
        myowner.o_stoarage.resistent = True
        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung
        cbox_as.init(0, 63)
        cbox_as.load_my_address(0, &H70, myowner.o_stoarage)
        ' Setting Checked from storage raises CheckedChanged, which writes the same bit back while
        ' resistent is set.
        cb_startbild.Checked = myowner.o_stoarage.get_bit(0, "3", 2)
        ' Walks all 256 directory positions. A number of 255 or more is skipped, and a slot listed
        ' twice gets only one row. The record of slot nr starts at 512 + 32 × nr, so slot 3 starts
        ' at 608.
        For i As Integer = 0 To 255
            Dim nr As Integer = dialog_ami11110.eintragsnummer(myowner.o_stoarage, i)
            If nr < 255 AndAlso Not myeintraege.Contains(CStr(nr)) Then
                Dim eintrag As New displayeintrag(Me, CShort(512 + nr * 32))
                myeintraege.Add(eintrag, eintrag.mykey)
                zeile_schreiben(gridview_display.Rows(gridview_display.Rows.Add()), eintrag)
            End If
        Next
        ' cb_fbo1100 is not read from storage, so calling its handler once applies the box's
        ' initial state to the columns.
        cb_fbo1100_CheckedChanged(cb_fbo1100, EventArgs.Empty)
        myowner.o_stoarage.resistent = False
        myowner.o_stoarage.Status = status
    End Sub

    Private Sub dialog_ami11603_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub cb_startbild_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_startbild.CheckedChanged
        myowner.o_stoarage.set_bit(0, "3", 2, cb_startbild.Checked)
    End Sub

    Private Sub b_startbild_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_startbild.Click
        Dim bild As New dialog_startbildschirm
        bild.myeeprom = myowner.o_stoarage
        bild.Show(Me)
    End Sub

    Private Sub cb_fbo1100_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_fbo1100.CheckedChanged
        ' FBO1100 mode shows the phone number in place of the two serial numbers; the name,
        ' apartment and key columns are left as they are.
        gridview_display.Columns(3).Visible = cb_fbo1100.Checked
        gridview_display.Columns(1).Visible = Not cb_fbo1100.Checked
        gridview_display.Columns(2).Visible = Not cb_fbo1100.Checked
    End Sub

    Private Sub zeile_schreiben(ByVal zeile As DataGridViewRow, ByVal eintrag As displayeintrag)
        zeile.Cells(0).Value = eintrag.Name
        zeile.Cells(1).Value = eintrag.SN1
        zeile.Cells(2).Value = eintrag.SN2
        zeile.Cells(3).Value = eintrag.TelNr
        zeile.Cells(4).Value = eintrag.Appartmentnr
        ' Column 5 holds the key that editing and deleting use to find the entry in myeintraege,
        ' and verzeichnis_schreiben is given it as its key column.
        zeile.Cells(5).Value = eintrag.mykey
    End Sub

    ' The entry dialog sorts the grid after every change.
    Private Sub gridview_display_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridview_display.Sorted
        ' Each sort passes the grid in its new row order to verzeichnis_schreiben, which also runs
        ' after every removal.
        dialog_ami11110.verzeichnis_schreiben(myowner.o_stoarage, gridview_display, 5)
    End Sub

    Private Function neuer_eintrag() As displayeintrag
        ' Returns the lowest slot number not yet used as a key. 256 is in the range so that First
        ' always finds an element, and it means all slots are taken. With keys 0, 1 and 3 taken,
        ' it returns 2.
        Dim platz As Integer = Enumerable.Range(0, 257).First(Function(i) i = 256 OrElse Not myeintraege.Contains(CStr(i)))
        If platz > 255 Then
            MessageBox.Show(set_string(1413, "Keine weiteren Einträge möglich"))
            Return Nothing
        End If
        ' For example, the record of slot 2 starts at 512 + 2 × 32 = 576.
        Dim eintrag As New displayeintrag(Me, CShort(512 + platz * 32))
        ' Remove also calls Init on a deleted slot, so a new entry starts from the same state.
        eintrag.Init()
        myeintraege.Add(eintrag, eintrag.mykey)
        Dim zeile As DataGridViewRow = gridview_display.Rows(gridview_display.Rows.Add())
        zeile_schreiben(zeile, eintrag)
        ' Makes the new row the only selected row and the current cell, so Bearbeiten, which takes
        ' the first selected row, edits it.
        gridview_display.ClearSelection()
        zeile.Selected = True
        gridview_display.CurrentCell = zeile.Cells(0)
        Return eintrag
    End Function

    ''' <summary>The entry dialog fills none of its boxes itself.</summary>
    Private Sub eintragfenster_fuellen(ByVal eintrag As displayeintrag)
        ' Sets the entry first, then copies each field into its box; the serial numbers go in as
        ' text through CStr.
        eintragfenster.myeintrag = eintrag
        eintragfenster.tb_name.Text = eintrag.Name
        eintragfenster.SerialNumber1Box.Text = CStr(eintrag.SN1)
        eintragfenster.SerialNumber2Box.Text = CStr(eintrag.SN2)
        eintragfenster.ApartmentBox.Text = eintrag.Appartmentnr
        eintragfenster.PhoneBox.Text = eintrag.TelNr
    End Sub

    Private Sub eintragfenster_oeffnen(ByVal eintrag As displayeintrag, ByVal neu As Boolean)
        ' Creates a new dialog each time; the reference to any earlier one is dropped, not closed.
        eintragfenster = New dialog_eintrag
        eintragfenster.mygridview = gridview_display
        eintragfenster.neweintrag = neu
        eintragfenster_fuellen(eintrag)
        eintragfenster.Show(Me)
    End Sub

    Private Sub b_hinzufuegen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_hinzufuegen.Click
        Dim eintrag As displayeintrag = neuer_eintrag()
        If eintrag IsNot Nothing Then eintragfenster_oeffnen(eintrag, True)
    End Sub

    ''' <summary>Called by the entry dialog's Übernehmen: the next new entry, while the dialog stays open.</summary>
    Public Sub eintrag_hinzufuegen()
        Dim eintrag As displayeintrag = neuer_eintrag()
        ' When all slots are taken, neuer_eintrag shows its message and returns Nothing, and the
        ' open dialog keeps its current entry.
        If eintrag IsNot Nothing Then eintragfenster_fuellen(eintrag)
    End Sub

    Private Sub b_bearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_bearbeiten.Click, gridview_display.CellDoubleClick
        ' Also runs on a cell double-click; with no row selected there is nothing to edit.
        If gridview_display.SelectedRows.Count = 0 Then Exit Sub
        eintragfenster_oeffnen(myeintraege(gridview_display.SelectedRows(0).Cells(5).Value.ToString), False)
    End Sub

    Private Sub b_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_Loeschen.Click, b_AlleLoeschen.Click
        ' Alle löschen passes every row and Löschen only the selected ones; the CType gives both
        ' If branches the common type IEnumerable.
        dialog_ami11110.eintraege_loeschen(If(sender Is b_AlleLoeschen, CType(gridview_display.Rows, IEnumerable), gridview_display.SelectedRows), myeintraege, 5)
    End Sub

    ''' <summary>An entry of the module's own directory, stored as dialog_ami11110.displayeintrag describes.</summary>
    Public Class displayeintrag
        Inherits dialog_ami11110.displayeintrag
        ''' <summary>
        ''' Shadows the base field with this window's type, so Remove can reach myeintraege and
        ''' gridview_display.
        ''' </summary>
        Public Shadows mywindow As dialog_ami11603

        Public Sub New(ByVal window As dialog_ami11603, ByVal address As Short)
            MyBase.New(window.myowner.o_stoarage, address)
            mywindow = window
        End Sub

        Public Overrides Sub Remove(ByVal row As DataGridViewRow)
            ' Resets the record, drops the entry and its row, then rewrites the directory from the
            ' rows that remain, which no longer include the removed one.
            Init()
            mywindow.myeintraege.Remove(mykey)
            mywindow.gridview_display.Rows.Remove(row)
            dialog_ami11110.verzeichnis_schreiben(speicher, mywindow.gridview_display, 5)
        End Sub
    End Class
End Class
