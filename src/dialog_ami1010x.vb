' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_ami1010x
    Inherits System.Windows.Forms.Form

    Public myowner As ami1010x

End Class
