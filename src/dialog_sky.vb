' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_sky
    Inherits System.Windows.Forms.Form

    Public myowner As ecoos

    Friend WithEvents Panel1 As New Panel
    Friend WithEvents cb_LED_eSN As New CheckBox
    Friend WithEvents cb_betriebsled As New CheckBox
    Friend WithEvents Steuerfunktion_LED_an As New steuerfunktion
    Friend WithEvents Steuerfunktion_LED_aus As New steuerfunktion
    Friend WithEvents SN_LED As New seriennummer
    Friend WithEvents l_LED_SN As New Label
    Public f
    Public skytasten As New Collection

    Protected Overridable Sub dialog_ecoos_Load(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Protected Overridable Sub draw_sky()
    End Sub

    Public Class skystaste
        Inherits System.Windows.Forms.Control
        Public isclicked As Boolean
        Public myklingeltastenbezeichnungen As Collection
        Public myname As String
        Public Sub addtooltip()
        End Sub
    End Class
End Class
