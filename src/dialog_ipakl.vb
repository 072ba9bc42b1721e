' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_ipakl
    Inherits System.Windows.Forms.Form

    Public myowner As ipakl

    Friend WithEvents lb_n_key As New ListBox
    Public Sub sortlist()
    End Sub
End Class
