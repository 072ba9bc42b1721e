''' <summary>
''' CAI1000, CAI1100, CAI1200, CAI2100 and CAI2200: the IMM indoor stations under the CAI name.
''' The module code (sides) names the model; the factory passes 9 while the modules are unknown.
''' </summary>
<Serializable()> Public Class caixxxx
    Inherits InjectionMoldingDevice

    Public Sub New(ByVal olddevice As obdavio_device, Optional ByVal sides As Integer = 9)
        MyBase.New(olddevice, 2, sides)
        s_name = "CAI1000:"
        name_setzen()
    End Sub

    ''' <summary>
    ''' The base probe names the device IMM…; the CAI name follows the modules found.
    ''' </summary>
    Public Overrides Function show_me() As Boolean
        show_me = MyBase.show_me()
        name_setzen()
    End Function

    Private Sub name_setzen()
        Select Case o_stoarage.sides
            Case 0
                s_name = "CAI1000:"
            Case 1
                s_name = "CAI1100:"
            Case 12
                s_name = "CAI1200:"
            Case 4
                s_name = "CAI2100:"
            Case 14
                s_name = "CAI2200:"
        End Select
    End Sub
End Class
