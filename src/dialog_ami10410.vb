' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_ami10410
    Inherits System.Windows.Forms.Form

    Public myowner As ami10410

End Class
