' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_dcs263111
    Inherits System.Windows.Forms.Form

    Public myowner As dcs263111

    Public Class klingeltaste
        Inherits System.Windows.Forms.Control
        Public isclicked As Boolean
        Public myklingeltastenbezeichnungen As Collection
        Public myname As String
        Public Sub addtooltip()
        End Sub
        Public myindex As Integer
    End Class
End Class
