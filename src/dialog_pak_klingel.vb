' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_pak_klingel
    Inherits System.Windows.Forms.Form


    Public speicher As eeprom
    Public startbyte As Short
    Public Sub New(ByVal owner As Control, ByVal einfach As Boolean)
    End Sub
End Class
