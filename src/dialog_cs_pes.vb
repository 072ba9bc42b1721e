' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_cs_pes
    Inherits System.Windows.Forms.Form

    Public myowner As CodelockDevice

End Class
