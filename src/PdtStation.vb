''' <summary>
''' Extension device named PDT whose constructor loads default storage from PET.eep and whose
''' show_me always opens a dialog_pdt it owns and keeps it as its window.
''' </summary>
<Serializable()> Public Class PdtStation : Inherits obdavio_erweiterung
    Public tasten As Int16 = 0
    Sub New(ByVal l_myowner As Object)
        MyBase.New(l_myowner)
        s_name = "PDT"
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\PES\PET\PET.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub
    Public Overrides Function show_me() As Boolean
        Dim sss As New dialog_pdt
        sss.myowner = Me
        set_mdi_client(sss)
        sss.Show()
        myfenster = sss
        Return True
    End Function

End Class
