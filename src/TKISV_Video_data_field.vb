' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class TKISV_Video_data_field
    Inherits System.Windows.Forms.UserControl


    Public Sub init(ByVal speicher As eeprom, ByVal nummer As Integer)
    End Sub
    Public Sub set_einzeilig()
    End Sub
    Public Sub reset_einzeilig()
    End Sub
End Class
