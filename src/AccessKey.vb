' Models one access key, a hex-coded identifier with a name, and tracks which readers hold a copy
' of it. Each copy is a registereintrag stored in MyLeser under the reader's serial number. A
' registereintrag turns a slot number into an eeprom side and byte offset for an 8-byte record.
' register writes the key into bytes 1 to 6 of that record, Funktion_setzen writes the record's
' first byte, and deregister sets bit 7 of that byte to mark the record free.
Option Compare Text

<Serializable()> _
Public Class AccessKey
    ''' <summary>WiegandLeser Object</summary>
    Public MyLeser As New Collection

    Private mykey As String
    Private myfunction As Short = 0
    Private myname As String
    ''' <summary>
    ''' Chooses the order ToString uses: True puts the name first, False puts the key first.
    ''' </summary>
    Public sortnames As Boolean = False

    ''' <summary>Waran erkennt man was für ein Key es ist (8Bit hex kodiert)</summary>
    Public Property Key() As String
        Get
            Return mykey
        End Get
        Set(ByVal value As String)
            mykey = value
        End Set
    End Property

    Public Property funktion() As Short
        Get
            Return myfunction
        End Get
        Set(ByVal value As Short)
            myfunction = value
        End Set
    End Property

    ''' <summary>Bezeichnung</summary>
    Public Property Bezeichnung() As String
        Get
            Return myname
        End Get
        Set(ByVal value As String)
            myname = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        If sortnames = True Then
            Return Bezeichnung & ": " & Key
        Else
            Return Key & ": " & Bezeichnung
        End If
    End Function

    ''' <summary>Neuen Key anlegen</summary>
    ''' <param name="lkey">welcher key</param>
    ''' <param name="lname">wie heisst er</param>
    Public Sub New(ByVal lkey As String, ByVal lname As String)
        Bezeichnung = lname
        Key = lkey
    End Sub

    ''' <summary>
    ''' Key at this iKEY registrieren
    ''' </summary>
    ''' <param name="sn">Seriennummer des Lesers</param>
    ''' <param name="speicher">eepromspeicher</param>
    ''' <param name="speicherplatz">wo soll er abgelegt werden</param>
    Public Sub register(ByVal sn As String, ByVal speicher As eeprom, ByVal speicherplatz As Integer)
        ' A reader gets the key at most once; calling again with the same serial number changes
        ' neither the eeprom nor the collection.
        If Not MyLeser.Contains(sn) Then
            Dim neu As New registereintrag(sn, speicher, speicherplatz)

            Dim i As Integer = 0
            Do
                ' Writes six bytes into record bytes 1 to 6, after the slot's first byte, and
                ' leaves the first byte alone. mybyte(0) holds the last two hex digits of Key, so
                ' the key is stored lowest pair first: record byte 1 gets characters 10-11 and
                ' byte 6 gets characters 0-1.
                speicher.set_byte(neu.myside, (neu.mybyte + 1 + i), mybyte(i), True)
                i = i + 1
            Loop Until i > 5

            MyLeser.Add(neu, sn)
        End If
    End Sub

    ''' <summary>
    ''' key austragen
    ''' </summary>
    ''' <param name="sn">Seriennummer des Lesers</param>
    Public Sub deregister(ByVal sn As String)
        If MyLeser.Contains(sn) Then
            Dim eintrag As registereintrag = MyLeser.Item(sn)
            ' Setting bit 7 of the record's first byte frees the slot; ipakl.freierplatz hands out
            ' exactly such slots. The six key bytes stay in the eeprom.
            eintrag.speicher.set_bit(eintrag.myside, eintrag.mybyte, 7, True)
            MyLeser.Remove(sn)
        End If
    End Sub

    ''' <summary>
    ''' alle Key Dereg
    ''' </summary>
    Public Sub deregisterall()
        Dim eintrag As registereintrag
        For Each eintrag In MyLeser
            eintrag.speicher.set_bit(eintrag.myside, eintrag.mybyte, 7, True)
        Next eintrag
        ' Every record is marked free first, and then the whole map is emptied in one step.
        MyLeser.Clear()
    End Sub

    ''' <summary>
    ''' Ist der Key schon im Leser vorhanden?
    ''' </summary>
    Public Function isactiv(ByVal sn As String) As Boolean
        Return MyLeser.Contains(sn)
    End Function
    Private Function mybyte(ByVal i As Integer)
        ' Reads byte i of the key counting from the right, parsed as hex by Val. i = 0 takes
        ' characters 10-11 and i = 5 takes characters 0-1, so Key needs at least 12 characters; a
        ' key ending in "3F" gives 63 for i = 0.
        Return Val("&H" & Key.Substring(10 - i * 2, 2))
    End Function

    ''' <summary>
    ''' One stored copy of a key: the reader's eeprom, the slot number in it and the reader's serial
    ''' number.
    ''' </summary>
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
        Public Function myside()
            Dim device As Integer
            ' Slots 1-28 lie on side 0, each later side holds 32 slots, and side 7 holds 221-250.
            ' A slot outside 1-250 matches no case and gives side 0.
            Select Case speicherplatz
                Case 1 To 28 'AS-Adresse
                    device = 0
                Case 29 To 60
                    device = 1
                Case 61 To 92
                    device = 2
                Case 93 To 124
                    device = 3
                Case 125 To 156
                    device = 4
                Case 157 To 188
                    device = 5
                Case 189 To 220
                    device = 6
                Case 221 To 250
                    device = 7
            End Select
            Return device
        End Function
        Public Function mybyte()
            Dim lbyte As Integer
            Select Case speicherplatz
                Case 1 To 28 'AS-Adresse
                    ' Each record is 8 bytes. On side 0 the records start at byte 32, so slot 28
                    ' begins at 32 + 27*8 = 248. On other sides they start at byte 0, so slot 29
                    ' is side 1 byte 0 and slot 250 is side 7 byte 232.
                    lbyte = 32 + (speicherplatz - 1) * 8
                Case 29 To 60
                    lbyte = (speicherplatz - 29) * 8
                Case 61 To 92
                    lbyte = (speicherplatz - 61) * 8
                Case 93 To 124
                    lbyte = (speicherplatz - 93) * 8
                Case 125 To 156
                    lbyte = (speicherplatz - 125) * 8
                Case 157 To 188
                    lbyte = (speicherplatz - 157) * 8
                Case 189 To 220
                    lbyte = (speicherplatz - 189) * 8
                Case 221 To 250
                    lbyte = (speicherplatz - 221) * 8
            End Select
            Return lbyte
        End Function
        Public Sub funktion()

        End Sub

    End Class

    Public Sub Funktion_setzen(ByVal sn As String, ByVal funktionsnr As Integer)
        ' The record is fetched with Item and no Contains check first, so sn must already be
        ' registered.
        Dim eintrag As registereintrag = MyLeser.Item(sn)
        ' Function 0 writes 64 and function 1 writes 65 to the record's first byte; both leave bit
        ' 7 clear, so the slot stays taken. Any other number writes nothing.
        Select Case funktionsnr
            Case 0
                'türöffner
                eintrag.speicher.set_byte(eintrag.myside, eintrag.mybyte, 64, True)
            Case 1
                eintrag.speicher.set_byte(eintrag.myside, eintrag.mybyte, 64 + 1, True)
        End Select
    End Sub

    Public Function Funktion_auslesen(ByVal sn As String)
        Dim eintrag As registereintrag = MyLeser.Item(sn)
        Dim ret As String
        ' The two-digit bit text maps "00" to 0, "01" to 1 and anything else to Nothing, so the
        ' result is an Object.
        ret = eintrag.speicher.get_bits(eintrag.myside, eintrag.mybyte, 1, 2)
        If ret = "00" Then
            Return 0
        ElseIf ret = "01" Then
            Return 1
        Else
            Return Nothing
        End If
    End Function

    Public Function printMe(ByVal sn As String) As String
        Dim ret As String = ToString()

        ' Only readers that hold this key get the arrow and a function text. set_string is given a
        ' text number and a default German text.
        If MyLeser.Contains(sn) Then
            ret = ret & " --> "
            Dim button As Object = Funktion_auslesen(sn)
            If button IsNot Nothing AndAlso button = 0 Then
                ret = ret & set_string(756, "Türöffner mit AS-Adresse")
            ElseIf button = 1 Then
                ret = ret & set_string(757, "Steuerfunktion 1 mit eigener Seriennummer")
            End If
        End If

        Return ret
    End Function

End Class
