''' <summary>
''' Wraps a serializable device of this kind on top of ecoos, keyed by a type code of 3011 or 3012.
''' The constructor passes the device to the base, sets the display name and storage layout, and
''' saves the code in mytyp. show_me opens a dialog_skyline window, reading storage from the device
''' first when needed. standard loads default .eep files chosen by mytyp.
''' </summary>
<Serializable()>
Public Class skyline
    Inherits ecoos
    Public mytyp As Int16
    Sub New(ByVal olddevice As CymeLin.obdavio_device, Optional ByVal typ As Integer = 3011)
        MyBase.New(olddevice, "0", "2210")
        ' Only 3011 and 3012 set s_name; any other typ leaves s_name as the base left it.
        Select Case typ
            Case 3011
                s_name = "IVW3011 (Skyline plus):"
            Case 3012
                s_name = "IVW3012 (Skyline plus):"
        End Select
        o_stoarage.lenght1 = 255
        o_stoarage.lenght2 = 255
        o_stoarage.sides = 3
        ' standard reads this value, so a typ other than 3011 or 3012 makes standard load nothing.
        mytyp = typ
    End Sub
    Public Overrides Function show_me() As Boolean
        Dim newdialog As New dialog_skyline
        newdialog.myowner = Me
        Me.set_mdi_client(newdialog)
        ' The device is read only when storage isn't already selected; if that read fails, the
        ' dialog is disposed unshown and show_me returns False.
        If o_stoarage.selected = False Then
            If o_stoarage.load_from_device() = False Then
                'abruch
                newdialog.Dispose()
                Return False
            End If
        End If
        newdialog.Show()
        myfenster = newdialog
        Return True
    End Function
    Public Overrides Sub standard()
        Select Case mytyp
            Case 3011
                ' Only the first file differs by type; the next three are always skyline2.eep, and
                ' the six remaining arguments are the literal "leer".
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\SKYLINE\skyline.eep", Application.StartupPath & "\OBDAVIO Geraete\SKYLINE\skyline2.eep", Application.StartupPath & "\OBDAVIO Geraete\SKYLINE\skyline2.eep", Application.StartupPath & "\OBDAVIO Geraete\SKYLINE\skyline2.eep", "leer", "leer", "leer", "leer", "leer", "leer")
            Case 3012
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\SKYLINE\skyline3012.eep", Application.StartupPath & "\OBDAVIO Geraete\SKYLINE\skyline2.eep", Application.StartupPath & "\OBDAVIO Geraete\SKYLINE\skyline2.eep", Application.StartupPath & "\OBDAVIO Geraete\SKYLINE\skyline2.eep", "leer", "leer", "leer", "leer", "leer", "leer")
        End Select

    End Sub
End Class
