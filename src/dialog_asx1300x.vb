' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_asx1300x
    Inherits System.Windows.Forms.Form

    Public myowner As asx1300x

End Class
