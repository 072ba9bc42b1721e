''' <summary>--------------- das ist der Key Leser --------------------</summary>
<Serializable()> _
Public Class ipakl
    Inherits CymeLin.obdavio_device
    'ESVA Klasse B
    Public tasten As Short = 0

    Public video As Boolean = False

    ''' <summary>
    ''' Builds a key reader from an existing generic device. It keeps that device's label, serial
    ''' number, version and child list, and sets the class, tree icon and eeprom layout.
    ''' </summary>
    Public Sub New(ByVal olddevice As obdavio_device)
        s_class = "B"
        s_label = olddevice.s_label
        s_serialnumber = olddevice.serialnumber
        s_version = olddevice.version
        childs = olddevice.childs
        s_name = "Leser:"
        i_treenode = 4
        o_stoarage.lenght1 = 256 '256
        o_stoarage.lenght2 = 256 '256
        o_stoarage.sides = 7 '7
        icon = 0
    End Sub

    Public Overrides Sub CleanUp()
        'deregister
        If Not myprojekt Is Nothing Then
            ' Removes this reader from every key in the project, so each key's record here gets
            ' bit 7 set and its entry leaves MyLeser.
            For Each buffertastatur As AccessKey In myprojekt.AC_Keylist
                buffertastatur.deregister(serialnumber)
            Next buffertastatur
        End If

    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_ipakl
        fenster.myowner = Me
        Me.set_mdi_client(fenster)
        ' The device is read only when no eeprom image is selected yet; if that read fails, the
        ' dialog is disposed and False is returned.
        If o_stoarage.selected = False Then
            If o_stoarage.load_from_device() = False Then
                fenster.Dispose()
                Return False
            End If
        End If
        fenster.Show()
        myfenster = fenster
        Return True
    End Function

    Public Overrides Sub standard()
        ' The first image file is passed once and the second for the other seven image arguments,
        ' followed by two "leer" arguments.
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\iPAK\ipak1.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\iPAK\ipak2.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\iPAK\ipak2.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\iPAK\ipak2.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\iPAK\ipak2.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\iPAK\ipak2.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\iPAK\ipak2.eep", _
                                 Application.StartupPath & "\OBDAVIO Geraete\iPAK\ipak2.eep", _
                                 "leer", "leer")
    End Sub

    Public Function freierplatz() As Integer
        ' suchk counts slots in the same order registereintrag numbers them, so the returned
        ' number maps back to the same side and byte there.
        Dim suchk As Integer = 1
        Dim sucha, suchb As Integer
        For sucha = 0 To 7
            For suchb = 0 To 248 Step 8
                ' Skips the first 32 bytes of side 0 so that slot 1 falls at byte 32. Side 0 then
                ' yields slots 1-28, and slot 29 is side 1 byte 0.
                If sucha = 0 And suchb = 0 Then suchb = 32
                If o_stoarage.get_bit(sucha, suchb, 7) = True Then
                    ' A set bit 7 means the slot is free; writing 64 clears that bit and claims
                    ' the slot before its number is returned.
                    o_stoarage.set_byte(sucha, suchb, 64, True)
                    Return suchk
                Else
                    suchk = suchk + 1
                    ' Slot numbers stop at 250, the last slot registereintrag maps, so a full
                    ' reader returns -1.
                    If suchk > 250 Then Return -1
                End If
            Next suchb
        Next sucha
    End Function


End Class
