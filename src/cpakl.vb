<Serializable()>
Public Class cpakl
    Inherits obdavio_device
    Public tasten As Short = 0
    Public video As Boolean = False
    Sub New(olddevice As obdavio_device)
        s_class = "B"
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        ' Set after copyfields so these values override the copied ones.
        s_name = "cSchloss:"
        i_treenode = 4
        o_stoarage.lenght1 = 128
        o_stoarage.sides = 0
        Me.icon = 0
    End Sub

    Public Overrides Function show_me() As Boolean
        show_me = False

        Dim fen As New dialog_cpak
        fen.myowner = Me
        set_mdi_client(fen)

        ' An already selected image is reused; a failed device read returns False without showing
        ' the window.
        If o_stoarage.selected = False Then
            If o_stoarage.load_from_device = False Then
                fen.Dispose()
                Exit Function
            End If
        End If
        fen.Show()
        Me.myfenster = fen

        Return True

    End Function
    Overrides Sub standard()
        o_stoarage.load_standard(System.Windows.Forms.Application.StartupPath & "\OBDAVIO Geraete\cPAKL\cpakl.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    ''' <summary>
    ''' Returns the 1-based slot number, 1 to 252, or 0 when no slot matches.
    ''' </summary>
    Function freierplatz() As Integer
        Dim offset1, offset2, zaehler As Integer
        zaehler = 1
        For offset1 = 0 To 7
            For offset2 = 0 To 248 Step 8
                ' Entries of the first block below offset 32 are skipped and not counted, so
                ' (0,32) is slot 1 and (1,0) is slot 29.
                If offset1 = 0 And offset2 = 0 Then offset2 = 32
                If o_stoarage.get_bit(offset1, offset2, 7) Then
                    o_stoarage.set_byte(offset1, offset2, 64, True)
                    Return zaehler
                End If
                zaehler = zaehler + 1
            Next
        Next
    End Function

End Class
