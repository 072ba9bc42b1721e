' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class CameraSelector
    Inherits System.Windows.Forms.UserControl


    Public Sub Setup(ByVal position As Integer, ByVal owner As FvuUnit, ByVal address As Integer, ByVal side As Integer)
    End Sub
    Public Sub reset()
    End Sub
End Class
