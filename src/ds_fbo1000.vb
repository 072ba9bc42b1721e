' A user control that edits one dial memory entry of an FboDevice, which it reaches through
' myowner. init must run first: it works out where the entry's 16-byte record sits in
' myowner.o_stoarage, fills every control from those bytes, and then sets isloaded. After that,
' each change handler writes its own byte back with set_byte. The record holds the successor at
' byte 0, the night target at byte 1, the actuator switching time or door opener marker 88 at byte
' 2, the call time at byte 3, and the phone number in bytes 4 to 12. Handlers may also fire while
' init fills the controls, and they write back what was just read. printMe builds a text summary
' from the values the controls show.
Option Compare Text

Public Class ds_fbo1000
    Implements Itcs_Control
    ''' <summary>
    ''' Zero-based entry number: it is shown plus 10, it indexes the owner's label array, and it
    ''' selects the record at 16 bytes per entry.
    ''' </summary>
    Dim wahlspeichernummer
    Public myowner As FboDevice
    ''' <summary>
    ''' Storage side (256-byte page) and the record's offset inside that page; both stay 0 until
    ''' init computes them.
    ''' </summary>
    Dim startbyte, side As Integer
    ''' <summary>
    ''' Stays False while init fills the controls, so that restoring the door opener automatic from
    ''' stored data does not ask the user for confirmation.
    ''' </summary>
    Dim isloaded As Boolean = False

    Public Sub New(ByVal i_wahlspeichernummer As Integer, ByVal owner As FboDevice)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        wahlspeichernummer = i_wahlspeichernummer
        myowner = owner

        ' The entry numbered WahlspeicherGroesse hides its number and serial fields, and the
        ' remaining controls move 180 pixels left to close the gap.
        If wahlspeichernummer = myowner.WahlspeicherGroesse Then
            tb_WMEM.Visible = False
            tb_Seriennummer.Visible = False
            tb_Telefonnummer.Location = New Point(tb_Telefonnummer.Location.X - 180, tb_Telefonnummer.Location.Y)
            cbox_Nachfolger.Location = New Point(cbox_Nachfolger.Location.X - 180, cbox_Nachfolger.Location.Y)
            cbox_Nachtziel.Location = New Point(cbox_Nachtziel.Location.X - 180, cbox_Nachtziel.Location.Y)
            cbox_Rufzeit.Location = New Point(cbox_Rufzeit.Location.X - 180, cbox_Rufzeit.Location.Y)
            cb_TueroeffnerAutomatik.Location = New Point(cb_TueroeffnerAutomatik.Location.X - 180, cb_TueroeffnerAutomatik.Location.Y)
            cboxAPortSchaltzeit.Location = New Point(cboxAPortSchaltzeit.Location.X - 180, cboxAPortSchaltzeit.Location.Y)
        End If
    End Sub

    Private Sub tb_bezeichnung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.TextChanged
        myowner.bezeichnungWahlspeicher(wahlspeichernummer) = tb_bezeichnung.Text
    End Sub

    Private Sub ds_fbo1000_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Wenn Multilienenmodul angeschlossen ist, dürfen die Nachfolger nicht mehr ausgewählt werden
        If (myowner.fbo_typ = 4) Then
            cbox_Nachfolger.Enabled = False
            cbox_Nachtziel.Enabled = False
        End If
    End Sub

    Private Sub tb_Telefonnummer_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb_Telefonnummer.KeyPress

        'ASCII 8 = "←"
        'ASCII 35 = "#"
        'ASCII 42 = "*"

        If (myowner.fw_version < 1296) And (myowner.fw_version > 0) Then 'Telefonnummer besteht nur aus 0-9
            ' Allowed keys have empty branches, and only Case Else rejects a key by setting
            ' Handled; a fw_version of 0 or 1296 and above takes the wider branch, which also
            ' allows D and d.
            Select Case Asc(e.KeyChar)
                Case 48 To 57
                Case 8
                Case 35
                Case 42
                Case Else
                    e.Handled = True
            End Select
        Else 'Telefonnummer aus 0-9, #, * und D
            Select Case Asc(e.KeyChar)

                Case 48 To 57
                Case 8
                Case 35
                Case 42
                Case 68, 100
                Case Else
                    e.Handled = True

            End Select
        End If
    End Sub

    Private Sub tb_Telefonnummer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Telefonnummer.TextChanged
        ' An empty number writes 0xFF only to the first number byte; init stops decoding at the
        ' first F, so this reads back as empty.
        If (tb_Telefonnummer.Text.Length = 0) Then
            myowner.o_stoarage.set_byte(side, startbyte + 4, &HFF, True)
            Return
        End If

        Dim line As String
        ' Pads with F, or truncates, to exactly 18 hex digits, which is nine bytes.
        line = Modul_OBDAVIO.Left(tb_Telefonnummer.Text & "FFFFFFFFFFFFFFFFFF", 18)

        ' The order matters, because D must become 0 only after real zeros have become A. For
        ' example, "0#5" padded becomes "AC5FFF…", which gives the bytes AC, 5F, FF, and so on.
        line = line.Replace("0", "A").Replace("#", "C").Replace("*", "B").Replace("D", "0")
        ' If any character is still not a hex digit, nothing is written.
        If Not System.Text.RegularExpressions.Regex.IsMatch(line, "^[0-9A-Fa-f]{18}$") Then Return

        For i = 0 To 8
            myowner.o_stoarage.set_byte(side, startbyte + 4 + i, CInt("&H" & line.Substring(i * 2, 2)), True)
        Next

    End Sub

    Private Sub cbox_Nachfolger_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_Nachfolger.SelectedIndexChanged
        ' Index 0 ("deaktiviert") is stored as 0xFF, and index n is stored as n-1. For example,
        ' item 12 is index 3 and is stored as 2.
        Select Case cbox_Nachfolger.SelectedIndex
            Case 0
                myowner.o_stoarage.set_byte(side, startbyte, &HFF, True)
            Case Else
                myowner.o_stoarage.set_byte(side, startbyte, cbox_Nachfolger.SelectedIndex - 1, True)
        End Select

    End Sub

    Private Sub cbox_Nachtziel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_Nachtziel.SelectedIndexChanged
        Select Case cbox_Nachtziel.SelectedIndex
            Case 0
                myowner.o_stoarage.set_byte(side, startbyte + 1, &HFF, True)
            Case Else
                myowner.o_stoarage.set_byte(side, startbyte + 1, cbox_Nachtziel.SelectedIndex - 1, True)
        End Select
    End Sub

    Private Sub cbox_Rufzeit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_Rufzeit.SelectedIndexChanged
        ' Items read like "30 sec.", and the number before the first space is stored, so that item
        ' stores 30.
        myowner.o_stoarage.set_byte(side, startbyte + 3, CInt(cbox_Rufzeit.SelectedItem.ToString.Split(" ")(0)), True)
    End Sub

    ''' <summary>
    ''' Both the switching time combo and the door opener checkbox run this handler, so byte 2 and
    ''' the dependent controls stay consistent.
    ''' </summary>
    Private Sub cboxAPortSchaltzeit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxAPortSchaltzeit.SelectedIndexChanged, cb_TueroeffnerAutomatik.CheckedChanged
        If cb_TueroeffnerAutomatik.Checked Then
            ' The confirmation appears only after init, with No as the default. Answering No
            ' unchecks the box, which runs this handler again and restores byte 2 from the combo.
            If (isloaded) Then
                If (MessageBox.Show(set_string(1308, "Aktivierung löscht die Telefonnummer. Vorgang fortsetzen?"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No) Then
                    cb_TueroeffnerAutomatik.Checked = False
                    Return
                End If
            End If

            ' Marker 88 (0x58) replaces the switching time. Clearing the phone text fires
            ' TextChanged, which writes 0xFF as the first number byte.
            myowner.o_stoarage.set_byte(side, startbyte + 2, 88, True)
            tb_Telefonnummer.Text = ""
        Else
            Select Case cboxAPortSchaltzeit.SelectedIndex
                Case -1, 0 '0 = deaktiviert
                    myowner.o_stoarage.set_byte(side, startbyte + 2, &HFF, True)
                Case 1 To 9 '1 bis 9 Sekunden
                    myowner.o_stoarage.set_byte(side, startbyte + 2, cboxAPortSchaltzeit.SelectedIndex, True)
                ' Indexes 10 to 18 map to 10 to 90 seconds; for example, index 12 gives (12-9)*10
                ' = 30.
                Case 10 To 18 '10 bis 90 Sekunden
                    myowner.o_stoarage.set_byte(side, startbyte + 2, (cboxAPortSchaltzeit.SelectedIndex - 9) * 10, True)
            End Select

        End If

        cboxAPortSchaltzeit.Visible = Not cb_TueroeffnerAutomatik.Checked
        tb_Telefonnummer.Visible = Not cb_TueroeffnerAutomatik.Checked
        ' fbo_typ 4 keeps these disabled even when the automatic is off, matching Load.
        cbox_Nachfolger.Enabled = (Not cb_TueroeffnerAutomatik.Checked) AndAlso myowner.fbo_typ <> 4
        cbox_Nachtziel.Enabled = (Not cb_TueroeffnerAutomatik.Checked) AndAlso myowner.fbo_typ <> 4
        cbox_Rufzeit.Enabled = Not cb_TueroeffnerAutomatik.Checked
    End Sub

    Public Sub init()
        ' The record address is offset + number*16, split into a page and a remainder. For
        ' example, offset 32 and entry 20 give 352, so side is 1 and startbyte is 96.
        side = (myowner.offset + (wahlspeichernummer * 16)) \ 256
        startbyte = myowner.offset + (wahlspeichernummer * 16) - (side * 256)

        tb_bezeichnung.Text = myowner.bezeichnungWahlspeicher(wahlspeichernummer)
        tb_WMEM.Text = wahlspeichernummer + 10 'Wahlspeichernummer
        ' Serial is blknrMinusBefehlsOffset * WahlspeicherGroesse + entry number, the same formula
        ' LoadBlockNumber uses.
        tb_Seriennummer.Text = (myowner.blknrMinusBefehlsOffset * myowner.WahlspeicherGroesse) + wahlspeichernummer

        Dim txt As String = ""
        For i = 0 To 8
            txt += myowner.o_stoarage.get_byte_hex(side, startbyte + 4 + i)
        Next

        ' This reverses the encoding used in TextChanged, again in an order that keeps D and real
        ' zeros apart. For example, "AC5FFF…" becomes "0#5FFF…", and cutting at the first F leaves
        ' "0#5".
        txt = txt.Replace("0", "D").Replace("A", "0").Replace("C", "#").Replace("B", "*")
        tb_Telefonnummer.Text = txt.Split("F")(0)

        'Add Wahlspeicherliste wo Nachfolger gewählt werden kann
        cbox_Nachfolger.Items.Add(set_string(791, "deaktiviert"))
        ' Items after "deaktiviert" show entry numbers 10 to WahlspeicherGroesse+9, so list index
        ' = stored byte + 1.
        For i = 1 To myowner.WahlspeicherGroesse
            cbox_Nachfolger.Items.Add(i + 9)
        Next

        '0xFF = deaktiviert --> Deaktiviert ist an erster Stelle in der Liste, die anderen kommen 1 dahinter
        Dim hexx As Byte
        hexx = myowner.o_stoarage.get_byte(side, startbyte)
        ' Any byte outside 0xFF and 0..WahlspeicherGroesse-1 leaves the combo with no selection.
        Select Case hexx
            Case &HFF
                cbox_Nachfolger.SelectedIndex = 0
            Case 0 To myowner.WahlspeicherGroesse - 1
                cbox_Nachfolger.SelectedIndex = myowner.o_stoarage.get_byte(side, startbyte) + 1
        End Select


        'Add Wahlspeicherliste wo Nachtziel gewählt werden kann
        cbox_Nachtziel.Items.Add(set_string(791, "deaktiviert"))
        For i = 1 To myowner.WahlspeicherGroesse
            cbox_Nachtziel.Items.Add(i + 9)
        Next

        '0xFF = deaktiviert --> Deaktiviert ist an erster Stelle in der Liste, die anderen kommen 1 dahinter
        hexx = myowner.o_stoarage.get_byte(side, startbyte + 1)
        Select Case hexx
            Case &HFF
                cbox_Nachtziel.SelectedIndex = 0
            Case 0 To myowner.WahlspeicherGroesse - 1
                cbox_Nachtziel.SelectedIndex = myowner.o_stoarage.get_byte(side, startbyte + 1) + 1
        End Select

        For i = 10 To 90 Step 10
            cbox_Rufzeit.Items.Add(i & " sec.")
        Next

        Dim hexy As Double
        ' Stored values 10 to 90 map to indexes 0 to 8; an empty byte (255) gives 24.5, which
        ' fails the range test.
        hexy = (myowner.o_stoarage.get_byte(side, startbyte + 3) / 10) - 1
        If hexy >= 0 And hexy <= 8 Then 'Ansonsten ist Byte leer(=255)
            cbox_Rufzeit.SelectedIndex = myowner.o_stoarage.get_byte(side, startbyte + 3) / 10 - 1
        End If

        cboxAPortSchaltzeit.Items.Add(set_string(791, "deaktiviert"))
        For i = 1 To 9
            cboxAPortSchaltzeit.Items.Add(i & " sec.")
        Next
        For i = 10 To 90 Step 10
            cboxAPortSchaltzeit.Items.Add(i & " sec.")
        Next

        hexx = myowner.o_stoarage.get_byte(side, startbyte + 2)
        ' Byte 2 decoding: 1 to 9 is used as the index directly, 10 to 90 becomes value/10+9 (30
        ' gives 12), 0x58 checks the automatic, and 0xFF selects "deaktiviert"; other values
        ' select nothing.
        Select Case hexx
            Case 1 To 9
                cboxAPortSchaltzeit.SelectedIndex = myowner.o_stoarage.get_byte(side, startbyte + 2)
            Case &H58
                ' This fires the shared handler while isloaded is still False, so there is no
                ' prompt; it rewrites 88 and clears the phone number.
                cb_TueroeffnerAutomatik.Checked = True
            Case 10, 20, 30, 40, 50, 60, 70, 80, 90
                cboxAPortSchaltzeit.SelectedIndex = myowner.o_stoarage.get_byte(side, startbyte + 2) / 10 + 9
            Case &HFF
                cboxAPortSchaltzeit.SelectedIndex = 0
        End Select

        ' From here on, turning the automatic on asks for confirmation.
        isloaded = True
    End Sub

    Public Sub LoadBlockNumber()
        ' Recomputes the serial after the owner's block number changes.
        tb_Seriennummer.Text = (myowner.blknrMinusBefehlsOffset * myowner.WahlspeicherGroesse) + wahlspeichernummer
    End Sub

    ''' <summary>
    ''' Each line is a localized label with ":" or "-" removed, then ": " and the control's shown
    ''' text, ending with LF.
    ''' </summary>
    Public Function printMe() As String Implements Itcs_Control.printMe
        Dim header As String = ""

        header += set_string(111, "Bezeichnung").Replace(":", "").Replace("-", "") & ": " & tb_bezeichnung.Text
        header += vbLf
        header += set_string(1249, "Wahlspeicher- nummer").Replace("-", "") & ": " & tb_WMEM.Text
        header += vbLf
        header += set_string(1250, "SN zum Wahlspeicher") & ": " & tb_Seriennummer.Text
        header += vbLf
        header += set_string(1251, "Telefonnummer") & ": " & tb_Telefonnummer.Text
        header += vbLf
        header += set_string(1252, "Nachfolgender Wahlspeicher") & ": " & cbox_Nachfolger.Text
        header += vbLf
        header += set_string(1253, "Wahlspeicher Nachtbetrieb") & ": " & cbox_Nachtziel.Text
        header += vbLf
        header += set_string(1254, "Rufzeit") & ": " & cbox_Rufzeit.Text
        header += vbLf
        header += set_string(1255, "TÖ Automatik aktivieren") & ": "
        If (cb_TueroeffnerAutomatik.Checked) Then
            header += set_string(1517, "aktiviert")
        Else
            header += set_string(1518, "nicht aktiviert")
        End If
        header += vbLf
        header += set_string(1256, "Aktor Schaltzeit") & ": " & cboxAPortSchaltzeit.Text
        header += vbLf

        Return header
    End Function

End Class
