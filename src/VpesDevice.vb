' Defines an outdoor station variant with video that is built from either of two older device
' types, and whose standard setup loads a default data file and then patches a few bytes for the
' value of tasten.
Option Strict Off
Option Explicit On
<Serializable()> Public Class VpesDevice
    Inherits OutdoorStation

    ''' <summary>
    ''' Both constructors set the same video flag, name and icon after the base constructor runs, so
    ''' any change must be made in both.
    ''' </summary>
    Public Sub New(ByVal olddevice As obdavio_device)
        MyBase.New(olddevice)
        video = True
        s_name = "AVE,VPES:"
        icon = 3
    End Sub

    Public Sub New(ByVal oldpds As PdsStation)
        MyBase.New(oldpds)
        video = True
        s_name = "AVE,VPES:"
        icon = 3
    End Sub

    Public Overrides Sub standard()
        Me.o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\PES\vpes.eep", "leer", "leer", _
                   "leer", "leer", "leer", _
                   "leer", "leer", "leer", _
                   "leer")

        ' When tasten is 8, the loaded file is kept as is; otherwise positions 124, 126 and 127
        ' are overwritten.
        If tasten <> 8 Then
            If tasten > 0 Then
                ' For example, tasten 3 gives (3+2)*2 = 10; CByte throws if tasten is above 125.
                Me.o_stoarage.set_byte(0, CStr(124), CByte((tasten + 2) * 2), False)
            Else
                ' A zero or negative tasten falls back to 4, which is what the formula gives for
                ' tasten 0.
                Me.o_stoarage.set_byte(0, CStr(124), CByte(4), False)
            End If
            Me.o_stoarage.set_byte(0, CStr(126), CByte(170), False)
            Me.o_stoarage.set_byte(0, CStr(127), CByte(85), False)
        End If

    End Sub
End Class
