''' <summary>
''' Extension named TCKE: its constructor loads default memory from TCKE.eep under the program's
''' startup folder, and show_me opens a dialog_tcke bound to this instance as an MDI child and
''' stores it as myfenster.
''' </summary>
<Serializable()> _
Public Class TckeExtension
    Inherits obdavio_erweiterung

    Public tasten As Short = 0

    Public Sub New(ByVal l_myowner As Object)
        MyBase.New(l_myowner)
        s_name = "TCKE"
        'Speicher laden
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\TCU\TCKE\TCKE.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim mydialog As New dialog_tcke
        mydialog.myowner = Me
        set_mdi_client(mydialog)
        mydialog.Show()
        myfenster = mydialog
        Return True
    End Function

End Class
