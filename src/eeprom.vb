' Keeps an in-memory image of a device's EEPROM as up to 256 pages, each a VB Collection of
' memory_cell objects keyed by decimal address strings ("0", "1", …). It fills pages from
' 28-character text lines, reads and writes bytes and bit fields in them, and writes back over the
' serial link only those groups that hold a cell with b_changed set. restore2bus is the entry
' point for writing: virtualside > 0 hands off to the virtual-page routines, and haschecksum hands
' off to the checksum variants. Per-group read-back or a final checksum confirms a write before
' the flags are cleared. Progress appears on the shared Form_Fortschritt form, and Status changes
' refresh form_main's tree through update_main_tree. Option Compare Text makes this file's string
' "=" and "<>" case-insensitive, so hex read back from the device matches hexvalue whatever its
' letter case.
Option Compare Text

Imports System.Threading


''' <summary>
''' Marked serializable so an eeprom, with its pages and owner reference, can pass through binary
''' serialization; any owner held in o_owner must then be serializable too.
''' </summary>
<Serializable> _
Public Class eeprom
    ''' <summary>
    ''' Cell count of page 0. load_standard sets it from the first file, and the restore routines
    ''' use it as the progress range for page 0 (restore2bus_checksum uses it for every page),
    ''' divided by the group size.
    ''' </summary>
    Public lenght1 As Short
    ''' <summary>
    ''' load_standard sets this twice: first to the cell count of the second file, then to the count
    ''' of whichever file was read last. For example, with three files of 256, 256 and 128 cells it
    ''' ends at 128.
    ''' </summary>
    Public lenght2 As Short
    Public b_selected As Boolean = False
    ''' <summary>
    ''' 256 page slots, 0 to 255. The constructor creates pages 0 to 9, initsides and
    ''' load_standard_database create others on demand, and slots still Nothing are skipped by
    ''' alles_geaendert and alles_unveraendert.
    ''' </summary>
    Public c_eepromvalues(255) As Collection
    Public o_owner As obdavio_device
    ''' <summary>
    ''' When sides_are_continual is true, pages 0 to sides are written. Otherwise the decimal digits
    ''' act as a page list: the last digit bounds the loop, and a page other than 0 is written only
    ''' if its digit appears. For example, sides = 13 writes pages 0, 1 and 3 and skips 2.
    ''' </summary>
    Public sides As Short = 0
    ''' <summary>
    ''' Any value other than "0" makes restore2bus and restore2fbi1210 treat sides as a plain upper
    ''' bound even when the pages are not continual; restore2bus_checksum does not read it.
    ''' </summary>
    Public ssides As String = "0"
    ''' <summary>
    ''' Declared without a type, so this field is an Object holding True. The restore routines
    ''' compare it with vbNullString for owners whose ToString contains ipakl and then force it to
    ''' True.
    ''' </summary>
    Public sides_are_continual = True
    ''' <summary>
    ''' Non-zero means every address lives in page 0 and is split into 256-byte sub-pages when
    ''' written. get_bits then keeps addresses above 255 in page 0 instead of carrying them onto the
    ''' next page.
    ''' </summary>
    Public virtualside As Short = 0
    ''' <summary>
    ''' While True, set_byte, set_bits, set_this_bits and set_bit return at once and leave all cells
    ''' as they are.
    ''' </summary>
    Public resistent As Boolean = False
    ''' <summary>
    ''' Becomes "e" after an edit through set_byte with update, or through set_this_bits, and "g"
    ''' after a restore routine reaches its end; update_main_tree refreshes the tree only on a
    ''' change.
    ''' </summary>
    Public Status As Char = "a"
    ''' <summary>
    ''' Chooses the write paths that confirm the whole transfer with one device checksum instead of
    ''' reading back each group.
    ''' </summary>
    Public haschecksum As Boolean = False

    ''' <summary>
    ''' Read-only view of b_selected, which only load_standard sets to True.
    ''' </summary>
    Public ReadOnly Property selected() As Boolean
        Get
            Return b_selected
        End Get
    End Property

    ''' <summary>
    ''' Both lengths start at l_i_laenge until a file load replaces them. Only pages 0 to 9 get
    ''' empty Collections here; higher slots stay Nothing until initsides or load_standard_database
    ''' creates them.
    ''' </summary>
    Sub New(ByRef l_geraet As obdavio_device, ByVal l_i_laenge As Short)
        Me.o_owner = l_geraet
        Me.lenght1 = l_i_laenge
        Me.lenght2 = l_i_laenge
        Me.b_selected = False
        Me.c_eepromvalues(0) = New Collection
        Me.c_eepromvalues(1) = New Collection
        Me.c_eepromvalues(2) = New Collection
        Me.c_eepromvalues(3) = New Collection
        Me.c_eepromvalues(4) = New Collection
        Me.c_eepromvalues(5) = New Collection
        Me.c_eepromvalues(6) = New Collection
        Me.c_eepromvalues(7) = New Collection
        Me.c_eepromvalues(8) = New Collection
        Me.c_eepromvalues(9) = New Collection
    End Sub

    ''' <summary>
    ''' Creates empty Collections for pages 10 through the given number and leaves existing pages
    ''' untouched. For a value below 10 the loop does not run. The parameter hides the sides field
    ''' within this method.
    ''' </summary>
    Sub initsides(ByVal sides As Byte)
        For i As Short = 10 To sides
            If c_eepromvalues(i) Is Nothing Then
                c_eepromvalues(i) = New Collection
            End If
        Next
    End Sub

    ''' <summary>
    ''' Requires the page's Collection to exist. It stops at the first changed cell, and the restore
    ''' loops use the result to skip pages with nothing to send.
    ''' </summary>
    Private Function sideHasUpdates(ByVal side As Short) As Boolean
        For Each zelle As memory_cell In c_eepromvalues(side)
            If zelle.b_changed = True Then
                Return True
            End If
        Next
        Return False
    End Function

    Function load_from_device() As Boolean
        ' Mono raises Shown only the first time a form is shown, so every read gets a fresh window.
        Form_Fortschritt.Dispose()
        ' In VB, touching a default form instance after Dispose creates a new instance, so these
        ' settings go to the fresh window that ShowDialog then shows.
        Form_Fortschritt.myeeprom = Me
        ' Mode 2 is chosen when form_main.fbi1210direct is set, otherwise mode 1. The reading
        ' itself happens inside the form, and its outcome comes back through loadOK once the modal
        ' dialog closes.
        If form_main.fbi1210direct Then
            Form_Fortschritt.modus = 2
        Else
            Form_Fortschritt.modus = 1
        End If
        Form_Fortschritt.ShowDialog(form_main)
        Return Form_Fortschritt.loadOK
    End Function

    ''' <summary>
    ''' Loads up to ten files, file n into page n-1; an argument left at "leer" skips that file.
    ''' Page 0 is not cleared first, so it must not already hold the keys being added, because
    ''' Collection.Add rejects a duplicate key. Pages 1 to 9 are cleared before a file refills them.
    ''' </summary>
    Sub load_standard(ByVal myfile As String, Optional ByVal myfile2 As String = "leer", Optional ByVal myfile3 As String = "leer", Optional ByVal myfile4 As String = "leer", Optional ByVal myfile5 As String = "leer", Optional ByVal myfile6 As String = "leer", Optional ByVal myfile7 As String = "leer", Optional ByVal myfile8 As String = "leer", Optional ByVal myfile9 As String = "leer", Optional ByVal myfile10 As String = "leer")
        '''''''Ausleseroutine der Standard Datei einbauen, Collection mit Werten füllen
        Dim zeileninhalt As String
        ' Serves as both the running cell count of the current file and the Collection key of the
        ' next cell, converted to its decimal string by Add.
        Dim index As Short = 0
        Dim sr As System.IO.StreamReader
        ' Opened without a Try, so a missing or unreadable file raises to the caller and leaves
        ' the pages filled so far.
        sr = New System.IO.StreamReader(myfile)
        While sr.EndOfStream = False
            zeileninhalt = sr.ReadLine
            ' Only the first file's lines are trimmed, and only of spaces; the later files test
            ' the raw line length.
            zeileninhalt = zeileninhalt.Trim(" ")
            ' Lines of any other length, such as headers or blank lines, add no cells.
            If zeileninhalt.Length = 28 Then 'Hat die Zeile 28 Characters
                'Index=5 -->erste Adresse
                'Alle 3 Characters Adresse
                'Für jede Adresse, 2 characters auslesen und Speicherzelle anlegen m
                For i As Short = 5 To 26 Step 3
                    ' i takes the values 5, 8, …, 26, so each accepted line yields eight cells
                    ' from two-character fields. Eight lines therefore give keys "0" to "63".
                    Dim zelle As New memory_cell(zeileninhalt.Substring(i, 2))
                    Me.c_eepromvalues(0).Add(zelle, index)
                    index += 1
                Next
            End If
        End While
        sr.Close()
        ' For example, 32 accepted lines give 256 cells, and page 0 is then reported as 256 long.
        Me.lenght1 = index

        ' Each later file repeats the same parsing into its own page, restarting index at 0 so
        ' that every page's keys begin at "0".
        If myfile2 <> "leer" Then
            Me.c_eepromvalues(1).Clear()
            index = 0
            sr = New System.IO.StreamReader(myfile2)
            While sr.EndOfStream = False
                zeileninhalt = sr.ReadLine
                If zeileninhalt.Length = 28 Then 'Hat die Zeile 28 Characters
                    'Index=5 -->erste Adresse
                    'Alle 3 Characters Adresse
                    'Für jede Adresse, 2 characters auslesen und Speicherzelle anlegen m
                    For i As Short = 5 To 26 Step 3
                        Dim zelle As New memory_cell(zeileninhalt.Substring(i, 2))
                        Me.c_eepromvalues(1).Add(zelle, index)
                        index += 1
                    Next
                End If
            End While
            sr.Close()
        End If
        Me.lenght2 = index

        If myfile3 <> "leer" Then
            Me.c_eepromvalues(2).Clear()
            index = 0
            sr = New System.IO.StreamReader(myfile3)
            While sr.EndOfStream = False
                zeileninhalt = sr.ReadLine
                If zeileninhalt.Length = 28 Then 'Hat die Zeile 28 Characters
                    'Index=5 -->erste Adresse
                    'Alle 3 Characters Adresse
                    'Für jede Adresse, 2 characters auslesen und Speicherzelle anlegen m
                    For i As Short = 5 To 26 Step 3
                        Dim zelle As New memory_cell(zeileninhalt.Substring(i, 2))
                        Me.c_eepromvalues(2).Add(zelle, index)
                        index += 1
                    Next
                End If
            End While
            sr.Close()
        End If

        If myfile4 <> "leer" Then
            Me.c_eepromvalues(3).Clear()
            index = 0
            sr = New System.IO.StreamReader(myfile4)
            While sr.EndOfStream = False
                zeileninhalt = sr.ReadLine
                If zeileninhalt.Length = 28 Then 'Hat die Zeile 28 Characters
                    'Index=5 -->erste Adresse
                    'Alle 3 Characters Adresse
                    'Für jede Adresse, 2 characters auslesen und Speicherzelle anlegen m
                    For i As Short = 5 To 26 Step 3
                        Dim zelle As New memory_cell(zeileninhalt.Substring(i, 2))
                        Me.c_eepromvalues(3).Add(zelle, index)
                        index += 1
                    Next
                End If
            End While
            sr.Close()
        End If

        If myfile5 <> "leer" Then
            Me.c_eepromvalues(4).Clear()
            index = 0
            sr = New System.IO.StreamReader(myfile5)
            While sr.EndOfStream = False
                zeileninhalt = sr.ReadLine
                If zeileninhalt.Length = 28 Then 'Hat die Zeile 28 Characters
                    'Index=5 -->erste Adresse
                    'Alle 3 Characters Adresse
                    'Für jede Adresse, 2 characters auslesen und Speicherzelle anlegen m
                    For i As Short = 5 To 26 Step 3
                        Dim zelle As New memory_cell(zeileninhalt.Substring(i, 2))
                        Me.c_eepromvalues(4).Add(zelle, index)
                        index += 1
                    Next
                End If
            End While
            sr.Close()
        End If

        If myfile6 <> "leer" Then
            Me.c_eepromvalues(5).Clear()
            index = 0
            sr = New System.IO.StreamReader(myfile6)
            While sr.EndOfStream = False
                zeileninhalt = sr.ReadLine
                If zeileninhalt.Length = 28 Then 'Hat die Zeile 28 Characters
                    'Index=5 -->erste Adresse
                    'Alle 3 Characters Adresse
                    'Für jede Adresse, 2 characters auslesen und Speicherzelle anlegen m
                    For i As Short = 5 To 26 Step 3
                        Dim zelle As New memory_cell(zeileninhalt.Substring(i, 2))
                        Me.c_eepromvalues(5).Add(zelle, index)
                        index += 1
                    Next
                End If
            End While
            sr.Close()
        End If

        If myfile7 <> "leer" Then
            Me.c_eepromvalues(6).Clear()
            index = 0
            sr = New System.IO.StreamReader(myfile7)
            While sr.EndOfStream = False
                zeileninhalt = sr.ReadLine
                If zeileninhalt.Length = 28 Then 'Hat die Zeile 28 Characters
                    'Index=5 -->erste Adresse
                    'Alle 3 Characters Adresse
                    'Für jede Adresse, 2 characters auslesen und Speicherzelle anlegen m
                    For i As Short = 5 To 26 Step 3
                        Dim zelle As New memory_cell(zeileninhalt.Substring(i, 2))
                        Me.c_eepromvalues(6).Add(zelle, index)
                        index += 1
                    Next
                End If
            End While
            sr.Close()
        End If

        If myfile8 <> "leer" Then
            Me.c_eepromvalues(7).Clear()
            index = 0
            sr = New System.IO.StreamReader(myfile8)
            While sr.EndOfStream = False
                zeileninhalt = sr.ReadLine
                If zeileninhalt.Length = 28 Then 'Hat die Zeile 28 Characters
                    'Index=5 -->erste Adresse
                    'Alle 3 Characters Adresse
                    'Für jede Adresse, 2 characters auslesen und Speicherzelle anlegen m
                    For i As Short = 5 To 26 Step 3
                        Dim zelle As New memory_cell(zeileninhalt.Substring(i, 2))
                        Me.c_eepromvalues(7).Add(zelle, index)
                        index += 1
                    Next
                End If
            End While
            sr.Close()
        End If

        If myfile9 <> "leer" Then
            Me.c_eepromvalues(8).Clear()
            index = 0
            sr = New System.IO.StreamReader(myfile9)
            While sr.EndOfStream = False
                zeileninhalt = sr.ReadLine
                If zeileninhalt.Length = 28 Then 'Hat die Zeile 28 Characters
                    'Index=5 -->erste Adresse
                    'Alle 3 Characters Adresse
                    'Für jede Adresse, 2 characters auslesen und Speicherzelle anlegen m
                    For i As Short = 5 To 26 Step 3
                        Dim zelle As New memory_cell(zeileninhalt.Substring(i, 2))
                        Me.c_eepromvalues(8).Add(zelle, index)
                        index += 1
                    Next
                End If
            End While
            sr.Close()
        End If

        If myfile10 <> "leer" Then
            Me.c_eepromvalues(9).Clear()
            index = 0
            sr = New System.IO.StreamReader(myfile10)
            While sr.EndOfStream = False
                zeileninhalt = sr.ReadLine
                If zeileninhalt.Length = 28 Then 'Hat die Zeile 28 Characters
                    'Index=5 -->erste Adresse
                    'Alle 3 Characters Adresse
                    'Für jede Adresse, 2 characters auslesen und Speicherzelle anlegen m
                    For i As Short = 5 To 26 Step 3
                        Dim zelle As New memory_cell(zeileninhalt.Substring(i, 2))
                        Me.c_eepromvalues(9).Add(zelle, index)
                        index += 1
                    Next
                End If
            End While
            sr.Close()
        End If

        ' index still holds the cell count of the last block that ran. If only the first file was
        ' given, that is page 0's count.
        Me.lenght2 = index
        ' Cells are marked as changed, and so will be written, except for tLeser_M owners, owners
        ' whose ToString text contains FboDevice and the exact types Ami11603Module and
        ' W2StationConfig. alles_geaendert(False) also skips owners in factory state.
        If Not (TypeOf Me.o_owner Is tLeser_M Or Me.o_owner.ToString.Contains("FboDevice") Or Me.o_owner.GetType Is GetType(Ami11603Module) Or Me.o_owner.GetType Is GetType(W2StationConfig)) Then
            Me.alles_geaendert(False)
        End If
        ' Marks this image as loaded; the selected property exposes the flag.
        Me.b_selected = True
    End Sub

    ''' <summary>
    ''' Reads the same line format but copies each value into every page from startside to endside.
    ''' A page is created when missing, and an existing entry with the same key is replaced. Lengths
    ''' and change flags are not touched here.
    ''' </summary>
    Sub load_standard_database(ByVal myfile As String, ByVal startside As Byte, ByVal endside As Byte)
        'Ausleseroutine der Standard Datei einbauen, Collection mit Werten füllen
        Dim zeileninhalt As String
        Dim index As Short = 0
        Dim sr As System.IO.StreamReader

        ' Opened outside the Try, so a failure to open reaches the caller, while failures during
        ' parsing are only logged.
        sr = New System.IO.StreamReader(myfile)
        Try
            While sr.EndOfStream = False
                zeileninhalt = sr.ReadLine
                If zeileninhalt.Length = 28 Then 'Hat die Zeile 28 Characters
                    'Index=5 -->erste Adresse
                    'Alle 3 Characters Adresse
                    'Für jede Adresse, 2 characters auslesen und Speicherzelle anlegen m
                    For i As Short = 5 To 26 Step 3
                        For l_i_side As Short = startside To endside
                            ' A separate memory_cell per page, so an edit to one page never shows
                            ' up in another.
                            Dim zelle As New memory_cell(zeileninhalt.Substring(i, 2))
                            If c_eepromvalues(l_i_side) Is Nothing Then
                                c_eepromvalues(l_i_side) = New Collection
                            End If
                            ' Contains and Remove go by the string key; removing first keeps the
                            ' Add below from failing on a duplicate key.
                            If c_eepromvalues(l_i_side).Contains(index.ToString) Then
                                '''''Eintrag löschen, da er ggf. schon im EEPROM ist und die Standardwerte aus dem Geräteeditor nicht zu uns gehören
                                c_eepromvalues(l_i_side).Remove(index.ToString)
                            End If
                            Me.c_eepromvalues(l_i_side).Add(zelle, index)
                        Next
                        ' Advances once per value, not once per page, so every page receives the
                        ' same key for the same value.
                        index += 1
                    Next
                End If
            End While
        Catch ex As Exception
            ' Pages filled before the failure keep their cells, and the Finally still closes the
            ' reader.
            Console.WriteLine(ex)
        Finally
            sr.Close()
        End Try



    End Sub

    ''' <summary>
    ''' Because the address is a String, Collection.Item looks it up by key rather than by 1-based
    ''' position; a missing key makes Item throw.
    ''' </summary>
    Function get_byte(ByVal l_i_side As Short, ByVal l_s_adresse As String) As Byte
        Return DirectCast(Me.c_eepromvalues(l_i_side).Item(l_s_adresse), memory_cell).value
    End Function

    ''' <summary>
    ''' Returns the cell's hexvalue text, the form the serial commands are built from.
    ''' </summary>
    Function get_byte_hex(ByVal l_i_side As Short, ByVal l_s_adresse As String) As String
        Return DirectCast(Me.c_eepromvalues(l_i_side).Item(l_s_adresse), memory_cell).hexvalue
    End Function

    ''' <summary>
    ''' Changes the cell only when the new byte differs. With update set, Status goes to "e" and the
    ''' tree is refreshed if that changed the status.
    ''' </summary>
    Sub set_byte(ByVal l_i_side As Short, ByVal l_s_adresse As String, ByVal l_byte As Byte, Optional ByVal update As Boolean = False)
        If resistent Then Exit Sub


        Dim zelle As memory_cell = DirectCast(Me.c_eepromvalues(l_i_side).Item(l_s_adresse), memory_cell)
        If zelle.value <> l_byte Then
            zelle.set_value(l_byte)
            If update Then
                Dim oldstatus As Char = Me.Status
                Me.Status = "e"
                Me.update_main_tree(oldstatus)
            End If
            ''''tree aktualisieren
        End If
    End Sub

    ''' <summary>
    ''' Bit numbers run from 7 (most significant) to 0, while binstring is indexed from its left
    ''' end, so the two index lines turn bit n into position 7 - n. For example, bit 0 becomes
    ''' position 7, the last character.
    ''' </summary>
    Function get_bit(ByVal l_i_side As Short, ByVal l_s_adresse As String, ByVal l_i_index As Short) As Boolean
        Dim zelle As memory_cell = DirectCast(Me.c_eepromvalues(l_i_side).Item(l_s_adresse), memory_cell)
        ' Padding to eight characters keeps the positions fixed for small values; for example, a
        ' single-digit binary string becomes seven zeros followed by that digit.
        Dim binstring As String = Right("00000000" & Dec2Bin(zelle.value), 8)
        l_i_index = l_i_index - 7 'Bit auf erstes bit des Bytes normieren
        l_i_index = 0 - l_i_index
        If binstring(l_i_index) = "1" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' l_i_start is the bit number, 7 to 0, of the field's first and most significant bit, and the
    ''' field runs toward bit 0, then on from bit 7 of the next address. A field of at most eight
    ''' bits is taken from this one byte, so it must lie within it.
    ''' </summary>
    Function get_bits(ByVal l_i_side As Short, ByVal l_s_adresse As String, ByVal l_i_start As Short, ByVal l_i_laenge As Short) As String
        ' l_s_adresse is compared and reduced as a number here through implicit conversion. An
        ' address past 255 is carried onto the next page, except in a virtual side, which keeps
        ' all its pages in page 0.
        If l_s_adresse > 255 And virtualside = 0 Then
            l_s_adresse = l_s_adresse - 256
            l_i_side += 1
        End If
        Dim zelle As memory_cell = DirectCast(Me.c_eepromvalues(l_i_side).Item(l_s_adresse), memory_cell)
        Dim binstring As String = Right("00000000" & Dec2Bin(zelle.value), 8)
        ' Turns the bit number into a string position: 7 - start. For example, start 3 becomes
        ' position 4, and Substring(4, 4) then returns the low four bits.
        l_i_start = l_i_start - 7
        l_i_start = 0 - l_i_start '6 --> 1 links schieben
        'vorzeichen korrigieren

        If l_i_laenge > 8 Then
            ' The first byte supplies 8 - position bits, so length - 8 + position bits remain for
            ' the next address. For example, start 7 with length 12 takes all 8 bits here and 4
            ' from the next byte. Address 255 continues at 256, which the check above carries to
            ' address 0 of the next page.
            Return binstring.Substring(l_i_start) & Me.get_bits(l_i_side, CInt(l_s_adresse) + 1, 7, l_i_laenge - 8 + l_i_start)
        Else
            Return binstring.Substring(l_i_start, l_i_laenge)
        End If

    End Function

    ''' <summary>
    ''' Writes a bit field that may span several consecutive addresses, starting at bit l_i_start (7
    ''' being the most significant) of the first cell. Each cell is written through set_this_bits,
    ''' and the rest goes to the next address from bit 7 by recursion. The next address is formed
    ''' without a page carry.
    ''' </summary>
    Sub set_bits(ByVal l_i_side As Short, ByVal l_s_adresse As String, ByVal l_i_start As Short, ByVal l_s_bitfolge As String, ByVal l_i_laenge As Short)
        If resistent Then Exit Sub


        ' Left-pads with zeros, or cuts from the left, to exactly l_i_laenge characters. For
        ' example, "101" with length 5 becomes "00101".
        l_s_bitfolge = Right("000000000000000000000000000000" & l_s_bitfolge, l_i_laenge) 'Bitfolge links auffüllen, fix
        ' Counts the cells the field touches. For example, start 3 with length 6 gives ceiling((6
        ' + 7 - 3) / 8) = 2, and start 7 with length 8 gives exactly 1.
        Dim zellenzahl As Short = Math.Ceiling((l_s_bitfolge.Length + 7 - l_i_start) / 8)  'Anzahl der Zellen die beschrieben werden müssen, fix
        If l_s_bitfolge.Length > 8 Then
            ' A field longer than a byte hands over only its first eight characters; set_this_bits
            ' keeps just those that fit from the start bit onward.
            Me.set_this_bits(l_i_side, l_s_adresse, l_i_start, l_s_bitfolge.Substring(0, 8))

        Else
            Me.set_this_bits(l_i_side, l_s_adresse, l_i_start, l_s_bitfolge)
        End If
        If zellenzahl > 1 Then
            ' The first cell holds 1 + l_i_start bits (from bit l_i_start down to bit 0), so the
            ' remainder begins at that index. For start 3 with six bits, the last two bits go to
            ' bits 7 and 6 of the next address.
            Me.set_bits(l_i_side, CInt(l_s_adresse) + 1, 7, l_s_bitfolge.Substring(1 + l_i_start), l_s_bitfolge.Substring(1 + l_i_start).Length)
        End If

    End Sub

    ''' <summary>
    ''' Overlays the given bits onto one cell from bit l_i_start downward and drops anything past
    ''' bit 0. It sets Status to "e" on every call, even when the byte ends up unchanged.
    ''' </summary>
    Private Sub set_this_bits(ByVal l_i_side As Short, ByVal l_s_adresse As String, ByVal l_i_start As Short, ByVal l_s_bitfolge As String)
        If resistent Then Exit Sub
        Dim zelle As memory_cell = DirectCast(Me.c_eepromvalues(l_i_side).Item(l_s_adresse), memory_cell)
        Console.WriteLine("Neuer start: " & l_i_start)
        Console.WriteLine("Neue adresse: " & l_s_adresse)
        Console.WriteLine("Neue bitfolge: " & l_s_bitfolge)
        Dim binstring As String = Right("00000000" & Dec2Bin(zelle.value), 8)
        l_i_start = l_i_start - 7
        l_i_start = 0 - l_i_start '6 --> 1 links schieben
        Dim l_i_end As Short
        ' For example, a cell of "00000000" with start 5 and "11" gives position 2 and end 4, so
        ' the result is "00" & "11" & "0000" = "00110000".
        l_i_end = l_i_start + l_s_bitfolge.Length
        If l_i_end < 8 Then
            binstring = binstring.Substring(0, l_i_start) & l_s_bitfolge & binstring.Substring(l_i_end)
        Else
            ' When the bits reach or pass the end of the byte, no original tail is kept, and the
            ' excess characters are cut off when the value is stored.
            binstring = binstring.Substring(0, l_i_start) & l_s_bitfolge
        End If
        zelle.set_value(Bin2Dec(binstring.Substring(0, 8)))
        Console.WriteLine("Neuer Bin Wert: " & binstring)
        Console.WriteLine("Neuer Wert Zelle: " & zelle.value)
        Dim oldstatus As Char = Me.Status
        Me.Status = "e"
        Me.update_main_tree(oldstatus)

    End Sub

    ''' <summary>
    ''' Writes a single bit through set_this_bits, with the same 7-to-0 numbering that get_bit uses.
    ''' </summary>
    Sub set_bit(ByVal l_s_side As Short, ByVal l_s_adresse As String, ByVal l_i_index As Short, ByVal l_b_wert As Boolean)
        If resistent Then Exit Sub
        If l_b_wert = True Then
            set_this_bits(l_s_side, l_s_adresse, l_i_index, "1")
        Else
            set_this_bits(l_s_side, l_s_adresse, l_i_index, "0")
        End If
    End Sub
    ''' <summary>
    ''' Writes every changed four-byte group back to the device. Each group is sent as two two-byte
    ''' commands, read back and compared, with up to seven tries. At the end the owner's sendReset
    ''' is sent and Status becomes "g". Any exit with an error message leaves Status and the
    ''' remaining change flags unchanged, so a later call resends what is still marked.
    ''' </summary>
    Sub restore2bus()
        ' Owners whose fw_version is 4095 first get two identification commands.
        ' form_main.kennungsabfrage is raised and akt_device points at the owner while they are
        ' sent.
        If Me.o_owner.fw_version = 4095 Then
            form_main.kennungsabfrage = True
            form_main.akt_device = Me.o_owner
            SerialPort_senden(" " & "580" & Me.o_owner.s_class)
            Thread.Sleep(200)
            ' The serial number is always sent as five hex digits. For example, serialnumber 4660
            ' gives Hex "1234", padded to "01234", so the command is " 501234C0".
            SerialPort_senden(" 5" & Right("00000" & Hex(Me.o_owner.serialnumber), 5) & "C0")
            Thread.Sleep(1000)
            form_main.kennungsabfrage = False
        End If
        ' This dispatch follows the identification step, so virtual and checksum owners go through
        ' that step as well.
        If Me.virtualside > 0 Then
            Me.restore_v_eeprom_2bus()
            Exit Sub
        End If
        If Me.haschecksum Then
            Me.restore2bus_checksum()
            Exit Sub
        End If


        ' step1 is the page, step2 the last page to visit, and step3 the address within the page.
        Dim step1, step2, step3 As Short
        ' A read counter passed to speicher_lesen; it is reset to 2 after each try.
        Dim lesezaehler As Short = 0
        Form_Fortschritt.ProgressBar1.Value = 0
        Form_Fortschritt.b_abbrechen.Visible = False

        If Me.sides_are_continual = vbNullString And Me.o_owner.ToString.Contains("ipakl") Then 'Für den Fall, dass der Wert nicht gestetzt wurde, und es ein ipakl ist
            Me.sides_are_continual = True
        End If
        ' For a tLeser_M in grundzustand, a handshake runs before any page is written. The
        ' progress bar is hidden, the owner is selected, " 8800" is sent, and the code waits for
        ' the trace buffer (after its first character) to read "8801"; then it does the same for "
        ' 8880" and "8881".
        If TypeOf Me.o_owner Is tLeser_M Then
            Dim geraet As tLeser_M = CType(Me.o_owner, tLeser_M)
            If geraet.grundzustand Then
                Form_Fortschritt.ProgressBar1.Visible = False
                Form_Fortschritt.Text = set_string(641, "Datenübertragung")
                Form_Fortschritt.Label1.Text = set_string(937, "Grundzustand laden")
                Form_Fortschritt.Label2.Text = ""
                Form_Fortschritt.Show(form_main)
                My.Application.DoEvents()
                SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                Thread.Sleep(500)

                SerialPort_senden(" 8" & "10" & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                Thread.Sleep(400)
                SerialPort_senden(" 8800")
                Dim c_test As Integer = 0
                ' Polls every 500 ms and lets the message loop run once, at the tenth poll. After
                ' 30 polls, about 15 seconds, it reports an error and returns without writing any
                ' page.
                While form_main.s_TraceBuf.Substring(1) <> "8801"
                    Thread.Sleep(500)
                    If c_test = 10 Then
                        My.Application.DoEvents()
                    End If
                    c_test += 1
                    If c_test = 30 Then
                        Form_Fortschritt.ProgressBar1.Visible = True
                        Form_Fortschritt.Close()
                        MessageBox.Show(set_string(446, "Fehler beim Beschreiben"))
                        Exit Sub
                    End If
                End While
                SerialPort_senden(" 8880")
                c_test = 0
                While form_main.s_TraceBuf.Substring(1) <> "8881"
                    Thread.Sleep(500)
                    If c_test = 10 Then
                        My.Application.DoEvents()
                    End If
                    c_test += 1
                    If c_test = 30 Then
                        Form_Fortschritt.ProgressBar1.Visible = True
                        Form_Fortschritt.Close()
                        MessageBox.Show(set_string(446, "Fehler beim Beschreiben"))
                        Exit Sub
                    End If
                End While
                geraet.grundzustand = False



                Form_Fortschritt.ProgressBar1.Visible = True
            End If
        End If
        ' Matched by the owner's ToString text rather than its type. Before the " 8800" handshake
        ' this sequence writes bytes 0 and 1 of page 0 and selects the owner again.
        If Me.o_owner.ToString.Contains("FboDevice") Then
            Dim geraet As FboDevice = CType(Me.o_owner, FboDevice)
            If geraet.grundzustand Then
                Form_Fortschritt.ProgressBar1.Visible = False
                Form_Fortschritt.Text = set_string(641, "Datenübertragung")
                Form_Fortschritt.Label1.Text = set_string(937, "Grundzustand laden")
                Form_Fortschritt.Label2.Text = ""
                Form_Fortschritt.Show(form_main)
                My.Application.DoEvents()
                SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                Thread.Sleep(500)
                SerialPort_senden(" 8" & "10" & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                Thread.Sleep(400)
                ' The integer arguments become the keys "0" and "1", so this sends page 0's first
                ' two bytes as one " 82" write at address 00.
                SerialPort_senden(" 82" & "00" & Me.get_byte_hex(0, 0) & Me.get_byte_hex(0, 1))
                Thread.Sleep(250)
                SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                Thread.Sleep(500)
                SerialPort_senden(" 8" & "10" & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                Thread.Sleep(400)
                SerialPort_senden(" 8800")
                Dim c_test As Integer = 0
                While form_main.s_TraceBuf.Substring(1) <> "8801"
                    Thread.Sleep(500)
                    If c_test = 10 Then
                        My.Application.DoEvents()
                    End If
                    c_test += 1
                    If c_test = 30 Then
                        Form_Fortschritt.ProgressBar1.Visible = True
                        Form_Fortschritt.Close()
                        MessageBox.Show(set_string(446, "Fehler beim Beschreiben"))
                        Exit Sub
                    End If
                End While
                Form_Fortschritt.ProgressBar1.Visible = True
                geraet.grundzustand = False
            End If
        End If

        ' Exact-type match, so subclasses are not included. A single " 8880" is sent and either
        ' reply ends the wait; the extra 2-second pause follows a successful handshake.
        If Me.o_owner.GetType Is GetType(PagedDevice) Then
            Dim geraet As PagedDevice = CType(Me.o_owner, PagedDevice)
            If geraet.grundzustand Then
                Form_Fortschritt.ProgressBar1.Visible = False
                Form_Fortschritt.Text = set_string(641, "Datenübertragung")
                Form_Fortschritt.Label1.Text = set_string(937, "Grundzustand laden")
                Form_Fortschritt.Label2.Text = ""
                Form_Fortschritt.Show(form_main)
                My.Application.DoEvents()
                SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                Thread.Sleep(500)
                SerialPort_senden(" 8" & "10" & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                Thread.Sleep(400)
                SerialPort_senden(" 8880")
                Dim c_test As Integer = 0
                While Not (form_main.s_TraceBuf.Substring(1) = "8801" Or form_main.s_TraceBuf.Substring(1) = "8881")
                    Thread.Sleep(500)
                    If c_test = 10 Then
                        My.Application.DoEvents()
                    End If
                    c_test += 1
                    If c_test = 30 Then
                        Form_Fortschritt.ProgressBar1.Visible = True
                        Form_Fortschritt.Close()
                        MessageBox.Show(set_string(446, "Fehler beim Beschreiben"))
                        Exit Sub
                    End If
                End While
                Form_Fortschritt.ProgressBar1.Visible = True
                geraet.grundzustand = False
                Thread.Sleep(2000)
            End If
        End If
        ' The same single-command handshake as for PagedDevice, without the closing pause.
        If Me.o_owner.GetType Is GetType(Ami11603Module) Then
            Dim geraet As Ami11603Module = CType(Me.o_owner, Ami11603Module)
            If geraet.grundzustand Then
                Form_Fortschritt.ProgressBar1.Visible = False
                Form_Fortschritt.Text = set_string(641, "Datenübertragung")
                Form_Fortschritt.Label1.Text = set_string(937, "Grundzustand laden")
                Form_Fortschritt.Label2.Text = ""
                Form_Fortschritt.Show(form_main)
                My.Application.DoEvents()
                SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                Thread.Sleep(500)
                SerialPort_senden(" 8" & "10" & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                Thread.Sleep(400)
                SerialPort_senden(" 8880")
                Dim c_test As Integer = 0
                While Not (form_main.s_TraceBuf.Substring(1) = "8801" Or form_main.s_TraceBuf.Substring(1) = "8881")
                    Thread.Sleep(500)
                    If c_test = 10 Then
                        My.Application.DoEvents()
                    End If
                    c_test += 1
                    If c_test = 30 Then
                        Form_Fortschritt.ProgressBar1.Visible = True
                        Form_Fortschritt.Close()
                        MessageBox.Show(set_string(446, "Fehler beim Beschreiben"))
                        Exit Sub
                    End If
                End While
                Form_Fortschritt.ProgressBar1.Visible = True
                geraet.grundzustand = False
            End If
        End If


        ' The same single-command handshake again, for this exact owner type.
        If Me.o_owner.GetType Is GetType(Ami11110Module) Then
            Dim geraet As Ami11110Module = CType(Me.o_owner, Ami11110Module)
            If geraet.grundzustand Then
                Form_Fortschritt.ProgressBar1.Visible = False
                Form_Fortschritt.Text = set_string(641, "Datenübertragung")
                Form_Fortschritt.Label1.Text = set_string(937, "Grundzustand laden")
                Form_Fortschritt.Label2.Text = ""
                Form_Fortschritt.Show(form_main)
                My.Application.DoEvents()
                SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                Thread.Sleep(500)
                SerialPort_senden(" 8" & "10" & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                Thread.Sleep(400)
                SerialPort_senden(" 8880")
                Dim c_test As Integer = 0
                While Not (form_main.s_TraceBuf.Substring(1) = "8801" Or form_main.s_TraceBuf.Substring(1) = "8881")
                    Thread.Sleep(500)
                    If c_test = 10 Then
                        My.Application.DoEvents()
                    End If
                    c_test += 1
                    If c_test = 30 Then
                        Form_Fortschritt.ProgressBar1.Visible = True
                        Form_Fortschritt.Close()
                        MessageBox.Show(set_string(446, "Fehler beim Beschreiben"))
                        Exit Sub
                    End If
                End While
                Form_Fortschritt.ProgressBar1.Visible = True
                geraet.grundzustand = False
            End If
        End If
        If Me.sides_are_continual Then
            step2 = Me.sides
        Else 'ssides benutzen
            If Me.ssides = "0" Then
                ' Only the last digit bounds the loop. For example, sides = 13 gives 3, and the
                ' digit check below then skips page 2.
                step2 = Right(Me.sides.ToString, 1)
            Else
                step2 = Me.sides
            End If
        End If

        ' Page 0 is always a candidate. Every page in range must exist, since sideHasUpdates
        ' iterates it.
        For step1 = 0 To step2
            If Me.sideHasUpdates(step1) Then

                Dim continue_ As Boolean = False
                ' Pages are skipped by digit only when sides is not continual and ssides is "0";
                ' otherwise every page in range that has changes is written.
                If Not Me.sides_are_continual And step1 <> 0 And Me.ssides = "0" Then
                    If Not Me.sides.ToString.Contains(step1) Then
                        continue_ = True

                    End If

                End If
                If Not continue_ Then
                    Form_Fortschritt.Text = (set_string(641, "Datenübertragung"))
                    If Form_Fortschritt.Visible = False Then
                        Form_Fortschritt.Show(form_main)
                    End If
                    Form_Fortschritt.Label1.Text = (set_string(423, "Gerät: ")) & Me.o_owner.GetName()
                    Form_Fortschritt.Label2.Text = (set_string(439, "Daten werden auf EEPROM Seite:")) & step1 & (set_string(440, ""))

                    If step1 = 0 Then
                        ' Each progress step is one group of four cells; for example, 256 cells
                        ' give a maximum of 64. The Double result is rounded when it is stored in
                        ' the Integer property.
                        Form_Fortschritt.ProgressBar1.Maximum = Me.lenght1 / 4
                    Else
                        Form_Fortschritt.ProgressBar1.Maximum = Me.c_eepromvalues(step1).Count / 4
                    End If
                    Form_Fortschritt.ProgressBar1.Step = 1
                    My.Application.DoEvents()
                    SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                    Thread.Sleep(500)
                    'Sende die 8er Kennung
                    SerialPort_senden(" 81" & Hex(step1).Substring(0, 1) & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                    If step1 > 15 Then
                        Thread.Sleep(280)
                        SerialPort_senden(" 81" & Right("0" & Hex(step1), 2))

                    End If
                    Thread.Sleep(400)
                    ' A "%0" reply to the addressing stops the whole write. Pages already finished
                    ' keep their flags cleared.
                    If form_main.s_QBuf = "%0" Then
                        MessageBox.Show((set_string(1463, "Programmiermodus aktivieren")))
                        Form_Fortschritt.Close()
                        Exit Sub
                    End If
                    ' Keys step3 to step3+3 must all exist, so the page length has to be a
                    ' multiple of four; load_standard always produces multiples of eight.
                    For step3 = 0 To Me.c_eepromvalues(step1).Count - 1 Step 4
                        'Kurz überprüfen, ob die Zelle Veränderungen erfahren hat. Nur dann senden
                        Dim z1, z2, z3, z4 As memory_cell
                        z1 = Me.c_eepromvalues(step1).Item(CStr(step3))
                        z2 = Me.c_eepromvalues(step1).Item(CStr(step3 + 1))
                        z3 = Me.c_eepromvalues(step1).Item(CStr(step3 + 2))
                        z4 = Me.c_eepromvalues(step1).Item(CStr(step3 + 3))
                        ' Unchanged groups send nothing and only wait 40 ms before the progress
                        ' step.
                        If z1.b_changed Or z2.b_changed Or z3.b_changed Or z4.b_changed Then
                            ' Up to seven tries, numbered 0 to 6. From the second try on, the
                            ' owner is selected and the page addressed again before resending.
                            For step4 As Short = 0 To 6
                                If step4 > 0 Then
                                    SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                                    Thread.Sleep(250)
                                    'Sende die 8er Kennung
                                    SerialPort_senden(" 81" & Hex(step1).Substring(0, 1) & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                                    If step1 > 15 Then
                                        Thread.Sleep(280)
                                        SerialPort_senden(" 81" & Right("0" & Hex(step1), 2))

                                    End If
                                    Thread.Sleep(400)
                                End If
                                'Send both values, if one has changed. Will not resend the one not changed though
                                If z1.b_changed Or z2.b_changed Then
                                    ' The address is two hex digits followed by both bytes' hex.
                                    ' For example, step3 = 12 with cells "0A" and "FF" sends "
                                    ' 820C0AFF". Both cells of a pair are sent whenever either one
                                    ' changed.
                                    SerialPort_senden(" 82" & Right("00" & Hex(step3), 2) & z1.hexvalue & z2.hexvalue)
                                    Thread.Sleep(250)
                                End If
                                If z3.b_changed Or z4.b_changed Then
                                    SerialPort_senden(" 82" & Right("00" & Hex(step3 + 2), 2) & z3.hexvalue & z4.hexvalue)
                                    Thread.Sleep(250)
                                End If
                                ' Cleared so that only a reply produced by this read-back is
                                ' compared below.
                                form_main.s_QBuf = ""
                                ' Repeats as long as speicher_lesen answers "weiter", counting
                                ' attempts in lesezaehler. The reply is expected in
                                ' form_main.s_QBuf.
                                While speicher_lesen(step1, Right("00" & Hex(step3), 2), Me.o_owner.s_class.Substring(0, 1), Me.o_owner.serialnumber, lesezaehler) = "weiter"
                                    lesezaehler = lesezaehler + 1
                                End While
                                ' A nine-character reply carries one leading character and then
                                ' the four bytes as hex: characters 1 to 4 for the first pair and
                                ' 5 to 8 for the second. Only the pairs that were sent are
                                ' compared.
                                If form_main.s_QBuf.Length = 9 Then
                                    Dim comparison1, comparison2 As Boolean
                                    comparison1 = True
                                    comparison2 = True
                                    If z1.b_changed Or z2.b_changed Then
                                        comparison1 = form_main.s_QBuf.Substring(1, 4) = z1.hexvalue & z2.hexvalue
                                    End If
                                    If z3.b_changed Or z4.b_changed Then
                                        comparison2 = form_main.s_QBuf.Substring(5, 4) = z3.hexvalue & z4.hexvalue
                                    End If


                                    ' Only a full match clears all four flags and leaves the retry
                                    ' loop; a mismatch falls through to the next try.
                                    If comparison1 And comparison2 Then
                                        'Vergleichsergebnis war ok, weitere Adressen überprüfen oder Schleife verlassen
                                        z1.b_changed = False
                                        z2.b_changed = False
                                        z3.b_changed = False
                                        z4.b_changed = False
                                        Console.WriteLine("Vergleichsergebnis war ok")
                                        lesezaehler = 2
                                        Exit For
                                    End If
                                Else
                                    ' A reply of the wrong length on the seventh try is reported
                                    ' as the device not being found. Earlier tries address the
                                    ' page again and retry.
                                    If step4 = 6 Then
                                        Form_Fortschritt.Close()
                                        Console.WriteLine(form_main.s_QBuf)
                                        MessageBox.Show(set_string(445, "Gerät nicht gefunden"))
                                        Form_Fortschritt.Close()
                                        Exit Sub
                                    Else
                                        SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                                        Thread.Sleep(250)
                                        'Sende die 8er Kennung
                                        SerialPort_senden(" 81" & Hex(step1).Substring(0, 1) & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                                        If step1 > 15 Then
                                            Thread.Sleep(280)
                                            SerialPort_senden(" 81" & Right("0" & Hex(step1), 2))

                                        End If
                                        Thread.Sleep(400)
                                    End If
                                End If
                                ' Reached on the seventh try when the reply had the right length
                                ' but did not match.
                                If step4 = 6 Then 'Versuchszähler, Anzahl der Re-sends
                                    Form_Fortschritt.Close()
                                    MessageBox.Show((set_string(446, "Fehler beim Beschreiben")))
                                    Exit Sub
                                End If
                                lesezaehler = 2
                            Next
                        Else
                            Thread.Sleep(40)
                        End If
                        Form_Fortschritt.ProgressBar1.PerformStep()
                    Next
                End If
            End If
            ' Runs after every page, including skipped ones; the next page that has work shows the
            ' form again if it is not visible.
            Form_Fortschritt.Close()
        Next
        ' Sent only after all pages have gone through. Every error return above leaves without it.
        Modul_SP.SerialPort_senden(Me.o_owner.sendReset)
        Dim oldstatus As Char = Me.Status
        Me.Status = "g"
        Me.update_main_tree(oldstatus)

    End Sub

    ''' <summary>
    ''' Writes changed groups, accepting each send when s_QBuf reads "%1" afterwards. The sent cell
    ''' values are fed into a Checksum, and at the end the device's checksum must match it before
    ''' alles_unveraendert clears every flag. Unlike restore2bus, it runs no grundzustand handshake
    ''' and ignores ssides.
    ''' </summary>
    Sub restore2bus_checksum()
        '''''restore_v_eeprom_2bus_checksum
        If Me.virtualside > 0 Then
            Me.restore_v_eeprom_2bus_checksum()
            Exit Sub
        End If
        ''''''

        Dim cs As New Checksum

        Dim step1, step2, step3 As Short
        Form_Fortschritt.ProgressBar1.Value = 0
        Form_Fortschritt.b_abbrechen.Visible = False
        If Me.sides_are_continual = vbNullString And Me.o_owner.ToString.Contains("ipakl") Then 'Für den Fall, dass der Wert nicht gestetzt wurde, und es ein ipakl ist
            Me.sides_are_continual = True
        End If
        If Me.sides_are_continual Then
            step2 = Me.sides
        Else
            ' Always the last digit here, whatever ssides holds; for example, sides = 13 visits
            ' pages 0 to 3.
            step2 = Right(Me.sides.ToString, 1)
        End If
        For step1 = 0 To step2
            If Me.sideHasUpdates(step1) Then
                Dim continue_ As Boolean = False
                If Not Me.sides_are_continual And step1 <> 0 Then
                    If Not Me.sides.ToString.Contains(step1) Then
                        continue_ = True
                    End If
                End If
                If Not continue_ Then
                    Form_Fortschritt.Text = (set_string(641, "Datenübertragung"))
                    If Form_Fortschritt.Visible = False Then
                        Form_Fortschritt.Show(form_main)
                    End If
                    Form_Fortschritt.Label1.Text = (set_string(423, "Gerät: ")) & Me.o_owner.GetName()
                    Form_Fortschritt.Label2.Text = (set_string(439, "Daten werden auf EEPROM Seite:")) & step1 & (set_string(440, ""))

                    ' Every page, not only page 0, uses lenght1 as its progress range.
                    Form_Fortschritt.ProgressBar1.Maximum = Me.lenght1 / 4
                    Form_Fortschritt.ProgressBar1.Step = 1
                    My.Application.DoEvents()
                    SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                    Thread.Sleep(500)
                    'Sende die 8er Kennung
                    SerialPort_senden(" 81" & Hex(step1) & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                    Thread.Sleep(400)
                    For step3 = 0 To Me.c_eepromvalues(step1).Count - 1 Step 4
                        'Kurz überprüfen, ob die Zelle Veränderungen erfahren hat. Nur dann senden
                        Dim z1, z2, z3, z4 As memory_cell
                        z1 = Me.c_eepromvalues(step1).Item(CStr(step3))
                        z2 = Me.c_eepromvalues(step1).Item(CStr(step3 + 1))
                        z3 = Me.c_eepromvalues(step1).Item(CStr(step3 + 2))
                        z4 = Me.c_eepromvalues(step1).Item(CStr(step3 + 3))
                        If z1.b_changed Or z2.b_changed Or z3.b_changed Or z4.b_changed Then
                            For step4 As Short = 0 To 6
                                ' Cleared at the start of each try, so the "%1" has to arrive
                                ' during this try.
                                form_main.s_QBuf = ""
                                If step4 > 0 Then
                                    SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                                    Thread.Sleep(250)
                                    'Sende die 8er Kennung
                                    SerialPort_senden(" 81" & Hex(step1) & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                                    Thread.Sleep(400)
                                End If
                                'Send both values, if one has changed. Will not resend the one not changed though
                                If z1.b_changed Or z2.b_changed Then
                                    SerialPort_senden(" 82" & Right("00" & Hex(step3), 2) & z1.hexvalue & z2.hexvalue)
                                    ' Values go into the Checksum at slots 0 to 3 according to
                                    ' their position in the group, and only for pairs that were
                                    ' actually sent.
                                    cs.AddValue(0, z1.value)
                                    cs.AddValue(1, z2.value)
                                    Thread.Sleep(350)
                                End If
                                If z3.b_changed Or z4.b_changed Then
                                    SerialPort_senden(" 82" & Right("00" & Hex(step3 + 2), 2) & z3.hexvalue & z4.hexvalue)
                                    cs.AddValue(2, z3.value)
                                    cs.AddValue(3, z4.value)
                                    Thread.Sleep(350)
                                End If
                                ' On success the flags stay set; only the final checksum match
                                ' clears them, so after a checksum failure the next run sends
                                ' everything marked again.
                                If form_main.s_QBuf = "%1" Then
                                    Exit For
                                Else
                                    If step4 = 6 Then 'Versuchszähler, Anzahl der Re-sends
                                        Form_Fortschritt.Close()
                                        Console.WriteLine(form_main.s_QBuf)
                                        MessageBox.Show((set_string(445, "Gerät nicht gefunden")))
                                        Exit Sub
                                    Else
                                        SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                                        Thread.Sleep(250)
                                        'Sende die 8er Kennung
                                        SerialPort_senden(" 81" & Hex(step1) & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                                        Thread.Sleep(250)
                                    End If
                                End If
                            Next
                        Else
                            Thread.Sleep(40)
                        End If
                        Form_Fortschritt.ProgressBar1.PerformStep()
                    Next
                End If
                Form_Fortschritt.Close()
            End If
        Next
        ' The wait ends with an error and a reset after the tenth 250 ms poll, about 2.5 seconds.
        ' AndAlso keeps Substring from running on a shorter reply.
        If cs.wasChanged Then
            form_main.s_QBuf = ""
            SerialPort_senden(" 88C0")
            For step4 As Short = 1 To 100
                Thread.Sleep(250)
                If form_main.s_QBuf.Length = 9 AndAlso cs.ReturnAsString = form_main.s_QBuf.Substring(1) Then
                    Me.alles_unveraendert()
                    Exit For
                End If
                If step4 = 10 Then
                    'Nachricht und Abbruch
                    MessageBox.Show((set_string(446, "Fehler beim Beschreiben")))
                    ' The reset is sent on failure too, but Status keeps its old value.
                    Modul_SP.SerialPort_senden(Me.o_owner.sendReset)
                    Exit Sub
                End If
            Next
        End If
        ' Also reached when cs reports no change, in which case the flags are left as they were.
        Modul_SP.SerialPort_senden(Me.o_owner.sendReset)
        Dim oldstatus As Char = Me.Status
        Me.Status = "g"
        Me.update_main_tree(oldstatus)

    End Sub
    ''' <summary>
    ''' All data is read from page 0 (l_i_side is never assigned, so it stays 0) and sent in
    ''' 256-byte sub-pages. For example, step3 = 600 gives sub-page 2 and offset 88, sent as "58".
    ''' Read-back uses virtualside * 10 + sub-page as the page number, such as 32 for virtualside 3.
    ''' </summary>
    Sub restore_v_eeprom_2bus()
        If Me.haschecksum Then
            Me.restore_v_eeprom_2bus_checksum()
            Exit Sub
        End If

        ' Starting at -1 makes the first changed group trigger addressing. Sub-pages that hold no
        ' changed group are never addressed at all.
        Dim step1 As Short = -1
        Dim step2, step3 As Short
        step2 = 0
        Dim l_i_side As Short
        Dim laufv As Short
        Dim laufa As Short = -1
        Form_Fortschritt.ProgressBar1.Value = 0
        Form_Fortschritt.b_abbrechen.Visible = False
        Form_Fortschritt.Text = (set_string(641, "Datenübertragung"))
        Form_Fortschritt.Show(form_main)
        Form_Fortschritt.Label1.Text = (set_string(423, "Gerät: ")) & Me.o_owner.GetName()
        ' The progress advances once per group, changed or not, because PerformStep runs at the
        ' top of each iteration.
        Form_Fortschritt.ProgressBar1.Maximum = Me.c_eepromvalues(l_i_side).Count / 4
        Form_Fortschritt.ProgressBar1.Step = 1
        Form_Fortschritt.Label2.Text = ""
        My.Application.DoEvents()
        Thread.Sleep(3000)
        SerialPort_senden(" " & "580" & Me.o_owner.s_class)
        Thread.Sleep(500)
        For step3 = 0 To Me.c_eepromvalues(l_i_side).Count - 1 Step 4
            Form_Fortschritt.ProgressBar1.PerformStep()
            My.Application.DoEvents()
            'Kurz überprüfen, ob die Zelle Veränderungen erfahren hat. Nur dann senden
            Dim z1, z2, z3, z4 As memory_cell
            z1 = Me.c_eepromvalues(l_i_side).Item(CStr(step3))
            z2 = Me.c_eepromvalues(l_i_side).Item(CStr(step3 + 1))
            z3 = Me.c_eepromvalues(l_i_side).Item(CStr(step3 + 2))
            z4 = Me.c_eepromvalues(l_i_side).Item(CStr(step3 + 3))
            If z1.b_changed Or z2.b_changed Or z3.b_changed Or z4.b_changed Then

                ' Int truncates the quotient; for example, 600 / 256 = 2.34 gives sub-page 2, and
                ' 600 - 512 leaves offset 88.
                laufv = Int(step3 / 256)
                laufa = step3 - (laufv * 256)
                If laufv > step1 Then
                    'Neue Page erreicht, setzen
                    step1 = laufv
                    Form_Fortschritt.Label2.Text = (set_string(439, "Daten werden auf EEPROM Seite:")) & Me.virtualside & step1 & (set_string(440, ""))
                    My.Application.DoEvents()
                    step1 = laufv
                    ' Here the sub-page goes out in decimal, and the second command joins
                    ' virtualside and sub-page. For example, virtualside 3 and sub-page 2 send "
                    ' 8132".
                    SerialPort_senden(" 81" & step1 & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                    Thread.Sleep(250)
                    SerialPort_senden(" 81" & Me.virtualside & step1)
                End If
                For step4 As Short = 0 To 6
                    If step4 > 0 Then
                        SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                        Thread.Sleep(250)
                        'Sende die 8er Kennung
                        SerialPort_senden(" 81" & step1 & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                        Thread.Sleep(250)
                        SerialPort_senden(" 81" & Me.virtualside & step1)
                        Thread.Sleep(250)
                    End If
                    'Send both values, if one has changed. Will not resend the one not changed though
                    If z1.b_changed Or z2.b_changed Then
                        SerialPort_senden(" 82" & Right("00" & Hex(laufa), 2) & z1.hexvalue & z2.hexvalue)
                        Thread.Sleep(250)
                    End If
                    If z3.b_changed Or z4.b_changed Then
                        SerialPort_senden(" 82" & Right("00" & Hex(laufa + 2), 2) & z3.hexvalue & z4.hexvalue)
                        Thread.Sleep(250)
                    End If

                    form_main.s_QBuf = ""
                    ' step2 serves as the read counter here, with a 250 ms pause between "weiter"
                    ' answers.
                    While speicher_lesen(Me.virtualside * 10 + step1, Right("00" & Hex(laufa), 2), Me.o_owner.s_class.Substring(0, 1), Me.o_owner.serialnumber, step2) = "weiter"
                        step2 += 1
                        Thread.Sleep(250)
                    End While
                    Dim neu As Short = 0
                    ' While the buffer holds "%8", the code waits up to 40 polls of 200 ms, about
                    ' 8 seconds, before judging the reply.
                    While form_main.s_QBuf = "%8"
                        Thread.Sleep(200)
                        neu = neu + 1
                        If neu = 40 Then
                            Exit While
                        End If
                    End While


                    ' Judged the same way as in restore2bus: characters 1 to 4 and 5 to 8 against
                    ' the pairs that were sent, and the flags are cleared only on a full match.
                    If form_main.s_QBuf.Length = 9 Then

                        Dim comparison1, comparison2 As Boolean
                        comparison1 = True
                        comparison2 = True
                        If z1.b_changed Or z2.b_changed Then
                            comparison1 = form_main.s_QBuf.Substring(1, 4) = z1.hexvalue & z2.hexvalue
                        End If
                        If z3.b_changed Or z4.b_changed Then
                            comparison2 = form_main.s_QBuf.Substring(5, 4) = z3.hexvalue & z4.hexvalue
                        End If


                        If comparison1 And comparison2 Then
                            'Vergleichsergebnis war ok, weitere Adressen überprüfen oder Schleife verlassen
                            z1.b_changed = False
                            z2.b_changed = False
                            z3.b_changed = False
                            z4.b_changed = False
                            Console.WriteLine("Vergleichsergebnis war ok")
                            step2 = 2
                            Exit For
                        End If
                    Else
                        If step4 = 6 Then
                            Form_Fortschritt.Close()
                            Console.WriteLine(form_main.s_QBuf)
                            MessageBox.Show((set_string(445, "Gerät nicht gefunden")))
                            Exit Sub
                        Else
                            SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                            Thread.Sleep(250)
                            'Sende die 8er Kennung
                            SerialPort_senden(" 81" & step1 & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                            Thread.Sleep(250)
                            SerialPort_senden(" 81" & Me.virtualside & step1)
                            Thread.Sleep(250)
                        End If
                    End If
                    If step4 = 6 Then 'Versuchszähler, Anzahl der Re-sends
                        Form_Fortschritt.Close()
                        MessageBox.Show((set_string(446, "Fehler beim Beschreiben")))
                        Exit Sub
                    End If
                    ' The read counter is reset after each try.
                    step2 = 2
                Next
            End If
        Next
        Form_Fortschritt.Close()
        Modul_SP.SerialPort_senden(Me.o_owner.sendReset)
        Dim oldstatus As Char = Me.Status
        Me.Status = "g"
        Me.update_main_tree(oldstatus)

    End Sub

    ''' <summary>
    ''' Combines the virtual sub-page addressing of restore_v_eeprom_2bus with the checksum
    ''' confirmation of restore2bus_checksum. A try succeeds only when every pair sent in it is
    ''' followed within 250 ms by "%1".
    ''' </summary>
    Sub restore_v_eeprom_2bus_checksum()
        Dim cs As New Checksum
        Dim l_i_side, step3 As Short
        Dim step1 As Short = -1
        Dim laufv As Short
        Dim laufa As Short = -1
        Form_Fortschritt.ProgressBar1.Value = 0
        Form_Fortschritt.b_abbrechen.Visible = False
        Form_Fortschritt.Text = (set_string(641, "Datenübertragung"))
        Form_Fortschritt.Show(form_main)
        Form_Fortschritt.Label1.Text = (set_string(423, "Gerät: ")) & Me.o_owner.GetName()
        Form_Fortschritt.ProgressBar1.Maximum = Me.c_eepromvalues(l_i_side).Count / 4
        Form_Fortschritt.ProgressBar1.Step = 1
        Form_Fortschritt.Label2.Text = ""
        My.Application.DoEvents()
        Thread.Sleep(3000)
        SerialPort_senden(" " & "580" & Me.o_owner.s_class)
        Thread.Sleep(500)
        For step3 = 0 To Me.c_eepromvalues(l_i_side).Count - 1 Step 4
            Form_Fortschritt.ProgressBar1.PerformStep()
            My.Application.DoEvents()
            'Kurz überprüfen, ob die Zelle Veränderungen erfahren hat. Nur dann senden
            Dim z1, z2, z3, z4 As memory_cell
            z1 = Me.c_eepromvalues(l_i_side).Item(CStr(step3))
            z2 = Me.c_eepromvalues(l_i_side).Item(CStr(step3 + 1))
            z3 = Me.c_eepromvalues(l_i_side).Item(CStr(step3 + 2))
            z4 = Me.c_eepromvalues(l_i_side).Item(CStr(step3 + 3))
            If z1.b_changed Or z2.b_changed Or z3.b_changed Or z4.b_changed Then

                laufv = Int(step3 / 256)
                laufa = step3 - (laufv * 256)
                If laufv > step1 Then
                    'Neue Page erreicht, setzen
                    step1 = laufv
                    Form_Fortschritt.Label2.Text = (set_string(439, "Daten werden auf EEPROM Seite:")) & Me.virtualside & step1 & (set_string(440, ""))
                    My.Application.DoEvents()
                    step1 = laufv
                    SerialPort_senden(" 81" & step1 & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                    Thread.Sleep(250)
                    SerialPort_senden(" 81" & Me.virtualside & step1)
                End If
                For step4 As Short = 0 To 6
                    ' Stays True unless a pair that was sent is not answered with "%1". At least
                    ' one pair is always sent, because the group holds a change.
                    Dim break As Boolean = True
                    form_main.s_QBuf = ""
                    If step4 > 0 Then
                        SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                        Thread.Sleep(250)
                        'Sende die 8er Kennung
                        SerialPort_senden(" 81" & step1 & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                        Thread.Sleep(250)
                        SerialPort_senden(" 81" & Me.virtualside & step1)
                        Thread.Sleep(250)
                    End If
                    'Send both values, if one has changed. Will not resend the one not changed though
                    If z1.b_changed Or z2.b_changed Then
                        SerialPort_senden(" 82" & Right("00" & Hex(laufa), 2) & z1.hexvalue & z2.hexvalue)
                        cs.AddValue(0, z1.value)
                        cs.AddValue(1, z2.value)
                        Thread.Sleep(250)
                        If form_main.s_QBuf <> "%1" Then
                            break = False
                        End If
                    End If
                    If z3.b_changed Or z4.b_changed Then
                        ' Cleared again so the second pair is judged only by its own reply.
                        form_main.s_QBuf = ""
                        SerialPort_senden(" 82" & Right("00" & Hex(laufa + 2), 2) & z3.hexvalue & z4.hexvalue)
                        cs.AddValue(2, z3.value)
                        cs.AddValue(3, z4.value)

                        Thread.Sleep(250)
                        If form_main.s_QBuf <> "%1" Then
                            break = False
                        End If
                    End If
                    If break Then
                        Exit For
                    Else
                        If step4 = 6 Then
                            Form_Fortschritt.Close()
                            Console.WriteLine(form_main.s_QBuf)
                            MessageBox.Show((set_string(445, "Gerät nicht gefunden")))
                            Exit Sub
                        Else
                            SerialPort_senden(" " & "580" & Me.o_owner.s_class)
                            Thread.Sleep(250)
                            'Sende die 8er Kennung
                            SerialPort_senden(" 81" & step1 & Right("00000" & Hex(Me.o_owner.serialnumber), 5))
                            Thread.Sleep(250)
                            SerialPort_senden(" 81" & Me.virtualside & step1)
                            Thread.Sleep(250)
                        End If
                    End If

                Next
            End If
        Next
        Form_Fortschritt.Close()
        ' The same final checksum exchange as in restore2bus_checksum. Only a match clears the
        ' flags, and a failure sends the reset but leaves Status unchanged.
        If cs.wasChanged Then
            form_main.s_QBuf = ""
            SerialPort_senden(" 88C0")
            For step4 As Short = 1 To 100
                Thread.Sleep(250)
                If form_main.s_QBuf.Length = 9 AndAlso cs.ReturnAsString = form_main.s_QBuf.Substring(1) Then
                    Me.alles_unveraendert()
                    Exit For
                End If
                If step4 = 10 Then
                    'Nachricht und Abbruch
                    MessageBox.Show((set_string(446, "Fehler beim Beschreiben")))
                    Modul_SP.SerialPort_senden(Me.o_owner.sendReset)
                    Exit Sub
                End If
            Next
        End If
        Modul_SP.SerialPort_senden(Me.o_owner.sendReset)
        Dim oldstatus As Char = Me.Status
        Me.Status = "g"
        Me.update_main_tree(oldstatus)
    End Sub

    ''' <summary>
    ''' Marks every cell in every existing page as changed. With ignoreGZ False this happens only
    ''' while the owner's grundzustand is False; with True it always happens.
    ''' </summary>
    Sub alles_geaendert(Optional ByVal ignoreGZ As Object = False)
        'Alle Speicherzellen als geändert markieren und ggf. in GZ verlängern
        Dim step2 As Short
        ' Not CBool(Not x) reduces to the truth of ignoreGZ itself, so True passes the test
        ' without looking at grundzustand.
        If Not CBool(Not ignoreGZ) OrElse Me.o_owner.grundzustand = False Then
            For step2 = 0 To UBound(Me.c_eepromvalues)
                If Not Me.c_eepromvalues(step2) Is Nothing Then
                    For Each zelle As memory_cell In (Me.c_eepromvalues(step2))
                        zelle.b_changed = True
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clears every change flag in every existing page; the checksum routines call it once the
    ''' device's checksum matches.
    ''' </summary>
    Sub alles_unveraendert()
        'Alle Speicherzellen als nicht geändert markieren.
        Dim step2 As Short
        For step2 = 0 To UBound(Me.c_eepromvalues)
            If Not Me.c_eepromvalues(step2) Is Nothing Then
                For Each zelle As memory_cell In (Me.c_eepromvalues(step2))
                    zelle.b_changed = False
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' A copy of all pages with new Collections and cells, which later changes to this storage
    ''' leave as it was.
    ''' </summary>
    Function copy_values() As Collection()
        Dim ms As New System.IO.MemoryStream
        Dim fm As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        fm.Serialize(ms, Me.c_eepromvalues)
        ' Rewinding is needed because Serialize leaves the stream at its end, where Deserialize
        ' would find nothing to read. The copy works only while memory_cell is serializable.
        ms.Position = 0
        Return CType(fm.Deserialize(ms), Collection())
    End Function

    ''' <summary>
    ''' Clears the cell's change flag so no restore routine sends it, and sets the cell's own
    ''' resistent flag. The address is looked up by key.
    ''' </summary>
    Sub set_cell_unchangeable(ByVal side As Integer, ByVal address As String)
        Dim zelle As memory_cell = Me.c_eepromvalues(side).Item(address)
        zelle.b_changed = False
        zelle.resistent = True
    End Sub

    ''' <summary>
    ''' Rebuilds the tree only when the status letter actually changed, so repeated edits in state
    ''' "e" cost no refresh.
    ''' </summary>
    Private Sub update_main_tree(ByVal old_status As Char)
        If old_status <> Me.Status Then
            form_main.UpdateTree(False)
        End If
    End Sub

    ''' <summary>
    ''' Writes changed eight-byte groups through the FBI1210 using "-"-prefixed commands, framed by
    ''' "(0101" and "(0100". A probe first has to answer "-00". Each group is written with "-1",
    ''' read back with "-2" and compared as 16 hex digits, with up to seven tries. At the end Status
    ''' becomes "g"; no owner reset is sent.
    ''' </summary>
    Sub restore2fbi1210()
        Form_Fortschritt.ProgressBar1.Value = 0
        Form_Fortschritt.b_abbrechen.Visible = False
        SerialPort_senden("(0101")
        Thread.Sleep(100)
        Dim step1, step2 As Short
        Dim step3 As Short
        Dim l_b_unths As Boolean
        Dim l_sc_device As Char = "3"
        ' Matches exact types: the two module types use "C", TcuDevice uses "7", and every other
        ' owner uses "3".
        Select Case Me.o_owner.GetType
            Case GetType(Ami11110Module), GetType(Ami11603Module)
                l_sc_device = "C"
            Case GetType(TcuDevice)
                l_sc_device = "7"
            Case Else
                l_sc_device = "3"
        End Select

        SerialPort_senden("-0" & l_sc_device & "A000000000000000000000")
        Thread.Sleep(100)

        ' A probe answer other than "-00" ends the run with a message and closes the frame with
        ' "(0100".
        If form_main.s_QBuf <> "-00" Then
            MessageBox.Show("Kein passender EEPROM im FBI1210")
            SerialPort_senden("(0100")
            Exit Sub
        End If


        If Me.sides_are_continual Then
            step2 = Me.sides
        Else
            If ssides = "0" Then
                step2 = Right(Me.sides.ToString, 1)
            Else
                step2 = Me.sides
            End If
        End If
        For step1 = 0 To step2
            If Me.sideHasUpdates(step1) Then
                l_b_unths = False
                If Not Me.sides_are_continual And step1 <> 0 And Me.ssides = "0" Then
                    If Not Me.sides.ToString.Contains(step1) Then
                        l_b_unths = True
                    End If
                End If

                If Not l_b_unths Then
                    Form_Fortschritt.Text = (set_string(641, "Datenübertragung"))
                    If Form_Fortschritt.Visible = False Then
                        Form_Fortschritt.Show(form_main)
                    End If
                    Form_Fortschritt.Label1.Text = (set_string(423, "Gerät: ")) & Me.o_owner.GetName()
                    Form_Fortschritt.Label2.Text = (set_string(439, "Daten werden auf EEPROM Seite:")) & step1 & (set_string(440, ""))
                    If step1 = 0 Then
                        ' Each progress step here stands for a group of eight cells.
                        Form_Fortschritt.ProgressBar1.Maximum = Me.lenght1 / 8
                    Else
                        Form_Fortschritt.ProgressBar1.Maximum = Me.c_eepromvalues(step1).Count / 8
                    End If
                    Form_Fortschritt.ProgressBar1.Step = 1
                    My.Application.DoEvents()
                    Thread.Sleep(400)
                    If form_main.s_QBuf = "%0" Then
                        MessageBox.Show((set_string(1463, "Programmiermodus aktivieren")))
                        Form_Fortschritt.Close()
                        Exit Sub
                    End If
                    ' VB evaluates a For loop's end value once, so reusing step2 here does not
                    ' change how many pages the outer loop visits. Keys step2 to step2+7 must
                    ' exist, so the page length has to be a multiple of eight.
                    For step2 = 0 To Me.c_eepromvalues(step1).Count - 1 Step 8
                        Dim sendstring As String = ""
                        Dim z1, z2, z3, z4, z5, z6, z7, z8 As memory_cell

                        z1 = Me.c_eepromvalues(step1).Item(CStr(step2))
                        z2 = Me.c_eepromvalues(step1).Item(CStr(step2 + 1))
                        z3 = Me.c_eepromvalues(step1).Item(CStr(step2 + 2))
                        z4 = Me.c_eepromvalues(step1).Item(CStr(step2 + 3))
                        z5 = Me.c_eepromvalues(step1).Item(CStr(step2 + 4))
                        z6 = Me.c_eepromvalues(step1).Item(CStr(step2 + 5))
                        z7 = Me.c_eepromvalues(step1).Item(CStr(step2 + 6))
                        z8 = Me.c_eepromvalues(step1).Item(CStr(step2 + 7))

                        If z1.b_changed Or z2.b_changed Or z3.b_changed Or z4.b_changed Or z5.b_changed Or z6.b_changed Or z7.b_changed Or z8.b_changed Then
                            For step3 = 0 To 6
                                ' Page and address each become two hex digits. For example, page 1
                                ' and address 40 give "0128".
                                sendstring = Right("00" & Hex(step1), 2) & Right("00" & Hex(step2), 2)
                                'Kennung senden
                                SerialPort_senden("-1" & l_sc_device & "A0" & sendstring & z1.hexvalue & z2.hexvalue & z3.hexvalue & z4.hexvalue & z5.hexvalue & z6.hexvalue & z7.hexvalue & z8.hexvalue)
                                Thread.Sleep(100)
                                'Vergleichswert abfragen
                                form_main.s_QBuf = ""
                                ' The sixteen zeros fill the data field of the read request.
                                SerialPort_senden("-2" & l_sc_device & "A0" & sendstring & "0000000000000000")
                                Thread.Sleep(100)
                                ' A valid reply has one leading character followed by the eight
                                ' bytes as 16 hex digits; only an exact match clears the eight
                                ' flags.
                                If form_main.s_QBuf.Length = 17 Then
                                    If form_main.s_QBuf.Substring(1, 16) = z1.hexvalue & z2.hexvalue & z3.hexvalue & z4.hexvalue & z5.hexvalue & z6.hexvalue & z7.hexvalue & z8.hexvalue Then
                                        'Vergleichsergebnis war ok, weitere Adressen überprüfen oder Schleife verlassen
                                        z1.b_changed = False
                                        z2.b_changed = False
                                        z3.b_changed = False
                                        z4.b_changed = False
                                        z5.b_changed = False
                                        z6.b_changed = False
                                        z7.b_changed = False
                                        z8.b_changed = False
                                        Console.WriteLine("Vergleichsergebnis war ok")
                                        Exit For
                                    End If
                                Else
                                    ' No re-addressing happens between tries here, unlike the bus
                                    ' routines; the same write and read are simply repeated.
                                    If step3 = 6 Then
                                        Form_Fortschritt.Close()
                                        Console.WriteLine(form_main.s_QBuf)
                                        MessageBox.Show((set_string(445, "Gerät nicht gefunden")))
                                        Form_Fortschritt.Close()
                                        SerialPort_senden("(0100")
                                        Exit Sub
                                    End If
                                End If
                                If step3 = 6 Then 'Versuchszähler, Anzahl der Re-sends
                                    Form_Fortschritt.Close()
                                    MessageBox.Show((set_string(446, "Fehler beim Beschreiben")))
                                    SerialPort_senden("(0100")
                                    Exit Sub
                                End If
                            Next
                        Else
                            Thread.Sleep(40)
                        End If
                        Form_Fortschritt.ProgressBar1.PerformStep()
                    Next
                End If
                Form_Fortschritt.Close()
            End If
        Next
        Dim oldstatus As Char = Me.Status
        Me.Status = "g"
        Me.update_main_tree(oldstatus)
        ' Closes the frame opened by "(0101"; every error exit after the probe sends it too.
        SerialPort_senden("(0100")
    End Sub



End Class
