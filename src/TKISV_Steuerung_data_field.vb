''' <summary>
''' A control function of the TKISV video configuration: its name and, 33 bytes after it as in
''' TKISV_Internruf_data_field, the control function number.
''' </summary>
Public Class TKISV_Steuerung_data_field

    Public Sub set_einzeilig()
        TkisV_data_field1.set_einzeilig()
    End Sub
    Public Sub reset_einzeilig()
        TkisV_data_field1.reset_einzeilig()
    End Sub
    Public Sub init(ByVal speicher As eeprom, ByVal nummer As Integer)
        TkisV_data_field1.myeeprom = speicher
        TkisV_data_field1.mybyte = nummer
        TkisV_data_field1.load_text()
        Steuerfunktion1.load_my_address(0, nummer + 33, speicher)
    End Sub
End Class
