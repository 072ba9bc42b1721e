' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_tc_taste
    Inherits System.Windows.Forms.Form

    Public myowner As dialog_tc20x

    Public Sub New(ByVal owner As Control)
    End Sub
End Class
