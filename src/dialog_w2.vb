' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_w2
    Inherits System.Windows.Forms.Form

    Public myowner As W2StationConfig

    Public Class klingeltaste
        Inherits System.Windows.Forms.Control
        Public isclicked As Boolean
        Public myklingeltastenbezeichnungen As Collection
        Public myname As String
        Public Sub addtooltip()
        End Sub
    End Class
End Class
