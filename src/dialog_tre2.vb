' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_tre2
    Inherits System.Windows.Forms.Form

    Public myowner As Tre2Device

End Class
