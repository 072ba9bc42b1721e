' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_cpak
    Inherits System.Windows.Forms.Form

    Public myowner As cpakl

End Class
