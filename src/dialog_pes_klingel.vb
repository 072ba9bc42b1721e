' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_pes_klingel
    Inherits System.Windows.Forms.Form


    Public speicher As eeprom
    Public startbyte As Short
    Public myside As Short
    Public dooropen As Boolean = False
    Public Sub New(ByVal owner As Control)
    End Sub
End Class
