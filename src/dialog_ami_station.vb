' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_ami_station
    Inherits System.Windows.Forms.Form

    Public myowner As ami_station

    Public Class amimodulicon
        Inherits System.Windows.Forms.Control
        Public myamimodul As ami_modul
        Public i, j As Integer
        Public Sub New(ByVal l_name As String, ByVal x As Integer, ByVal y As Integer, ByVal size As Integer, ByVal window As dialog_ami_station)
        End Sub
    End Class
End Class
