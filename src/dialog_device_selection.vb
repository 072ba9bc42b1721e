' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_device_selection
    Inherits System.Windows.Forms.Form


End Class
