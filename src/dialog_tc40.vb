' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_tc40
    Inherits System.Windows.Forms.Form

    Public myowner As tc40

End Class
