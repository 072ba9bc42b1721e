' Converts a generic obdavio_device into an FBI4500 device and opens its editing window. show_me
' builds a dialog_fbi4500 for this device, first loading storage from the hardware unless storage
' is already selected; standard loads a bundled default image.
Imports System.Math


<Serializable()> Public Class Fbi4500Device
    Inherits obdavio_device
    Sub New(ByVal olddevice As obdavio_device)
        MyBase.New()
        s_class = "7"
        s_label = olddevice.s_label
        ' copyfields runs before the assignments below, so the FBI4500 name, storage layout and
        ' icon replace whatever was copied.
        olddevice.copyfields(Me)
        s_name = "FBI4500:"
        i_treenode = 2
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 32
        icon = 4
        hersteller = 3

    End Sub

    Public Overrides Function show_me() As Boolean
        Dim tempwindow As New dialog_fbi4500
        tempwindow.myowner = Me
        set_mdi_client(tempwindow)


        If o_stoarage.selected = False Then
            ' If the read fails, the unshown window is disposed and show_me reports False.
            If o_stoarage.load_from_device = False Then tempwindow.Dispose() : Return False
        End If
        tempwindow.Show()
        myfenster = tempwindow
        Return True

    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FBI4500\fbi4500.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub
    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If o_stoarage.b_selected Then o_stoarage.alles_geaendert(False)
    End Sub
End Class
