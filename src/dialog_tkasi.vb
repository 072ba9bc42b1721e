' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_tkasi
    Inherits System.Windows.Forms.Form

    Public myowner As tkasi

End Class
