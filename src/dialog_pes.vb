' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_pes
    Inherits System.Windows.Forms.Form

    Public myowner As OutdoorStation
    Friend WithEvents Panel1 As New Panel
End Class
