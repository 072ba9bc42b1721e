Option Compare Text

''' <summary>
''' Window of the AMI11110 station: general settings, the module list, the station layout of
''' AmiLayoutModul cells and the display directory kept in the AMI11603 display module.
''' </summary>
Public Class dialog_ami11110

    Public myowner As Ami11110Module
    Public myeintraege As New Collection
    ''' <summary>False only while a caller adds an empty grid row; the window itself never waits on it.</summary>
    Public isloaded As Boolean = True

    Private zellen As New List(Of AmiLayoutModul)
    Private eintragfenster As dialog_eintrag_ami11110

#Region "Allgemein"
    Private Sub dialog_ami11110_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabAllg.Text = set_string(913, "Allgemein")
        TabModule.Text = set_string(2000, "Module")
        TabLayout.Text = set_string(2001, "Stationslayout")
        TabDisplayAllg.Text = set_string(2002, "Display")
        TabDisplayDB.Text = set_string(1570, "Einträge")
        Label1.Text = set_string(111, "Bezeichnung:")
        Label2.Text = set_string(110, "Bemerkung:")
        l_as.Text = set_string(225, "AS-Adresse")
        l_spalten.Text = set_string(2003, "Spalten:")
        l_zeilen.Text = set_string(2004, "Zeilen:")
        b_modul_hinzufuegen.Text = set_string(31, "hinzufügen")
        b_modul_loeschen.Text = set_string(32, "löschen")
        b_hinzufuegen.Text = set_string(31, "hinzufügen")
        b_bearbeiten.Text = set_string(2005, "Bearbeiten")
        b_Loeschen.Text = set_string(909, "Löschen")
        b_AlleLoeschen.Text = set_string(2006, "Alle löschen")
        b_import.Text = set_string(1473, "Datensätze aus anderen Displaymodulen importieren")
        b_clipboard.Text = set_string(1598, "Datensätze aus Zwischenablage importieren")
        cb_startbild.Text = set_string(2007, "Startbildschirm anzeigen")
        b_startbild.Text = set_string(2008, "Startbildschirm")
        cb_fbo1100.Text = set_string(2009, "FBO1100-Modus (Telefonnummern)")
        l_kein_display.Text = set_string(2010, "Kein Displaymodul AMI11603 angemeldet")
        gridview_display.Columns(0).HeaderText = set_string(1411, "Name")
        gridview_display.Columns(1).HeaderText = set_string(195, "Belegung 1:")
        gridview_display.Columns(2).HeaderText = "1. " & set_string(59, "Seriennummer") & "/ " & set_string(52, "Steuerfunktion")
        gridview_display.Columns(3).HeaderText = set_string(212, "Belegung 2:")
        gridview_display.Columns(4).HeaderText = "2. " & set_string(59, "Seriennummer")
        gridview_display.Columns(5).HeaderText = set_string(1251, "Telefonnummer")
        gridview_display.Columns(6).HeaderText = set_string(1412, "Appartmentnummer")
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        Dim status As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True
        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung
        cbox_as.Items.Clear()
        For i As Integer = 0 To 63
            cbox_as.Items.Add(i)
        Next
        If myowner.AsAddressBits < 64 Then cbox_as.SelectedIndex = myowner.AsAddressBits
        cbox_spalten.init(1, 16)
        cbox_spalten.load_my_address(1, 1, myowner.o_stoarage)
        cbox_zeilen.init(1, 16)
        cbox_zeilen.load_my_address(1, 2, myowner.o_stoarage)

        ' The module items are kept in the project; the window reference is not saved with them.
        For Each item As modulitem In myowner.mymoduls
            item.mywindow = Me
            ListBox1.Items.Add(item)
        Next
        For Each kind As obdavio_erweiterung In myowner.childs
            If TypeOf kind Is asi31000 Then ListBox1.Items.Add(New modulitem(kind.serialnumber, "1", Me, False, kind))
        Next
        layout_zeichnen()
        display_zeigen()
        myowner.o_stoarage.resistent = False
        myowner.o_stoarage.Status = status
    End Sub

    Private Sub dialog_ami11110_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub cbox_as_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_as.SelectedIndexChanged
        myowner.o_stoarage.set_bits(0, "0", 6, Dec2Bin(cbox_as.SelectedIndex), 7)
        myowner.as_address = CByte(cbox_as.SelectedIndex)
    End Sub

    Private Sub cbox_groesse_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_spalten.SelectedIndexChanged, cbox_zeilen.SelectedIndexChanged
        If Visible Then layout_zeichnen()
    End Sub
#End Region

#Region "Module und Layout"
    Private Sub b_modul_hinzufuegen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_modul_hinzufuegen.Click
        Dim hinzufuegen As New dialog_add_amiModul
        hinzufuegen.mywindow = Me
        AddHandler hinzufuegen.FormClosed, AddressOf module_uebernehmen
        hinzufuegen.Show(Me)
    End Sub

    ''' <summary>The add dialog only fills ListBox1; the station takes over the new AMI modules when it closes.</summary>
    Private Sub module_uebernehmen(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        For Each item As modulitem In ListBox1.Items
            If item.isAmiModul AndAlso Not myowner.mymoduls.Contains(item.mydevice.serialnumber) Then
                myowner.mymoduls.Add(item, item.mydevice.serialnumber)
                item.mydevice.myBaseModul = CInt(myowner.serialnumber)
                If TypeOf item.mydevice Is Ami11603Module Then
                    myowner.mydisplaymodul = item.mydevice
                    myowner.mydisplaymodul.OBDAVIOBusBetrieb = False
                End If
            End If
        Next
        layout_zeichnen()
        display_zeigen()
        form_main.UpdateTree(False)
    End Sub

    Private Sub b_modul_loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_modul_loeschen.Click
        Dim item As modulitem = ListBox1.SelectedItem
        If item Is Nothing Then Exit Sub
        Dim sn As String = item.mydevice.serialnumber
        tasten_freigeben(CInt(sn))
        If item.isAmiModul Then
            myowner.deregisterModul(CInt(sn))
            myowner.mymoduls.Remove(sn)
            item.mydevice.myBaseModul = 0
            If item.mydevice Is myowner.mydisplaymodul Then
                myowner.mydisplaymodul.OBDAVIOBusBetrieb = True
                myowner.mydisplaymodul = Nothing
            End If
        Else
            myowner.childs.Remove(sn)
        End If
        ListBox1.Items.Remove(item)
        layout_zeichnen()
        display_zeigen()
        form_main.UpdateTree(False)
    End Sub

    ''' <summary>One AmiLayoutModul a grid cell; cells count from 1, as module positions do.</summary>
    Private Sub layout_zeichnen()
        For Each zelle As AmiLayoutModul In zellen
            zelle.Dispose()
        Next
        zellen.Clear()
        Dim spalten As Integer = Math.Min(CInt(myowner.as_x_size), 16)
        Dim zeilen As Integer = Math.Min(CInt(myowner.as_y_size), 16)
        For y As Int16 = 1 To zeilen
            For x As Int16 = 1 To spalten
                Dim zelle As New AmiLayoutModul(Me)
                zelle.indexX = x
                zelle.indexY = y
                zelle.Location = New Point((x - 1) * zelle.Width, (y - 1) * zelle.Height)
                zellen.Add(zelle)
                Panel1.Controls.Add(zelle)
                ' The constructor filled the combo before the cell knew its place.
                zelle.refreshCombobox()
            Next
        Next
    End Sub

    ''' <summary>A module or the station stands in one cell only; other cells showing it go back to Frei.</summary>
    Public Sub deselectModul(ByVal m As modulitem, ByVal cell As AmiLayoutModul)
        For Each zelle As AmiLayoutModul In zellen
            If zelle IsNot cell AndAlso zelle.ComboBox1.SelectedItem IsNot Nothing AndAlso zelle.ComboBox1.SelectedItem.ToString = m.ToString Then
                zelle.ComboBox1.SelectedIndex = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Calls the action for each 16-byte key slot: page 15 bytes 0-31 map pages 16-31 and bytes
    ''' 128-159 pages 64-79, one bit a slot, a cleared bit meaning the slot is used.
    ''' </summary>
    Private Sub alle_slots(ByVal aktion As Action(Of Integer, Integer, Integer, Integer))
        For Each j As Integer In Enumerable.Range(0, 32).Concat(Enumerable.Range(128, 32))
            For k As Integer = 0 To 7
                aktion(If(j < 128, 16, 64) + (j Mod 128) \ 2, (j Mod 2) * 128 + k * 16, j, k)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Gives a module count key slots in the AMI11110 key database. A slot carries the module's
    ''' serial number in bytes 1-3 (as the module table on page 1) and the key index in byte 4;
    ''' an ASI31000 gets the place of each of its 32 keys in adressen.
    ''' </summary>
    Public Sub findPlaceInDB(ByVal a As Integer, ByVal count As Integer, ByVal serial As Integer)
        Dim asi As asi31000 = Nothing
        If myowner.childs.Contains(CStr(serial)) Then asi = TryCast(myowner.childs(CStr(serial)), asi31000)
        Dim vorhanden As Integer = 0
        With myowner.o_stoarage
            alle_slots(Sub(seite, b, j, k)
                           If Not .get_bit(15, CStr(j), k) AndAlso Bin2Dec(.get_bits(seite, b + 1, 7, 24)) = serial Then vorhanden += 1
                       End Sub)
            ' Called twice for one AMI1091x by the add dialog: a module keeps the slots it has.
            If vorhanden > 0 Then Exit Sub
            Dim taste As Integer = 0
            alle_slots(Sub(seite, b, j, k)
                           If taste < count AndAlso .get_bit(15, CStr(j), k) Then
                               .set_bit(15, CStr(j), k, False)
                               .set_bits(seite, b + 1, 7, Dec2Bin(serial), 24)
                               ' Key i of an n-key module is drawn at place 4 - n + i of the layout cell.
                               .set_byte(seite, b + 4, If(asi Is Nothing, 4 - count + taste, taste), True)
                               ' A new key is a light key without second function, as W2StationConfig.standard sets them.
                               For m As Integer = 5 To 10
                                   .set_byte(seite, b + m, 255, True)
                               Next
                               .set_bits(seite, b + 5, 7, "0001", 4)
                               If asi IsNot Nothing Then
                                   asi.adressen(taste, 0) = seite
                                   asi.adressen(taste, 1) = b
                               End If
                               taste += 1
                           End If
                       End Sub)
            If taste < count Then MessageBox.Show(set_string(1413, "Keine weiteren Einträge möglich"))
        End With
    End Sub

    Private Sub tasten_freigeben(ByVal serial As Integer)
        With myowner.o_stoarage
            alle_slots(Sub(seite, b, j, k)
                           If Not .get_bit(15, CStr(j), k) AndAlso Bin2Dec(.get_bits(seite, b + 1, 7, 24)) = serial Then
                               For m As Integer = 0 To 15
                                   .set_byte(seite, b + m, 255, True)
                               Next
                               .set_bit(15, CStr(j), k, True)
                           End If
                       End Sub)
        End With
    End Sub

    ''' <summary>
    ''' One entry of the module list. Kept in Ami11110Module.mymoduls and saved with the project;
    ''' the window reference is not saved.
    ''' </summary>
    <Serializable()> Public Class modulitem
        Public isAmiModul As Boolean
        Public mydevice As Object
        Public indexX, indexY As Int16
        Public iByte(3), iSide(3) As Int16
        <NonSerialized()> Public mywindow As dialog_ami11110

        Public Sub New(ByVal serial As String, ByVal x As String, ByVal window As dialog_ami11110, ByVal l_isAmiModul As Boolean, ByVal device As obdavio_device)
            mywindow = window
            isAmiModul = l_isAmiModul
            If device Is Nothing Then device = window.myowner.myprojekt.geraeteliste(serial)
            mydevice = device
            ' A new module stands at x only, outside the layout, so that no cell takes it yet.
            indexX = CShort(x)
            ' Only bell-key modules show keys in the layout.
            If Not TypeOf device Is BellKeyModule Then Exit Sub
            With window.myowner.o_stoarage
                window.alle_slots(Sub(seite, b, j, k)
                                      Dim i As Integer = .get_byte(seite, b + 4)
                                      If Not .get_bit(15, CStr(j), k) AndAlso i < 4 AndAlso Bin2Dec(.get_bits(seite, b + 1, 7, 24)) = CInt(serial) Then
                                          iByte(i) = b
                                          iSide(i) = seite
                                      End If
                                  End Sub)
            End With
        End Sub

        Public Overrides Function ToString() As String
            Return mydevice.s_name & mydevice.serialnumber
        End Function
    End Class
#End Region

#Region "Display"
    ''' <summary>Shows the display tabs only while a display module belongs to the station.</summary>
    Private Sub display_zeigen()
        Dim mit_display As Boolean = myowner.mydisplaymodul IsNot Nothing
        l_kein_display.Visible = Not mit_display
        For Each c As Control In TabDisplayAllg.Controls
            If c IsNot l_kein_display Then c.Enabled = mit_display
        Next
        TabDisplayDB.Enabled = mit_display
        If mit_display Then
            cb_startbild.Checked = myowner.mydisplaymodul.o_stoarage.get_bit(0, "3", 2)
            TabDisplayAllg_Enter(TabDisplayDB, EventArgs.Empty)
        Else
            gridview_display.Rows.Clear()
            myeintraege.Clear()
        End If
    End Sub

    Private Sub cb_startbild_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_startbild.CheckedChanged
        If myowner.mydisplaymodul IsNot Nothing Then myowner.mydisplaymodul.o_stoarage.set_bit(0, "3", 2, cb_startbild.Checked)
    End Sub

    Private Sub b_startbild_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_startbild.Click
        Dim bild As New dialog_startbildschirm
        bild.myeeprom = myowner.mydisplaymodul.o_stoarage
        bild.Show(Me)
    End Sub

    Private Sub cb_fbo1100_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_fbo1100.CheckedChanged
        gridview_display.Columns(5).Visible = cb_fbo1100.Checked
        For i As Integer = 1 To 4
            gridview_display.Columns(i).Visible = Not cb_fbo1100.Checked
        Next
    End Sub

    ''' <summary>Texts of the entry functions 0-4; function 2 of an entry uses only 0 and 1.</summary>
    Public Function fkt_display_eintrag(ByVal f As Integer) As String
        Select Case f
            Case 1 : Return set_string(57, "Türruf")
            Case 2 : Return set_string(196, "Licht")
            Case 3 : Return set_string(52, "Steuerfunktion")
            Case 4 : Return set_string(1025, "Türöffner")
            Case Else : Return set_string(213, "keine Funktion")
        End Select
    End Function

    ''' <summary>The first display slot (0-255) without an entry; 256 when all are taken.</summary>
    Public Function FreePlace() As Short
        For i As Short = 0 To 255
            If Not myeintraege.Contains(CStr(i)) Then Return i
        Next
        Return 256
    End Function

    ''' <summary>Reads the display directory of the display module into myeintraege and the grid, afresh on every call.</summary>
    Public Sub TabDisplayAllg_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabDisplayAllg.Enter, TabDisplayDB.Enter
        If myowner.mydisplaymodul Is Nothing Then Exit Sub
        myeintraege.Clear()
        gridview_display.Rows.Clear()
        Dim speicher As eeprom = myowner.mydisplaymodul.o_stoarage
        For i As Integer = 0 To 255
            Dim nr As Integer = eintragsnummer(speicher, i)
            If nr < 255 AndAlso Not myeintraege.Contains(CStr(nr)) Then
                Dim eintrag As New displayeintrag(Me, CShort(512 + nr * 32))
                myeintraege.Add(eintrag, eintrag.mykey)
                zeile_schreiben(gridview_display.Rows(gridview_display.Rows.Add()), eintrag)
            End If
        Next
        cb_fbo1100_CheckedChanged(cb_fbo1100, EventArgs.Empty)
    End Sub

    Private Sub zeile_schreiben(ByVal zeile As DataGridViewRow, ByVal eintrag As displayeintrag)
        zeile.Cells(0).Value = eintrag.Name
        zeile.Cells(1).Value = fkt_display_eintrag(eintrag.fkt1)
        ' As the entry dialog writes them: a number only where the function uses one.
        zeile.Cells(2).Value = If(eintrag.fkt1 = 3, CObj(eintrag.SFKT), If(eintrag.fkt1 = 1, CObj(eintrag.SN1), ""))
        zeile.Cells(3).Value = fkt_display_eintrag(eintrag.fkt2)
        zeile.Cells(4).Value = If(eintrag.fkt2 = 1, CObj(eintrag.SN2), "")
        zeile.Cells(5).Value = eintrag.TelNr
        zeile.Cells(6).Value = eintrag.Appartmentnr
        zeile.Cells(7).Value = eintrag.mykey
    End Sub

    ''' <summary>Entry i of the 256-byte directory: page 0 bytes 128-255, then page 1 bytes 0-127; FF is unused.</summary>
    Friend Shared Function eintragsnummer(ByVal speicher As eeprom, ByVal i As Integer) As Integer
        If i < 128 Then Return speicher.get_byte(0, CStr(128 + i))
        Return speicher.get_byte(1, CStr(i - 128))
    End Function

    ''' <summary>Writes the directory in the order of the grid (sorted by name) from the slot numbers in the given column.</summary>
    Friend Shared Sub verzeichnis_schreiben(ByVal speicher As eeprom, ByVal grid As DataGridView, ByVal spalte As Integer)
        For i As Integer = 0 To 255
            Dim nr As Byte = 255
            If i < grid.Rows.Count AndAlso grid.Rows(i).Cells(spalte).Value IsNot Nothing Then nr = CByte(grid.Rows(i).Cells(spalte).Value)
            If i < 128 Then speicher.set_byte(0, CStr(128 + i), nr, True) Else speicher.set_byte(1, CStr(i - 128), nr, True)
        Next
    End Sub

    ' Every caller that adds or changes entries sorts the grid at the end.
    Private Sub gridview_display_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridview_display.Sorted
        verzeichnis_schreiben(myowner.mydisplaymodul.o_stoarage, gridview_display, 7)
    End Sub

    Private Function neuer_eintrag() As displayeintrag
        Dim platz As Short = FreePlace()
        If platz > 255 Then
            MessageBox.Show(set_string(1413, "Keine weiteren Einträge möglich"))
            Return Nothing
        End If
        Dim eintrag As New displayeintrag(Me, CShort(512 + platz * 32))
        eintrag.Init()
        eintrag.fkt1 = 1
        myeintraege.Add(eintrag, eintrag.mykey)
        isloaded = False
        Dim zeile As DataGridViewRow = gridview_display.Rows(gridview_display.Rows.Add())
        isloaded = True
        zeile_schreiben(zeile, eintrag)
        gridview_display.ClearSelection()
        zeile.Selected = True
        gridview_display.CurrentCell = zeile.Cells(0)
        Return eintrag
    End Function

    Private Sub eintragfenster_oeffnen(ByVal eintrag As displayeintrag, ByVal neu As Boolean)
        eintragfenster = New dialog_eintrag_ami11110
        eintragfenster.mygridview = gridview_display
        eintragfenster.neweintrag = neu
        eintragfenster_fuellen(eintrag)
        eintragfenster.Show(Me)
    End Sub

    ''' <summary>The entry dialog fills only its function boxes itself.</summary>
    Private Sub eintragfenster_fuellen(ByVal eintrag As displayeintrag)
        eintragfenster.myeintrag = eintrag
        eintragfenster.tb_name.Text = eintrag.Name
        eintragfenster.AppartmentNumberBox.Text = eintrag.Appartmentnr
        eintragfenster.PhoneNumberBox.Text = eintrag.TelNr
    End Sub

    Private Sub b_hinzufuegen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_hinzufuegen.Click
        Dim eintrag As displayeintrag = neuer_eintrag()
        If eintrag IsNot Nothing Then eintragfenster_oeffnen(eintrag, True)
    End Sub

    ''' <summary>Called by the entry dialog's Übernehmen: the next new entry, while the dialog stays open.</summary>
    Public Sub eintrag_hinzufuegen()
        Dim eintrag As displayeintrag = neuer_eintrag()
        If eintrag IsNot Nothing Then eintragfenster_fuellen(eintrag)
    End Sub

    Private Sub b_bearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_bearbeiten.Click, gridview_display.CellDoubleClick
        If gridview_display.SelectedRows.Count = 0 Then Exit Sub
        eintragfenster_oeffnen(myeintraege(gridview_display.SelectedRows(0).Cells(7).Value.ToString), False)
    End Sub

    Private Sub b_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_Loeschen.Click, b_AlleLoeschen.Click
        eintraege_loeschen(If(sender Is b_AlleLoeschen, CType(gridview_display.Rows, IEnumerable), gridview_display.SelectedRows), myeintraege, 7)
    End Sub

    ''' <summary>Deletes the entries of the given grid rows; their slot numbers stand in the given column.</summary>
    Friend Shared Sub eintraege_loeschen(ByVal zeilen As IEnumerable, ByVal eintraege As Collection, ByVal spalte As Integer)
        For Each zeile As DataGridViewRow In zeilen.Cast(Of DataGridViewRow).ToList()
            CType(eintraege(zeile.Cells(spalte).Value.ToString), displayeintrag).Remove(zeile)
        Next
    End Sub

    Private Sub b_import_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_import.Click
        Dim import As New dialog_import_ds
        import.importami11110 = myowner
        import.Show(Me)
    End Sub

    Private Sub b_clipboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_clipboard.Click
        Dim import As New dialog_clipboard_import
        import.importami11110 = myowner
        import.fboMode = cb_fbo1100.Checked
        import.Show(Me)
    End Sub

    ''' <summary>
    ''' One 32-byte entry of the display directory at address 512 + slot * 32 of the display
    ''' module: bytes 0-22 the name, 23-25 function 1, 26-28 function 2, 29-31 the apartment
    ''' number in six BCD digits. A function is coded as the keys are: four bits (1111 none,
    ''' 0000 door call, 0001 light, 0010 control function, 0011 door opener) and a 20-bit serial
    ''' number, or the control function in the next byte.
    ''' </summary>
    Public Class displayeintrag
        Public mywindow As dialog_ami11110
        Public mykey As String
        Protected speicher As eeprom
        Protected seite, start As Short
        Private Shared ReadOnly codes() As String = {"1111", "0000", "0001", "0010", "0011"}

        Public Sub New(ByVal window As dialog_ami11110, ByVal address As Short)
            Me.New(window.myowner.mydisplaymodul.o_stoarage, address)
            mywindow = window
        End Sub

        Protected Sub New(ByVal l_speicher As eeprom, ByVal address As Short)
            speicher = l_speicher
            seite = address \ 256
            start = address Mod 256
            mykey = CStr((address - 512) \ 32)
        End Sub

        ''' <summary>An erased entry: all 32 bytes FF.</summary>
        Public Sub Init()
            For i As Integer = 0 To 31
                speicher.set_byte(seite, CStr(start + i), 255, True)
            Next
        End Sub

        Public Property Name As String
            Get
                Dim text As String = ""
                For i As Integer = 0 To 22
                    Dim b As Byte = speicher.get_byte(seite, CStr(start + i))
                    If b = 255 Or b = 0 Then Exit For
                    text &= Chr(b)
                Next
                Return text
            End Get
            Set(ByVal value As String)
                For i As Integer = 0 To 22
                    speicher.set_byte(seite, CStr(start + i), If(i < value.Length, CByte(Asc(value(i)) And 255), CByte(255)), True)
                Next
            End Set
        End Property

        Private Function code(ByVal offset As Integer) As Integer
            Return Array.IndexOf(codes, speicher.get_bits(seite, CStr(start + offset), 7, 4))
        End Function

        Public Property fkt1 As Integer
            Get
                Return Math.Max(code(23), 0)
            End Get
            Set(ByVal value As Integer)
                speicher.set_bits(seite, CStr(start + 23), 7, codes(value), 4)
            End Set
        End Property

        Public Property fkt2 As Integer
            Get
                Return If(code(26) = 1, 1, 0)
            End Get
            Set(ByVal value As Integer)
                speicher.set_bits(seite, CStr(start + 26), 7, codes(value), 4)
            End Set
        End Property

        ''' <summary>The serial number of a door call; 0 for other functions.</summary>
        Public Property SN1 As Integer
            Get
                Return If(code(23) = 1, CInt(Bin2Dec(speicher.get_bits(seite, CStr(start + 23), 3, 20))), 0)
            End Get
            Set(ByVal value As Integer)
                speicher.set_bits(seite, CStr(start + 23), 7, "0000", 4)
                speicher.set_bits(seite, CStr(start + 23), 3, Dec2Bin(value), 20)
            End Set
        End Property

        ''' <summary>A second serial number 0 means no second function.</summary>
        Public Property SN2 As Integer
            Get
                Return If(code(26) = 1, CInt(Bin2Dec(speicher.get_bits(seite, CStr(start + 26), 3, 20))), 0)
            End Get
            Set(ByVal value As Integer)
                speicher.set_bits(seite, CStr(start + 26), 7, If(value = 0, "1111", "0000"), 4)
                speicher.set_bits(seite, CStr(start + 26), 3, Dec2Bin(value), 20)
            End Set
        End Property

        Public Property SFKT As Integer
            Get
                Return If(code(23) = 3, CInt(speicher.get_byte(seite, CStr(start + 24))), 0)
            End Get
            Set(ByVal value As Integer)
                speicher.set_bits(seite, CStr(start + 23), 7, "0010", 4)
                speicher.set_byte(seite, CStr(start + 24), CByte(value), True)
            End Set
        End Property

        ''' <summary>FBO1100 mode: ten hex digits, the first five in SN1 and the last five in SN2, padded with F.</summary>
        Public Property TelNr As String
            Get
                Return (Hex(Bin2Dec(speicher.get_bits(seite, CStr(start + 23), 3, 20))).PadLeft(5, "0"c) & Hex(Bin2Dec(speicher.get_bits(seite, CStr(start + 26), 3, 20))).PadLeft(5, "0"c)).TrimStart("F"c)
            End Get
            Set(ByVal value As String)
                Dim s As String = Modul_OBDAVIO.Right("FFFFFFFFFF" & value, 10)
                speicher.set_bits(seite, CStr(start + 23), 7, "0000", 4)
                speicher.set_bits(seite, CStr(start + 23), 3, Dec2Bin(CInt("&H" & s.Substring(0, 5))), 20)
                speicher.set_bits(seite, CStr(start + 26), 7, "0000", 4)
                speicher.set_bits(seite, CStr(start + 26), 3, Dec2Bin(CInt("&H" & s.Substring(5, 5))), 20)
            End Set
        End Property

        Public Property Appartmentnr As String
            Get
                Dim bcd As String = ""
                For i As Integer = 29 To 31
                    bcd &= speicher.get_byte_hex(seite, CStr(start + i))
                Next
                If bcd = "FFFFFF" Then Return ""
                Return CStr(CInt(Val(bcd)))
            End Get
            Set(ByVal value As String)
                Dim bcd As String = If(value.Trim = "", "FFFFFF", Modul_OBDAVIO.Right("000000" & value.Trim, 6))
                For i As Integer = 0 To 2
                    speicher.set_byte(seite, CStr(start + 29 + i), CByte(CInt("&H" & bcd.Substring(i * 2, 2))), True)
                Next
            End Set
        End Property

        ''' <summary>The function number of a text from fkt_display_eintrag.</summary>
        Public Function funktionNr(ByVal text As String) As Integer
            For f As Integer = 0 To 4
                If mywindow.fkt_display_eintrag(f) = text Then Return f
            Next
            Return 0
        End Function

        ''' <summary>Deletes the entry and its grid row and rewrites the directory.</summary>
        Public Overridable Sub Remove(ByVal row As DataGridViewRow)
            Init()
            mywindow.myeintraege.Remove(mykey)
            mywindow.gridview_display.Rows.Remove(row)
            verzeichnis_schreiben(speicher, mywindow.gridview_display, 7)
        End Sub
    End Class
#End Region
End Class
