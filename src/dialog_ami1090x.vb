' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_ami1090x
    Inherits System.Windows.Forms.Form

    Public myowner As BellKeyModule
    Friend WithEvents cbox_as As New ComboBox

    Public Class klingeltaste
        Inherits System.Windows.Forms.Control
        Public isclicked As Boolean
        Public myklingeltastenbezeichnungen As Collection
        Public myname As String
        Public Sub addtooltip()
        End Sub
    End Class
End Class
