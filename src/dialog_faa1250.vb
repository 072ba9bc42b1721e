' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_faa1250
    Inherits System.Windows.Forms.Form

    Public myowner As faa1250

End Class
