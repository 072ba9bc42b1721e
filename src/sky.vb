''' <summary>
''' IVW2220 and IVW2221 "Sky" video indoor stations, members of the Ecoos family.
''' </summary>
<Serializable()> Public Class sky
    Inherits ecoos

    ''' <summary>
    ''' Picks the standard file: typ 2221 loads sky2221.eep. Any other value is named IVW2220 but
    ''' still loads sky&lt;typ&gt;.eep.
    ''' </summary>
    Public mytyp As Integer

    Public Sub New(ByVal olddevice As obdavio_device, Optional ByVal typ As Integer = 2220)
        MyBase.New(olddevice, "0", "2210")
        mytyp = typ
        If typ = 2221 Then
            s_name = "IVW2221 (Sky):"
        Else
            s_name = "IVW2220 (Sky):"
        End If
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim newdialog As New dialog_sky
        newdialog.myowner = Me
        set_mdi_client(newdialog)
        ' As with the other devices, the window appears only after the device has been read,
        ' unless the storage is already selected; on a failed read the dialog is disposed.
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device() Then newdialog.Dispose() : Return False
        End If
        newdialog.Show()
        myfenster = newdialog
        Return True
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\SKY\sky" & mytyp & ".eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub
End Class
