' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_iris
    Inherits System.Windows.Forms.Form

    Public myowner As iris

End Class
