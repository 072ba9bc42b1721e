' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_vsw05
    Inherits System.Windows.Forms.Form

    Public myowner As VswDevice

End Class
