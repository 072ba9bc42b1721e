' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_ami11400
    Inherits System.Windows.Forms.Form

    Public myowner As ami11400

End Class
