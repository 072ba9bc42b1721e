' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_ish3030
    Inherits System.Windows.Forms.Form

    Public myowner As Ish3030Device

End Class
