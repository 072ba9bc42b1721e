' Models one family of indoor-station devices as an obdavio_device whose behaviour is chosen by
' the integer modell. The constructor copies fields from an existing device, then uses modell to
' set the display name, class and storage length. standard loads a per-model template image and,
' for some models, writes the serial number or locks cells. sn_aendern rewrites the serial bits
' after a serial change. The two interface methods set or clear bit 7 of cell "23" for models 1
' and 2 and close the window that show_me opened.
#Region "Imports"


#End Region

<Serializable()>
Public Class IndoorStation5x10
    Inherits obdavio_device
    Implements Itcs_dsgvo

#Region "Variablen"

    ''' <summary>
    ''' Index from 0 to 15 that every method branches on; for any other value no branch in the
    ''' constructor or standard matches.
    ''' </summary>
    Public modell As Int16 = 0
    Public schublade As String = ""

#End Region

#Region "Konstruktor"

    ''' <summary>
    ''' Models 1, 2, 8, 10, 12 and 15 get a storage length of 48 and all other listed models get 32;
    ''' s_class is "1" in every branch.
    ''' </summary>
    Public Sub New(ByVal olddevice As obdavio_device, ByVal l_modell As Integer)
        MyBase.New()
        hersteller = 1
        modell = l_modell
        ' copyfields runs before the model branch, so any name, class or length it copies is
        ' replaced below for models 0 to 15.
        olddevice.copyfields(Me)
        s_version = olddevice.version
        If modell = 0 Then
            s_name = "ISW5010:"
            s_class = "1"
            o_stoarage.lenght1 = 32
        ElseIf modell = 1 Then
            s_name = "IVW511x:"
            s_class = "1"

            o_stoarage.lenght1 = 48
        ElseIf modell = 2 Then
            s_name = "IVW521x:"
            s_class = "1"
            o_stoarage.lenght1 = 48
        ElseIf modell = 3 Then
            s_name = "ISW5020:"
            s_class = "1"
            o_stoarage.lenght1 = 32
        ElseIf modell = 4 Then
            s_name = "ISW5031 (ISW5030):"
            s_class = "1"
            o_stoarage.lenght1 = 32
        ElseIf modell = 5 Then
            s_name = "ISW5033:"
            s_class = "1"
            o_stoarage.lenght1 = 32
        ElseIf modell = 6 Then
            s_name = "ISW6031:"
            s_class = "1"
            o_stoarage.lenght1 = 32
        ElseIf modell = 7 Then
            s_name = "ISW7010:"
            s_class = "1"
            o_stoarage.lenght1 = 32
        ElseIf modell = 8 Then
            s_name = "IVW7510:"
            s_class = "1"
            o_stoarage.lenght1 = 48
        ElseIf modell = 9 Then
            s_name = "ISH7010:"
            s_class = "1"
            o_stoarage.lenght1 = 32
        ElseIf modell = 10 Then
            s_name = "IVH7510:"
            s_class = "1"
            o_stoarage.lenght1 = 48
        ElseIf modell = 11 Then
            s_name = "ISW6010:"
            s_class = "1"
            o_stoarage.lenght1 = 32
        ElseIf modell = 12 Then
            s_name = "IVW6511:"
            s_class = "1"
            o_stoarage.lenght1 = 48
        ElseIf modell = 13 Then
            s_name = "ISW7030:"
            s_class = "1"
            o_stoarage.lenght1 = 32
        ElseIf modell = 14 Then
            s_name = "ISW7020:"
            s_class = "1"
            o_stoarage.lenght1 = 32
        ElseIf modell = 15 Then
            s_name = "IVW7520:"
            s_class = "1"
            o_stoarage.lenght1 = 48
        End If
        ' These three assignments follow the branch, so they apply even when modell matches none
        ' of the cases.
        i_treenode = 0
        o_stoarage.sides = 0
        icon = 8
    End Sub

#End Region

#Region "Standardfunktionen"

    ''' <summary>
    ''' Returns False and disposes the dialog when storage is neither selected nor loadable from the
    ''' device; otherwise it checks the first byte before showing the dialog.
    ''' </summary>
    Public Overrides Function show_me() As Boolean

        Dim form As New dialog_isw5x10
        form.myowner = Me
        set_mdi_client(form)

        If (Not o_stoarage.selected) AndAlso (Not Me.o_stoarage.load_from_device()) Then
            form.Dispose()
            Return False
        End If

        ' The first cell "0" is read as hex text; a value whose text starts with "5", such as
        ' "5A", makes the method refuse with a message.
        If o_stoarage.get_byte_hex(0, "0").StartsWith("5") Then
            MessageBox.Show("dieser Typ Innenstation kann nicht modifiziert werden")
            Return False
        End If

        form.Show()
        ' Kept so dsgvoOff and EnterDsgvoMode can close this window later.
        myfenster = form
        Return True

    End Function

    ''' <summary>
    ''' Each model loads a template from the application folder; only models 1 and 2 also write the
    ''' serial number and then call alles_unveraendert.
    ''' </summary>
    Public Overrides Sub standard()
        Select Case modell
            Case 0
                'Lademodell
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\ISW5x10\isw5010.eep", "leer", "leer", "leer", _
                 "leer", "leer", "leer", "leer", "leer", "leer")
            Case 1
                'Lademodell
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\ISW5x10\ivw5110.eep", "leer", "leer", "leer", _
                 "leer", "leer", "leer", "leer", "leer", "leer")
                'serialnumber sn Bytes 3-5 (3K)
                o_stoarage.set_bits(0, "45", 3, Dec2Bin(CInt(serialnumber)), 20)

                'alles unveraendert
                o_stoarage.alles_unveraendert()

            Case 2
                'Lademodell
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\ISW5x10\ivw5210.eep", "leer", "leer", "leer", _
                 "leer", "leer", "leer", "leer", "leer", "leer")
                ' Only model 2 locks cell "28", and it does so before the serial is written.
                o_stoarage.set_cell_unchangeable(0, "28")
                'serialnumber sn Bytes 3-5 (3K)
                o_stoarage.set_bits(0, "45", 3, Dec2Bin(CInt(serialnumber)), 20)
                'alles unveraendert
                o_stoarage.alles_unveraendert()

            Case 3
                'Lademodell
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\ISW5x10\isw5020.eep", "leer", "leer", "leer", _
                 "leer", "leer", "leer", "leer", "leer", "leer")

            ' Models 4 and 5 share one template file.
            Case 4, 5
                'Lademodell
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\ISW5x10\isw5030.eep", "leer", "leer", "leer", _
                 "leer", "leer", "leer", "leer", "leer", "leer")

            ' Six models share the isw6031 template and get no further changes.
            Case 6, 7, 9, 11, 13, 14
                'Lademodell
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\ISW5x10\isw6031.eep", "leer", "leer", "leer", _
                 "leer", "leer", "leer", "leer", "leer", "leer")

            Case 12
                'Lademodell
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\ISW5x10\ivw6511.eep", "leer", "leer", "leer", _
                  "leer", "leer", "leer", "leer", "leer", "leer")

                'wischintervall aendern
                o_stoarage.set_cell_unchangeable(0, "46")
                ' Models 12, 8, 10 and 15 lock both cells "46" and "47" after loading.
                o_stoarage.set_cell_unchangeable(0, "47")


            Case 8, 10, 15
                'Lademodell
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\ISW5x10\ivw7510.eep", "leer", "leer", "leer", _
                 "leer", "leer", "leer", "leer", "leer", "leer")

                'wischintervall aendern
                o_stoarage.set_cell_unchangeable(0, "46")
                o_stoarage.set_cell_unchangeable(0, "47")

        End Select

    End Sub

#End Region

#Region "diverse Funktionen"
    ''' <summary>
    ''' Does nothing unless storage is selected; CInt throws if sn_neu is not numeric.
    ''' </summary>
    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)

        If Not o_stoarage.b_selected Then Return

        Select Case modell
            Case 1, 2, 3
                o_stoarage.set_bits(0, "45", 3, Dec2Bin(CInt(sn_neu)), 20)
        End Select
        ' Runs for every model once storage is selected, even those whose serial bits are not
        ' rewritten.
        o_stoarage.alles_geaendert(False)
    End Sub
#End Region

#Region "Implements"


    Public Sub dsgvoOff() Implements Itcs_dsgvo.dsgvoOff
        ' Acts only when bit 7 is set; masking with 127 clears just that bit, e.g. 197 (C5 hex)
        ' becomes 69 (45 hex).
        If (modell = 1 Or modell = 2) AndAlso o_stoarage.get_bit(0, "23", 7) = True Then
            o_stoarage.set_byte(0, "23", o_stoarage.get_byte(0, "23") And 127, False)
            If is_visible Then Me.myfenster.Close()
        End If
    End Sub

    Public Sub EnterDsgvoMode() Implements Itcs_dsgvo.EnterDsgvoMode
        ' Acts only when bit 7 is clear; Or 128 sets it, e.g. 69 becomes 197, leaving the other
        ' seven bits unchanged.
        If (modell = 1 Or modell = 2) AndAlso o_stoarage.get_bit(0, "23", 7) = False Then
            o_stoarage.set_byte(0, "23", o_stoarage.get_byte(0, "23") Or 128, False)
            If is_visible Then Me.myfenster.Close()
        End If
    End Sub

#End Region
End Class
