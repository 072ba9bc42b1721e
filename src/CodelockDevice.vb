<Serializable()> Public Class CodelockDevice
    Inherits obdavio_device
    Public Sub New(ByVal olddevice As obdavio_device)
        s_class = "B"
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        s_name = "A-Codelock:"
        i_treenode = 4 ' Baumansicht
        o_stoarage.lenght1 = 128
        o_stoarage.sides = 0
        icon = 0
    End Sub
    Public tasten As Short = 0
    Public video As Boolean = False
    Public Overrides Function show_me() As Boolean
        Dim myTAN As New dialog_cs_pes
        myTAN.myowner = Me
        Call set_mdi_client(myTAN)
        If Not o_stoarage.selected Then
            ' If loading fails, False is returned and the window is never shown.
            If Not o_stoarage.load_from_device Then
                myTAN.Dispose()
                Return False
            End If
        End If
        myTAN.Show()
        myfenster = myTAN
        Return True
    End Function
    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\CS_PES\cs_pes.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub
    ''' <summary>
    ''' Returns a 1-based slot number across 8 blocks of 32 entries spaced 8 apart, or 0 if none
    ''' qualifies. Block 0 starts at 32, so it has only 28 slots. For example, block 1 at offset 8
    ''' gives 28 + 2 = 30.
    ''' </summary>
    Public Function freierplatz() As Integer
        Dim num As Integer = 1
        For i As Integer = 0 To 7
            Dim j As Integer = 0
            Do
                If i = 0 And j = 0 Then
                    j = 32
                End If
                ' The first entry with bit 7 set is claimed through set_byte with 64 before
                ' returning.
                If o_stoarage.get_bit(CType(i, Short), j.ToString, 7) Then
                    o_stoarage.set_byte(CType(i, Short), j.ToString, 64, True)
                    Return num
                End If
                num += 1
                j += 8
            Loop Until j > 248
        Next
        Return 0
    End Function
End Class
