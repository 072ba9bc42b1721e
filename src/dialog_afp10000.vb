' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_afp10000
    Inherits System.Windows.Forms.Form

    Public myowner As afp10000

End Class
