' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_vsw
    Inherits System.Windows.Forms.Form

    Public myowner As vsw

End Class
