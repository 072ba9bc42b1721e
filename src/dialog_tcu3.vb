' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_tcu3
    Inherits System.Windows.Forms.Form

    Public myowner As TcuDevice

    Public Sub testmodus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Public Class klingeltaste_tcu
        Inherits klingeltaste
        Public i, j As Int16
        Public f As Single
        Public mygraphics As Graphics
        Public Sub New()
        End Sub
        Public Overridable Sub opendialog()
        End Sub
        Protected Sub myClick(ByVal sender As Object, ByVal e As System.EventArgs)
        End Sub
        Protected Overridable Sub drawme(ByVal sender As Object, ByVal e As PaintEventArgs)
        End Sub
    End Class
End Class
