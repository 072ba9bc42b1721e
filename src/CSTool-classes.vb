' Tracks which access keys are enrolled on which reader and keeps the reader's EEPROM in step. A
' key holds its hex code and a collection of enrolment entries, each keyed by a reader serial
' number and pointing at an eight-byte slot in that reader's EEPROM. Slots are numbered 1 to 256
' across eight sides of 32 slots each. A slot whose first byte has bit 7 set counts as free. The
' reader's freierplatz claims such a slot and returns its number, which register then uses to
' write the key bytes, while deregister sets bit 7 again to release the slot.
Option Explicit On
<Serializable()> _
Public Class tkey_m
    ''' <summary>
    ''' Enrolment entries of type registereintrag, keyed by reader serial number, so a key is
    ''' enrolled at most once per reader.
    ''' </summary>
    Public MyMLeser As New Collection
    Private mykey As String
    Public Property Key As String
        Get
            Return mykey
        End Get
        Set(value As String)
            mykey = value
        End Set
    End Property
    Private myfunction As Short = 0
    Public Property funktion As Short
        Get
            Return myfunction
        End Get
        Set(value As Short)
            myfunction = value
        End Set
    End Property
    Private myname As String
    Public Property Bezeichnung As String
        Get
            Return myname
        End Get
        Set(value As String)
            myname = value
        End Set
    End Property
    Public sortnames As Boolean = False
    ''' <summary>
    ''' sortnames only swaps the order. For key "0A1B2C3D" and name "Door", the result is "0A1B2C3D:
    ''' Door", or "Door: 0A1B2C3D" when sortnames is set.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim rv As String
        If sortnames Then
            rv = myname & ": " & mykey
        Else
            rv = mykey & ": " & myname
        End If
        Return rv
    End Function
    Public Sub New(ByVal lkey As String, ByVal lname As String)
        myname = lname
        mykey = lkey
    End Sub
    ''' <summary>
    ''' speicherplatz should come from freierplatz, which has already written 64 into the slot's
    ''' first byte. This method fills slot bytes 2 to 5 with the four key bytes. A serial number
    ''' that is already registered is ignored, so it is neither written again nor added twice.
    ''' </summary>
    Public Sub register(ByVal sn As String, ByVal speicher As eeprom, ByVal speicherplatz As Integer)
        If MyMLeser.Contains(sn) Then
        Else
            Dim temp As New registereintrag(sn, speicher, speicherplatz)
            For i As Integer = 0 To 3
                speicher.set_byte(temp.myside(), temp.mybyte() + 2 + i, mybyte(i), True)
            Next
            MyMLeser.Add(temp, sn)
        End If
    End Sub
    Public Sub deregister(ByVal sn As String)
        If MyMLeser.Contains(sn) Then
            Dim temp As registereintrag = DirectCast(MyMLeser(sn), registereintrag)
            ' Setting bit 7 of the slot's first byte marks it free again, so freierplatz can hand
            ' it out later.
            temp.speicher.set_bit(temp.myside(), temp.mybyte(), 7, True)
            MyMLeser.Remove(sn)
        Else

        End If
    End Sub
    ''' <summary>
    ''' Frees every slot this key holds, on every reader, before the collection is emptied.
    ''' </summary>
    Public Sub deregisterall()
        Dim temp As registereintrag
        For Each temp In MyMLeser
            temp.speicher.set_bit(temp.myside(), temp.mybyte(), 7, True)
        Next
        MyMLeser.Clear()
    End Sub
    Public Function isactiv(ByVal sn As String) As Boolean
        Return MyMLeser.Contains(sn)
    End Function
    ''' <summary>
    ''' Reads hex pair i of the key, so i from 0 to 3 needs a key of at least eight hex characters.
    ''' For key "0A1B2C3D", i = 2 gives "2C", which is 44.
    ''' </summary>
    Private Function mybyte(ByVal i As Integer)
        Return Val("&H" & mykey.Substring(i * 2, 2))
    End Function
    ''' <summary>
    ''' Writes 64 plus the function number over the slot's whole first byte, so bit 7 stays clear
    ''' and the slot remains taken. For example, funktionsnr 5 writes 69. A serial number not in
    ''' MyMLeser makes the Collection lookup throw.
    ''' </summary>
    Public Sub Funktion_setzen(ByVal sn As String, ByVal funktionsnr As Integer)
        Dim temp As registereintrag = DirectCast(MyMLeser(sn), registereintrag)
        temp.speicher.set_byte(temp.myside(), temp.mybyte(), CByte(64 + funktionsnr), True)
    End Sub
    ''' <summary>
    ''' Converts the bits that get_bits returns from the slot's first byte into a number. Like
    ''' Funktion_setzen, it throws for a serial number that is not registered.
    ''' </summary>
    Public Function Funktion_auslesen(ByVal sn As String) As Integer
        Dim Temp As registereintrag = DirectCast(MyMLeser(sn), registereintrag)
        Return Bin2Dec(Temp.speicher.get_bits(Temp.myside(), Temp.mybyte(), 3, 4))
    End Function
    ''' <summary>
    ''' Adds text only when the key is enrolled on this reader. A value outside 0 to 15 leaves just
    ''' the trailing " --&gt; ".
    ''' </summary>
    Public Function printMe(ByVal sn As String) As String
        Dim rv As String = ToString()
        If MyMLeser.Contains(sn) Then
            rv += " --> "
            Select Case Funktion_auslesen(sn)
                Case 0
                    rv += set_string(756, "Türöffner mit AS-Adresse")
                Case 1
                    rv += set_string(757, "Steuerfunktion 1 mit eigener Seriennummer")
                Case 2
                    rv += set_string(1103, "Freies Protokoll 1")
                Case 3
                    rv += set_string(1104, "Freies Protokoll 2")
                Case 4
                    rv += set_string(1105, "Freies Protokoll 3")
                Case 5
                    rv += set_string(1106, "Freies Protokoll 4")
                Case 6
                    rv += set_string(1107, "Steuerfunktion 71")
                Case 7
                    rv += set_string(1108, "Steuerfunktion 72")
                Case 8
                    rv += set_string(1109, "Steuerfunktion 73")
                Case 9
                    rv += set_string(1110, "Steuerfunktion 74")
                Case 10
                    rv += set_string(1111, "Steuerfunktion 75")
                Case 11
                    rv += set_string(1112, "Steuerfunktion 76")
                Case 12
                    rv += set_string(1113, "Steuerfunktion 77")
                Case 13
                    rv += set_string(1114, "Steuerfunktion 78")
                Case 14
                    rv += set_string(1115, "Steuerfunktion 79")
                Case 15
                    rv += set_string(1116, "Steuerfunktion 80")
            End Select
        End If
        Return rv
    End Function
    <Serializable()> _
    Public Class registereintrag
        Public speicher As eeprom
        Public speicherplatz As Integer
        Public station As String
        Public Sub New(ByVal l_station As String, ByVal l_speicher As eeprom, ByVal l_speicherplatz As Integer)
            speicher = l_speicher
            speicherplatz = l_speicherplatz
            station = l_station
        End Sub
        ''' <summary>
        ''' Each side holds 32 slots. For example, slot 40 falls in 33 to 64, so side 2. Slot
        ''' numbers outside 1 to 256 fall through to 0.
        ''' </summary>
        Public Function myside()
            Select Case speicherplatz
                Case 1 To 32
                    Return 1
                Case 33 To 64
                    Return 2
                Case 65 To 96
                    Return 3
                Case 97 To 128
                    Return 4
                Case 129 To 160
                    Return 5
                Case 161 To 192
                    Return 6
                Case 193 To 224
                    Return 7
                Case 225 To 256
                    Return 8
            End Select
            Return 0
        End Function
        ''' <summary>
        ''' Each slot occupies eight bytes, so a side spans offsets 0 to 248. Slot 40 gives (40 -
        ''' 33) * 8 = 56. Out-of-range slots give 0.
        ''' </summary>
        Public Function mybyte()
            Select Case speicherplatz
                Case 1 To 32
                    Return (speicherplatz - 1) * 8
                Case 33 To 64
                    Return (speicherplatz - 33) * 8
                Case 65 To 96
                    Return (speicherplatz - 65) * 8
                Case 97 To 128
                    Return (speicherplatz - 97) * 8
                Case 129 To 160
                    Return (speicherplatz - 129) * 8
                Case 161 To 192
                    Return (speicherplatz - 161) * 8
                Case 193 To 224
                    Return (speicherplatz - 193) * 8
                Case 225 To 256
                    Return (speicherplatz - 225) * 8
            End Select
            Return 0
        End Function
        Public Sub funktion()

        End Sub
    End Class
End Class

<Serializable()>
Public Class tLeser_M
    Inherits ami_modul
    ''' <summary>
    ''' Takes over the fields and children of the existing device, then sets the display name from
    ''' the reader type. Only type 3 also sets hersteller. The storage is sized to eight sides of
    ''' 256 by 256.
    ''' </summary>
    Sub New(ByVal olddevice As obdavio_device, ByVal type As Integer)
        s_class = "B"
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        childs = olddevice.childs
        lesertyp = type
        icon = 0
        Select Case type
            Case 0
                s_name = "PAKL-M:"
            Case 1
                s_name = "tPAKL-M:"
            Case 2
                s_name = "tLeser-M:"
            Case 3
                s_name = "AMI12300:"
                hersteller = 3
        End Select
        i_treenode = 4
        o_stoarage.lenght1 = 256
        o_stoarage.lenght2 = 256
        o_stoarage.sides = 8

    End Sub
    Public lesertyp As Integer
    ''' <summary>
    ''' Releases this reader's slot on every project key, so keys do not keep entries for a removed
    ''' device.
    ''' </summary>
    Public Overrides Sub CleanUp()
        If Not myprojekt Is Nothing Then
            For Each s_key As tkey_m In myprojekt.AC_M_Keylist
                s_key.deregister(serialnumber)
            Next
        End If
    End Sub
    ''' <summary>
    ''' If the storage is not already selected, it must load from the device first. If that load
    ''' fails, the dialog is disposed and False is returned without showing anything.
    ''' </summary>
    Public Overrides Function show_me() As Boolean
        Dim dialog As New dialog_tLeser_M
        dialog.myowner = Me
        set_mdi_client(dialog)

        If o_stoarage.selected Then
        ElseIf o_stoarage.load_from_device = False Then
            dialog.Dispose()
            Return False
        End If

        dialog.Show()
        myfenster = dialog
        Return True
    End Function
    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\tLeser-M\tleser-m1.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\tLeser-M\tleser-m2.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\tLeser-M\tleser-m2.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\tLeser-M\tleser-m2.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\tLeser-M\tleser-m2.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\tLeser-M\tleser-m2.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\tLeser-M\tleser-m2.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\tLeser-M\tleser-m2.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\tLeser-M\tleser-m2.eep", _
                                 "leer")
        ' The serial number is left-padded to six characters and written as three hex bytes. For
        ' example, "1A2B" becomes "001A2B", giving bytes 0, 26 and 43 at side 0, offsets 24 to 26.
        Dim sn As String = Right("000000" & serialnumber, 6)
        o_stoarage.set_byte(0, 24, CInt("&h" & sn.Substring(0, 2)), False)
        o_stoarage.set_byte(0, 25, CInt("&h" & sn.Substring(2, 2)), False)
        o_stoarage.set_byte(0, 26, CInt("&h" & sn.Substring(4, 2)), False)
        ' PAKL variants get 32 in byte 6, and the changed flag of the cell at index 7 in side 0's
        ' list is reset.
        If GetName().Contains("PAKL") Then
            o_stoarage.set_byte(0, 6, 32, False)
            DirectCast(o_stoarage.c_eepromvalues(0)(7), memory_cell).b_changed = False
        End If
        ' Once grundzustand is set, sn_aendern no longer passes serial number changes to the base
        ' class.
        grundzustand = True
    End Sub
    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If grundzustand Then

        Else
            MyBase.sn_aendern(sn_neu)
        End If
    End Sub
    ''' <summary>
    ''' Scans side 1 to 8 and offsets 0 to 248 in slot order, counting slot numbers from 1, so the
    ''' result matches myside and mybyte. The first slot with bit 7 set is claimed by writing 64
    ''' into it. For example, side 2 at offset 16 returns 32 + 3 = 35.
    ''' </summary>
    Public Function freierplatz() As Integer
        Dim ret As Integer = 1
        For i1 As Integer = 1 To 8
            For i2 As Integer = 0 To 248 Step 8
                If o_stoarage.get_bit(CShort(i1), CStr(i2), 7) Then
                    o_stoarage.set_byte(CShort(i1), CStr(i2), 64, True)
                    Return ret
                Else
                    ret += 1
                    ' After all 256 slots are checked without finding a free one, ret becomes 257
                    ' and -1 is returned.
                    If ret > 256 Then
                        Return -1
                    End If
                End If
            Next
        Next
    End Function
End Class
