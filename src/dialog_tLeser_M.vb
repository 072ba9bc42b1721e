''' <summary>
''' Window of a transponder reader (tLeser_M: PAKL-M, tPAKL-M, tLeser-M, AMI12300): the project's
''' transponders (tkey_m) and which of them this reader accepts, with the function each has here.
''' New transponders are read over the bus: the default dialog_read_keym collects what
''' form_main.ToKeylist receives while it is open.
''' </summary>
Public Class dialog_tLeser_M

    Protected Overrides ReadOnly Property schluessel As Collection
        Get
            Return myowner.myprojekt.AC_M_Keylist
        End Get
    End Property

    ''' <summary>The functions 0 to 15 as tkey_m.printMe names them.</summary>
    Protected Overrides Function funktionen() As String()
        Return {set_string(756, "Türöffner mit AS-Adresse"), set_string(757, "Steuerfunktion 1 mit eigener Seriennummer"),
                set_string(1103, "Freies Protokoll 1"), set_string(1104, "Freies Protokoll 2"),
                set_string(1105, "Freies Protokoll 3"), set_string(1106, "Freies Protokoll 4"),
                set_string(1107, "Steuerfunktion 71"), set_string(1108, "Steuerfunktion 72"),
                set_string(1109, "Steuerfunktion 73"), set_string(1110, "Steuerfunktion 74"),
                set_string(1111, "Steuerfunktion 75"), set_string(1112, "Steuerfunktion 76"),
                set_string(1113, "Steuerfunktion 77"), set_string(1114, "Steuerfunktion 78"),
                set_string(1115, "Steuerfunktion 79"), set_string(1116, "Steuerfunktion 80")}
    End Function

    Protected Overrides Sub schluessel_neu()
        dialog_read_keym.myowner = Me
        dialog_read_keym.ShowDialog(Me)
    End Sub

    Private Sub dialog_tLeser_M_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        b_neu.Text = set_string(762, "Schlüssel einlesen")
        l_mastertransponder.Text = set_string(1131, "aktueller Mastertransponder:")
        tb_mastertransponder.Tag = l_mastertransponder.Text
    End Sub

End Class
