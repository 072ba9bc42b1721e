''' <summary>
''' Extension record that loads default storage from the PET image when created and opens a
''' dialog_pukerw bound to itself.
''' </summary>
<Serializable()> Public Class pukerw

    Inherits obdavio_erweiterung
    ''' <summary>
    ''' Key-count index set by the dialog; 0 means four keys.
    ''' </summary>
    Public tasten As Int16 = 0

    Sub New(ByVal l_myowner As Object)
        MyBase.New(l_myowner)
        s_name = "PUK"
        o_stoarage.load_standard(Application.StartupPath + "\OBDAVIO Geraete\PES\PET\PET.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim newwindow1 As New dialog_pukerw
        newwindow1.myowner = Me
        set_mdi_client(newwindow1)
        newwindow1.Show()
        myfenster = newwindow1
        Return True
    End Function

End Class
