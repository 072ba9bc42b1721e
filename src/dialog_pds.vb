' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_pds
    Inherits System.Windows.Forms.Form

    Public myowner As PdsStation

End Class
