' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_isw5x10
    Inherits System.Windows.Forms.Form

    Public myowner As IndoorStation5x10

End Class
