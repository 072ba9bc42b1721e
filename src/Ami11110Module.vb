''' <summary>
''' Represents an AMI11110 outdoor station whose settings live in paged storage. The properties read
''' and write single bytes: the address on side 0, and the size and grid position on side 1. The
''' constructor copies fields from an older device object and sets up a 127-side storage, and
''' show_me loads from the device before opening the editing dialog. registerModul and
''' deregisterModul keep a table of fifteen 16-byte module slots on side 1, and standard() reloads
''' defaults and detaches all linked modules.
''' </summary>
<Serializable()> _
Public Class Ami11110Module
    Inherits ami_modul

    Implements Itcs_OutdoorStation
    Implements Itcs_dsgvo

    ''' <summary>
    ''' Holds dialog_ami11110.modulitem entries for modules linked to this station; standard()
    ''' clears each one's myBaseModul flag before emptying it.
    ''' </summary>
    Public mymoduls As New Collection
    Public myklingeltastenbezeichnungen As New Collection


    Public mydisplaymodul As Ami11603Module
    ''' <summary>
    ''' Layout grid indexed by cell, 0 to 16 in each dimension because VB array bounds are
    ''' inclusive; AmiLayoutModul stores 1 to 6 for a passive module type in a cell and 0 for
    ''' anything else.
    ''' </summary>
    Public passivModulsArray(16, 16) As Byte

    Public Overrides Property as_address() As Byte
        Get
            Return o_stoarage.get_byte(0, 32)
        End Get
        Set(ByVal Value As Byte)
            o_stoarage.set_byte(0, 32, Value, True)
        End Set
    End Property

    Public Overrides Property as_x_size() As Byte
        Get
            Return o_stoarage.get_byte(1, 1)
        End Get
        Set(ByVal Value As Byte)
            o_stoarage.set_byte(1, 1, Value, True)
        End Set
    End Property

    Public Overrides Property as_y_size() As Byte
        Get
            Return o_stoarage.get_byte(1, 2)
        End Get
        Set(ByVal Value As Byte)
            o_stoarage.set_byte(1, 2, Value, True)
        End Set
    End Property

    Public Overrides Property x_position() As Byte
        Get
            Return o_stoarage.get_byte(1, 3)
        End Get
        Set(ByVal Value As Byte)
            o_stoarage.set_byte(1, 3, Value, True)
        End Set
    End Property

    Public Overrides Property y_position() As Byte
        Get
            Return o_stoarage.get_byte(1, 4)
        End Get
        Set(ByVal Value As Byte)
            o_stoarage.set_byte(1, 4, Value, True)
        End Set
    End Property

    Sub New(ByVal olddevice As obdavio_device)
        s_class = "2"
        hersteller = 1
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        s_name = "AMI11110:"
        i_treenode = 1
        icon = 2



        ' The storage gets 127 sides that are not continual; ssides lists their identifiers
        ' separated by '#'.
        o_stoarage.sides = 127
        o_stoarage.initsides(127)
        o_stoarage.sides_are_continual = False

        o_stoarage.ssides = "00#01#0F#10#11#12#13#14#15#16#17#18#19#1A#1B#1C#1D#1E#1F#40#41#42#43#44#45#46#47#48#49#4A#4B#4C#4D#4E#4F#"

        o_stoarage.lenght1 = 256
        o_stoarage.lenght2 = 256

        mybild = My.Resources.AMI11110
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim thiswindow As New dialog_ami11110
        thiswindow.myowner = Me
        set_mdi_client(thiswindow)
        If Not o_stoarage.selected Then
            ' Only an unselected storage is loaded from the device; if that load fails the window
            ' is disposed unshown, False is returned and myfenster keeps its previous value.
            If o_stoarage.load_from_device() = False Then
                thiswindow.Dispose()
                Return False
            End If
        End If
        thiswindow.Show()

        myfenster = thiswindow
        Return True
    End Function

    ''' <summary>
    ''' Slots start at side 1 bytes 16, 32 … 240, which makes 15 slots, each holding a 24-bit serial
    ''' from bit 7 of byte slot+1; a serial already present returns early, so registering twice
    ''' creates no duplicate.
    ''' </summary>
    Sub registerModul(ByVal modulSN As Integer)
        For i As Int16 = 16 To 240 Step 16
            If Bin2Dec(o_stoarage.get_bits(1, (i + 1), 7, 24)) = modulSN Then Exit Sub
        Next


        ' 16777215 is all 24 bits set, the state deregisterModul leaves; the serial goes into the
        ' first such slot, and when none is free nothing is stored.
        For i As Int16 = 16 To 240 Step 16
            If Bin2Dec(o_stoarage.get_bits(1, (i + 1), 7, 24)) = 16777215 Then
                o_stoarage.set_bits(1, (i + 1), 7, Dec2Bin(modulSN), 24)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every slot whose serial matches gets all 16 bytes set to 255, so it reads as 16777215 and
    ''' registerModul treats it as free again.
    ''' </summary>
    Sub deregisterModul(ByVal modulSN As Integer)
        For i As Int16 = 16 To 240 Step 16
            If Bin2Dec(o_stoarage.get_bits(1, (i + 1), 7, 24)) = modulSN Then
                For ii As Int16 = 0 To 15
                    o_stoarage.set_byte(1, i + ii, 255, True)
                Next
            End If
        Next

    End Sub

    Public Overrides Sub standard()
        Me.o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\AMI\AMI11110\AMI11110.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        Me.o_stoarage.load_standard_database(Application.StartupPath & "\OBDAVIO Geraete\AMI\AMI11110\AMI11110s2.eep", 1, 127)

        'Grundstimmung
        Me.o_stoarage.set_byte(1, 1, 0, False)
        ' Bytes 1 and 2 of side 1 back as_x_size and as_y_size, so the defaults start with a
        ' zero-size layout.
        Me.o_stoarage.set_byte(1, 2, 0, False)

        Me.o_stoarage.alles_unveraendert()

        Me.grundzustand = True


        ' The display module is returned to bus operation and unlinked, and each linked module
        ' loses its base-module flag, before the list is emptied.
        If Not IsNothing(mydisplaymodul) Then
            mydisplaymodul.OBDAVIOBusBetrieb = True
            mydisplaymodul = Nothing
        End If
        'Module auf false setzen
        For Each modul As dialog_ami11110.modulitem In mymoduls
            modul.mydevice.myBaseModul = False
        Next
        'Liste Leeren
        mymoduls.Clear()

    End Sub

    Public ReadOnly Property AsAddressBits As Integer Implements Itcs_OutdoorStation.AS_Address
        Get
            If o_stoarage.b_selected Then
                ' Returns 7 bits of side 0 byte 0 starting at bit 6; when the storage is not
                ' selected the Get ends without Return and yields 0.
                Return Bin2Dec(o_stoarage.get_bits(0, "0", 6, 7))
            End If
        End Get
    End Property

    Public Sub dsgvoOff() Implements Itcs_dsgvo.dsgvoOff
    End Sub

    Public Sub EnterDsgvoMode() Implements Itcs_dsgvo.EnterDsgvoMode

        ' Bit 5 of side 0 byte 4 is set only when it is still clear, and the open dialog is closed
        ' only on that switch.
        If o_stoarage.get_bit(0, 4, 5) = False Then
            o_stoarage.set_bit(0, 4, 5, True)
            If is_visible Then myfenster.Close()
        End If
    End Sub
End Class
