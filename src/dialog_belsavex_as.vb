' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_belsavex_as
    Inherits System.Windows.Forms.Form

    Public myowner As BelsavexAsDevice

End Class
