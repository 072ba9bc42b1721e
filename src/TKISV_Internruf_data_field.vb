''' <summary>
''' Passes the single-line toggle through to an inner text field and, in init, points that field at
''' the given eeprom and start byte, then loads its text. It also hands side 0 and address mybyte +
''' 33 of the same eeprom to Seriennummer1.
''' </summary>
Public Class TKISV_Internruf_data_field
    Dim myeeprom As eeprom
    Dim mybyte As Integer

    Public Sub set_einzeilig()
        TkisV_data_field1.set_einzeilig()
    End Sub
    Public Sub reset_einzeilig()
        TkisV_data_field1.reset_einzeilig()
    End Sub
    Public Sub init(ByVal thiseeprom As eeprom, ByVal thisbyte As Integer)
        myeeprom = thiseeprom
        mybyte = thisbyte
        TkisV_data_field1.myeeprom = thiseeprom
        TkisV_data_field1.mybyte = thisbyte
        TkisV_data_field1.load_text()
        Seriennummer1.load_my_address(0, mybyte + 33, thiseeprom)
    End Sub
End Class
