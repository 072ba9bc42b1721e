' Placeholder: declares what the rest of the program uses; the window itself is still empty.
Public Class dialog_tastenpruefmodus
    Inherits System.Windows.Forms.Form

    Public myowner As obdavio_device
    Public tastenprotokoll As String = ""
    Friend WithEvents SP_Testing As New System.IO.Ports.SerialPort
End Class
