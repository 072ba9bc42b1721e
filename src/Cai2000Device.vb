''' <summary>
''' Sets up a device with three-sided 255 by 255 storage and shows its dialog, reading storage from
''' the device only when none is selected. A failed read disposes the unshown dialog and returns
''' False.
''' </summary>
<Serializable()> Public Class Cai2000Device
    Inherits ecoos
    Public loadSidesFromDatabase As Boolean = False ' set to true to load the sides from database
    Sub New(ByVal olddevice As obdavio_device)
        MyBase.New(olddevice, "0", "2210")
        s_name = "CAI2000:"
        o_stoarage.lenght1 = 255
        o_stoarage.lenght2 = 255
        o_stoarage.sides = 3


    End Sub


    Overrides Function show_me() As Boolean
        Dim dialog1 As New dialog_cai2000
        dialog1.myowner = Me
        set_mdi_client(dialog1)

        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device() Then
                dialog1.Dispose()
                Return False

            End If
            ' Off by default, so unless it is set, only the device read fills the storage.
            If (Me.loadSidesFromDatabase) Then
                Call o_stoarage.load_standard_database(Application.StartupPath & "\OBDAVIO Geraete\Carus\CAI2000\cai2000_2.eep", 1, 3)
            End If
        End If

        dialog1.Show()
        ' Stored only after a successful show, so a failed read leaves myfenster untouched.
        myfenster = dialog1
        Return True
    End Function

    Overrides Sub standard()
        Call MyBase.o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\Carus\CAI2000\cai2000.eep", Application.StartupPath & "\OBDAVIO Geraete\Carus\CAI2000\cai2000_2.eep", Application.StartupPath & "\OBDAVIO Geraete\Carus\CAI2000\cai2000_2.eep", Application.StartupPath & "\OBDAVIO Geraete\Carus\CAI2000\cai2000_2.eep", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub


End Class
