' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_imm
    Inherits System.Windows.Forms.Form

    Public myowner As InjectionMoldingDevice

    Public Class immtaste
        Inherits System.Windows.Forms.Control
        Public isclicked As Boolean
        Public myklingeltastenbezeichnungen As Collection
        Public myname As String
        Public Sub addtooltip()
        End Sub
    End Class
End Class
