''' <summary>
''' Configures an outdoor station whose settings live in the paged byte storage o_stoarage inherited
''' from obdavio_device. The constructor takes over fields, version and children from an existing
''' device and sets up the page layout. show_me loads the storage from the device if nothing is
''' selected yet, reads cameraModul from it and opens the dialog. standard builds default contents
''' from an image file plus fixed byte values. reloadme and EnterDsgvoMode close the window that
''' show_me opened.
''' </summary>
<Serializable()> Public Class W2StationConfig
    Inherits obdavio_device
    Implements Itcs_OutdoorStation
    Implements Itcs_dsgvo
    Public tasten As Short = 0
    Public ModuleType As Integer
    Public myklingeltastenbezeichnungen As Collection = New Collection
    Public CsSr As Integer = 0
    Public modulesReadOut As Boolean = False
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 5 × 21 = 105 entries.
    ''' </summary>
    Public ringButtonAddresses(4, 20) As Integer
    Public buttons As Integer = 0
    Public assemblyTyp As Integer
    Dim cameraModul As Integer = 1
#Region "Public Changeable and Inizialising"

    Public Sub New(ByVal olddevice As obdavio_device, ByVal l_typ As Integer)
        MyBase.New()
        s_class = "2"
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        s_version = olddevice.version
        childs = olddevice.childs
        ' Only values 0 to 3 set a name prefix; any other l_typ leaves s_name as it was after
        ' copyfields.
        Select Case l_typ
            Case 0
                s_name = "AVA6xxxxx:"
            Case 1
                s_name = "ASA1xxxxx:"
            Case 2
                s_name = "AVA1xxxxx:"
            Case 3
                s_name = "AxAxxxxxx:"
        End Select
        Me.i_treenode = 1
        MyBase.icon = 2
        Me.ModuleType = l_typ
        o_stoarage.sides = 63                 ' Anzahl der Frames
        o_stoarage.initsides(63)
        o_stoarage.sides_are_continual = False
        ' Lists 23 hex page numbers separated by '#', skipping 06 to 0E, which is why
        ' sides_are_continual is False.
        o_stoarage.ssides = "00#01#02#03#04#05#0F#10#11#12#13#14#15#16#17#18#19#1A#1B#1C#1D#1E#1F#"
        o_stoarage.lenght1 = 256              ' Länge des jeweiligen Feldes
        o_stoarage.lenght2 = 256              ' Linie
        MyBase.icon = 2
    End Sub

#End Region
#Region "Overides"
    Overrides Public Function show_me() As Boolean
        Dim dlg_w2 As dialog_w2 = New dialog_w2
        dlg_w2.myowner = Me
        Me.set_mdi_client(dlg_w2)
        If Not o_stoarage.selected Then
            ' On a failed load the dialog is disposed and False is returned, which reloadme stores
            ' in is_visible.
            If Not o_stoarage.load_from_device() Then dlg_w2.Dispose() : Return False

        End If
        ' Reads the value again each time the window opens, including after reloadme.
        cameraModul = Bin2Dec(o_stoarage.get_bits(0, 5, 5, 4))
        dlg_w2.Show()
        Me.myfenster = dlg_w2
        Return True

    End Function

    Public Overrides Sub standard()
        ' The pages must exist before the bytes below are set: page 0 and pages 1 to &H1F from the same image.
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\W2\W2.eep")
        o_stoarage.load_standard_database(Application.StartupPath & "\OBDAVIO Geraete\W2\W2.eep", 1, &H1F)
        Dim datei As IO.StreamReader
        Dim fcounter As Short = 0
        ' The image is read a third time here, so each data line is copied byte by byte into page
        ' 0.
        datei = New IO.StreamReader(Application.StartupPath & "\OBDAVIO Geraete\W2\W2.eep")
        Try
        Dim s_text As String
        Dim s_pos As Short
        Do Until datei.EndOfStream
            s_text = datei.ReadLine.Trim(" ")
            ' Only lines exactly 28 characters long after trimming count as data. s_pos runs 5, 8,
            ' …, 26, giving eight two-digit hex bytes per line. Line n therefore fills bytes 8n to
            ' 8n+7 of page 0.
            If s_text.Length = 28 Then
                s_pos = 5
                Do
                    ' CInt throws on non-hex text; the Finally block still closes the file.
                    Me.o_stoarage.set_byte(0, fcounter, CInt("&H" & s_text.Substring(s_pos, 2)), False)
                    fcounter += 1
                    s_pos += 3
                Loop Until s_pos > 26
            End If
        Loop
        Finally
            datei.Close()
        End Try
        ' These fixed values overwrite whatever the image put at bytes 192, 193 and 64 to 87.
        o_stoarage.set_byte(0, 192, &H8, False)
        o_stoarage.set_byte(0, 193, &H88, False)
        o_stoarage.set_byte(0, 64, &H1, False)
        o_stoarage.set_byte(0, 65, &H1, False)
        o_stoarage.set_byte(0, 66, &H0, False)
        o_stoarage.set_byte(0, 67, &HFF, False)
        o_stoarage.set_byte(0, 68, &HFF, False)
        o_stoarage.set_byte(0, 69, &H1, False)
        o_stoarage.set_byte(0, 70, &H0, False)
        o_stoarage.set_byte(0, 71, &H1, False)
        o_stoarage.set_byte(0, 72, &H1, False)
        o_stoarage.set_byte(0, 73, &HFF, False)
        o_stoarage.set_byte(0, 74, &HFF, False)
        o_stoarage.set_byte(0, 75, &H1, False)
        o_stoarage.set_byte(0, 76, &H1, False)
        o_stoarage.set_byte(0, 77, &H1, False)
        o_stoarage.set_byte(0, 78, &H1, False)
        o_stoarage.set_byte(0, 79, &HFF, False)
        o_stoarage.set_byte(0, 80, &HFF, False)
        o_stoarage.set_byte(0, 81, &H1, False)
        o_stoarage.set_byte(0, 82, &H2, False)
        o_stoarage.set_byte(0, 83, &H1, False)
        o_stoarage.set_byte(0, 84, &H1, False)
        o_stoarage.set_byte(0, 85, &HFF, False)
        o_stoarage.set_byte(0, 86, &HFF, False)
        o_stoarage.set_byte(0, 87, &H1, False)
        ' c takes the values 0, 6, …, 30, writing six records of 01 01 00 FF FF 00 over bytes 88
        ' to 123.
        For c As Integer = 0 To 30 Step 6
            o_stoarage.set_byte(0, 88 + c, &H1, False)
            o_stoarage.set_byte(0, 89 + c, &H1, False)
            o_stoarage.set_byte(0, 90 + c, &H0, False)
            o_stoarage.set_byte(0, 91 + c, &HFF, False)
            o_stoarage.set_byte(0, 92 + c, &HFF, False)
            o_stoarage.set_byte(0, 93 + c, &H0, False)
        Next
        ' Pages &H10 to &H16, each with 16 records at offsets 0, &H10, …, &HF0. The local tasten
        ' hides the field of the same name.
        For fenster As Integer = &H10 To &H16
            For tasten As Integer = 0 To &HF0 Step &H10
                If o_stoarage.get_byte(fenster, tasten + 5) <> &HFF Then
                    o_stoarage.set_byte(fenster, tasten + 5, &HFF, False)
                    o_stoarage.set_byte(fenster, tasten + 6, &HFF, False)
                    o_stoarage.set_byte(fenster, tasten + 7, &HFF, False)
                    o_stoarage.set_byte(fenster, tasten + 8, &HFF, False)
                    o_stoarage.set_byte(fenster, tasten + 9, &HFF, False)
                    o_stoarage.set_byte(fenster, tasten + 10, &HFF, False)
                    ' These writes must come after the FF fill, because they change parts of bytes
                    ' 5 and 8.
                    o_stoarage.set_bits(fenster, tasten + 5, 7, "0001", 4)
                    o_stoarage.set_bits(fenster, tasten + 8, 7, "1111", 4)
                End If
            Next
        Next

    End Sub

#End Region
#Region "privat Changeable"

    Public Sub reloadme()
        ' myfenster must already be set by a previous show_me, or this call fails.
        Me.myfenster.Close()
        MyBase.is_visible = show_me()
    End Sub

#End Region
#Region "Public Properties"

    Public ReadOnly Property AS_Address() As Integer Implements Itcs_OutdoorStation.AS_Address
        Get
            ' When b_selected is False, Get ends without a Return, so the property yields 0.
            If Me.o_stoarage.b_selected Then Return Bin2Dec(Me.o_stoarage.get_bits(0, "0", 6, 7))

        End Get
    End Property

    Public Sub dsgvoOff() Implements Itcs_dsgvo.dsgvoOff

    End Sub

    Public Sub EnterDsgvoMode() Implements Itcs_dsgvo.EnterDsgvoMode
        ' Acts only when the bit is still clear, so repeated calls do nothing once it is set.
        If Not Me.o_stoarage.get_bit(0, 4, 5) Then
            Me.o_stoarage.set_bit(0, 4, 5, True)
            If MyBase.is_visible = True Then Me.myfenster.Close()

        End If

    End Sub

#End Region

End Class
