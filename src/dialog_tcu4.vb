' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_tcu4
    Inherits System.Windows.Forms.Form

    Public myowner As Tcu4OutdoorStation

    Public Sub testmodus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
End Class
