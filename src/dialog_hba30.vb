' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_hba30
    Inherits System.Windows.Forms.Form

    Public myowner As hba30

End Class
