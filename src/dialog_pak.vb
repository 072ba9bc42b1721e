' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_pak
    Inherits System.Windows.Forms.Form

    Public myowner As PakOutdoorStation

End Class
