' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_ami11200
    Inherits System.Windows.Forms.Form

    Public myowner As Ami11200Module
    Friend WithEvents cbox_as As New ComboBox
End Class
