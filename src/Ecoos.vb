' Converts an existing obdavio_device into an ecoos device. The constructor copies the old
' device's fields and picks a display name. show_me opens a dialog_ecoos window once storage is
' selected or loaded, and standard loads a default file chosen by that name. Option Compare Text
' makes the version and typ tests case-insensitive.
Option Compare Text

<Serializable()> Public Class ecoos

    Inherits obdavio_device

    Public Sub New(ByVal olddevice As obdavio_device, Optional ByVal version As String = "0", Optional ByVal typ As String = "2210")
        s_class = "1"
        Me.hersteller = 1
        Me.s_label = olddevice.s_label
        olddevice.copyfields(Me)

        i_treenode = 0
        Me.o_stoarage.sides = 0
        o_stoarage.lenght1 = 64

        ' Version "13" wins over typ. Otherwise any typ other than "2210" or "2211" falls to the
        ' 2212 name, so typ "9999" gives "IVW2212 (Ecoos):".
        If (version = "13") Then
            Me.s_name = "IVW2210-GFA (Ecoos):"
            Me.o_stoarage.lenght1 = 64
        Else
            Select Case typ
                Case "2210"
                    Me.s_name = "IVW2210 (Ecoos):"
                Case "2211"
                    Me.s_name = "IVW2211 (Ecoos):"
                Case Else
                    Me.s_name = "IVW2212 (Ecoos):"
            End Select
        End If

        If (typ = "2212") Then
            Me.o_stoarage.lenght1 = 64
        End If

        icon = 9
    End Sub

    Public Overrides Function show_me() As Boolean

        Dim mdi_client As New dialog_ecoos
        mdi_client.myowner = Me


        set_mdi_client(mdi_client)

        ' OrElse skips load_from_device when storage is already selected; if loading fails, no
        ' window opens and myfenster is left unchanged.
        If (o_stoarage.selected = True) OrElse (o_stoarage.load_from_device() = True) Then
            mdi_client.Show()
            myfenster = mdi_client
            Return True
        Else
            Return False
        End If

    End Function
    Public Overrides Sub standard()
        ' The -GFA and 2210 names match neither test, so both load ecoos.eep.
        If (Me.s_name.Contains("IVW2211 (Ecoos):")) Then
            Me.o_stoarage.load_standard(Application.StartupPath + "\OBDAVIO Geraete\ECOOS\ecoos2211.eep")
        ElseIf (Me.s_name.Contains("IVW2212 (Ecoos):")) Then
            Me.o_stoarage.load_standard(Application.StartupPath + "\OBDAVIO Geraete\ECOOS\ecoos2212.eep")
        Else
            Me.o_stoarage.load_standard(Application.StartupPath + "\OBDAVIO Geraete\ECOOS\ecoos.eep")
        End If

    End Sub
    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If (o_stoarage.b_selected) Then
            o_stoarage.alles_geaendert()
        End If
    End Sub

End Class
