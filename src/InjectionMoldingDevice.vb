' Models a device of type 1 or 2 whose attached sides are probed over the serial link and recorded
' as a string of decimal digits in o_stoarage.sides, for example 14 for sides 1 and 4. The
' constructor takes its fields from an existing device. When the device is not yet selected,
' show_me probes the sides, derives the display name s_name from DeviceType and that digit string,
' and loads the data from the device before showing the dialog. standard loads template .eep files
' chosen by the same digits. sn_aendern writes a new serial number into storage area 0 and into
' each of areas 1 to 3 that is listed in sides.
Imports System.Threading
<Serializable()> Public Class InjectionMoldingDevice
    Inherits CymeLin.obdavio_device
    ''' <summary>
    ''' Set from the constructor's l_typ. The code branches on 1 and 2, and standard treats any
    ''' value other than 1 like 2.
    ''' </summary>
    Public DeviceType As Short = 0 : 'Aktuell 1000 oder 2000

    Public Sub New()
    End Sub

    ''' <summary>
    ''' For an l_typ other than 1 or 2, s_class and s_name are left unchanged. i_treenode is reset
    ''' to 0 after copyfields has run.
    ''' </summary>
    Public Sub New(ByVal olddevice As CymeLin.obdavio_device, ByVal l_typ As Integer, Optional ByVal sides As Integer = 9)
        Select Case l_typ
            Case 1
                s_class = "0" : 'Klasse IMM1000/1100
            Case 2
                s_class = "1" : 'Klasse ISW4100/IMM2100
        End Select

        hersteller = 1
        DeviceType = l_typ
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        i_treenode = 0

        ' The default of 9 matches no explicit case, so it gives the names IMM1000: and IMM2100:.
        o_stoarage.sides = sides

        If DeviceType = 1 Then
            Select Case o_stoarage.sides
                Case 0
                    s_name = "IMM1000:"
                Case 1
                    s_name = "IMM1100:"
                Case Else
                    s_name = "IMM1000:"
            End Select
        ElseIf DeviceType = 2 Then
            Select Case o_stoarage.sides
                Case 0
                    s_name = "ISW4100:"
                Case 1
                    s_name = "IMM2100:"
                Case Else
                    s_name = "IMM2100:"
            End Select
        End If

        icon = 8
        o_stoarage.lenght1 = 32
        o_stoarage.lenght2 = 128
    End Sub


    ''' <summary>
    ''' If the device is already selected, probing and loading are skipped and only the dialog is
    ''' shown. Otherwise sides restarts at 0 and is rebuilt from the probe replies.
    ''' </summary>
    Public Overrides Function show_me() As Boolean
        Dim frm_child As New dialog_imm
        frm_child.myowner = Me
        set_mdi_client(frm_child)
        If o_stoarage.selected = False Then
            o_stoarage.sides_are_continual = False
            o_stoarage.sides = 0
            SerialPort_senden(" 5800")

            ' The side probe runs only if form_main.b_QOk is True after this 250 ms pause.
            Thread.Sleep(250)
            If form_main.b_QOk Then
                For i As Short = 1 To 5 'maximal 5 Seiten möglich!
                    'Wieviele Seiten sind angeschlossen?
                    form_main.b_QOk = False
                    ' The serial number is sent as its last five hex digits, zero-padded:
                    ' serialnumber 255 with i = 2 sends " 812000FF".
                    SerialPort_senden(" 81" & CStr(i) & Right("00000" & Hex(serialnumber), 5))
                    Application.DoEvents()
                    ' The flag is cleared before each request and read after this pause. DoEvents
                    ' lets the application process pending events while it waits.
                    Thread.Sleep(400)

                    If form_main.b_QOk Then
                        form_main.b_QOk = False
                        s_name = "IMM" & CStr(DeviceType) & "100:"
                        ' Each answering side appends its digit. If sides 1 and 4 answer, 0
                        ' becomes "01", which is 1, and then "14", which is 14.
                        o_stoarage.sides = CInt(o_stoarage.sides.ToString & CStr(i))
                    End If
                Next
            End If

            ' Combinations not listed here, such as 15 or 45, keep the name set inside the loop.
            ' For type 2, the value 0 keeps whatever name s_name already had.
            If DeviceType = 1 Then
                Select Case o_stoarage.sides
                    Case 0

                        s_name = "IMM1000:"
                    Case 1, 2, 3

                        s_name = "IMM1100:"
                    Case 4

                        s_name = "IMM1300:"
                    Case 5

                        s_name = "IMM1500:"
                    Case 12, 13, 23

                        s_name = "IMM1110:"
                    Case 14, 24, 34

                        s_name = "IMM1310:"
                End Select
            ElseIf DeviceType = 2 Then
                Select Case o_stoarage.sides
                    Case 1, 2, 3
                        s_name = "IMM2100:"
                    Case 4
                        s_name = "IMM2300:"
                    Case 5
                        s_name = "IMM2500:"
                    Case 12, 13, 23
                        s_name = "IMM2110:"
                    Case 14, 24, 34
                        s_name = "IMM2310:"
                End Select
            End If

            ' On a failed load the method returns False before the dialog is shown.
            If o_stoarage.load_from_device() = False Then
                Return False
            End If
        End If

        frm_child.Show()
        myfenster = frm_child
        Return True

    End Function

    ''' <summary>
    ''' Each digit in sides selects a template slot. Digit 1 fills slot 2 with imm1100.eep, digit 4
    ''' fills slot 5 with imm0030.eep and digit 5 fills slot 6 with imm0050.eep. All other slots get
    ''' "leer".
    ''' </summary>
    Public Overrides Sub standard()
        Dim eep As String
        Select Case DeviceType
            Case 1
                eep = "\OBDAVIO Geraete\IMM\imm1000.eep"
            Case Else
                eep = "\OBDAVIO Geraete\IMM\imm2000.eep"
        End Select
        Select Case o_stoarage.sides
            Case 0
                o_stoarage.load_standard(Application.StartupPath & eep, "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
            Case 1
                o_stoarage.load_standard(Application.StartupPath & eep, Application.StartupPath & "\OBDAVIO Geraete\IMM\imm1100.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
            Case 4
                o_stoarage.load_standard(Application.StartupPath & eep, "leer", "leer", "leer", Application.StartupPath & "\OBDAVIO Geraete\IMM\imm0030.eep", "leer", "leer", "leer", "leer", "leer")
            Case 5
                o_stoarage.load_standard(Application.StartupPath & eep, "leer", "leer", "leer", "leer", Application.StartupPath & "\OBDAVIO Geraete\IMM\imm0050.eep", "leer", "leer", "leer", "leer")
            Case 12
                ' For 12, the second side gets the same imm1100.eep template as the first.
                o_stoarage.load_standard(Application.StartupPath & eep, Application.StartupPath & "\OBDAVIO Geraete\IMM\imm1100.eep", Application.StartupPath & "\OBDAVIO Geraete\IMM\imm1100.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
            Case 14
                o_stoarage.load_standard(Application.StartupPath & eep, Application.StartupPath & "\OBDAVIO Geraete\IMM\imm1100.eep", "leer", "leer", Application.StartupPath & "\OBDAVIO Geraete\IMM\imm0030.eep", "leer", "leer", "leer", "leer", "leer")
            Case 15
                o_stoarage.load_standard(Application.StartupPath & eep, Application.StartupPath & "\OBDAVIO Geraete\IMM\imm1100.eep", "leer", "leer", "leer", Application.StartupPath & "\OBDAVIO Geraete\IMM\imm0050.eep", "leer", "leer", "leer", "leer")
            Case 45
                o_stoarage.load_standard(Application.StartupPath & eep, "leer", "leer", "leer", Application.StartupPath & "\OBDAVIO Geraete\IMM\imm0030.eep", Application.StartupPath & "\OBDAVIO Geraete\IMM\imm0050.eep", "leer", "leer", "leer", "leer")
            ' The values 2, 3 and 13, and any value not listed, load no template here.
            Case 2
            Case 3
            Case 13

        End Select

        ' A 4 anywhere in the digits, as in 4, 14 or 45, locks cells 0 to 3 and 6 to 14 with first
        ' argument 4. Cells 4 and 5 stay editable.
        If o_stoarage.sides.ToString.Contains("4") Then
            o_stoarage.set_cell_unchangeable(4, CStr(0))
            o_stoarage.set_cell_unchangeable(4, CStr(1))
            o_stoarage.set_cell_unchangeable(4, CStr(2))
            o_stoarage.set_cell_unchangeable(4, CStr(3))
            o_stoarage.set_cell_unchangeable(4, CStr(6))
            o_stoarage.set_cell_unchangeable(4, CStr(7))
            o_stoarage.set_cell_unchangeable(4, CStr(8))
            o_stoarage.set_cell_unchangeable(4, CStr(9))
            o_stoarage.set_cell_unchangeable(4, CStr(10))
            o_stoarage.set_cell_unchangeable(4, CStr(11))
            o_stoarage.set_cell_unchangeable(4, CStr(12))
            o_stoarage.set_cell_unchangeable(4, CStr(13))
            o_stoarage.set_cell_unchangeable(4, CStr(14))
        End If
    End Sub


    ''' <summary>
    ''' Does nothing unless the storage is selected. CInt throws on a non-numeric sn_neu.
    ''' </summary>
    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If o_stoarage.b_selected = True Then
            ' Area 0 is written at cell "0". Each side area below is written at cell "1" with the
            ' same offset 3 and width 20.
            o_stoarage.set_bits(0, CStr(0), 3, Dec2Bin(CInt(sn_neu)), 20)

            ' Contains matches the digit anywhere, so sides 12 updates both area 1 and area 2.
            ' Sides 4 and 5 get no serial number here.
            If o_stoarage.sides.ToString.Contains("1") Then
                o_stoarage.set_bits(1, CStr(1), 3, Dec2Bin(CInt(sn_neu)), 20)
            End If

            If o_stoarage.sides.ToString.Contains("2") Then
                o_stoarage.set_bits(2, CStr(1), 3, Dec2Bin(CInt(sn_neu)), 20)
            End If

            If o_stoarage.sides.ToString.Contains("3") Then
                o_stoarage.set_bits(3, CStr(1), 3, Dec2Bin(CInt(sn_neu)), 20)
            End If

            o_stoarage.alles_geaendert(False)
        End If
    End Sub


End Class
