' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_tLeser_M
    Inherits System.Windows.Forms.Form

    Public myowner As tLeser_M

    Friend WithEvents tb_mastertransponder As New TextBox
    Public Sub sortlist()
    End Sub
End Class
