' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_adx5
    Inherits System.Windows.Forms.Form

    Public myowner As PagedDevice

End Class
