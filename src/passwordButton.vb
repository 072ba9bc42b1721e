''' <summary>
''' A button whose printMe returns its caption followed by text read from the owning device's
''' storage, one character per byte from myStartByte until a zero byte. With a dialog_fbi6131 parent
''' it reads up to 8 bytes with first argument 15. Otherwise it treats the parent as dialog_fbi6119
''' and reads up to 16 bytes with first argument 0.
''' </summary>
Public Class passwordButton
    Inherits Button
    Implements Itcs_Control
    Private startbyte As Int16

    Public Property myStartByte As Int16
        Get
            Return startbyte
        End Get
        Set(value As Int16)
            startbyte = value
        End Set
    End Property


    Public Function printMe() As String Implements Itcs_Control.printMe
        Dim help As String
        Dim name As String
        Dim temp As Int16
        Dim myform As dialog_fbi6131
        Dim underform As obdavio_device

        help = Me.Text + ": "
        name = ""
        ' test if correct type
        If Me.Parent.GetType Is GetType(dialog_fbi6131) Then
            myform = Me.Parent
            underform = myform.myowner

            Dim i2 As Int16

            For i2 = 0 To 7
                temp = underform.o_stoarage.get_byte(15, CStr(startbyte + i2))
                ' A zero byte ends the text early; for example, bytes 65, 66, 0 give "AB".
                If temp = 0 Then Exit For
                name = name + Chr(temp)

            Next
        Else
            underform = CType(Me.Parent, dialog_fbi6119).myowner
            For i2 As Int16 = 0 To 15
                temp = underform.o_stoarage.get_byte(0, CStr(startbyte + i2))
                If temp = 0 Then Exit For
                name = name + Chr(temp)
            Next
        End If
        help = help + name
        Return help
    End Function
End Class
