''' <summary>
''' Window of a key reader (ipakl: iPAKL, tPAKL, iLeser, tLeser, iPES, tPES, iPDS, tPDS): the
''' project's access keys (AccessKey) and which of them this reader accepts, with the function
''' each has here. New keys are typed in or read from a key reader at a COM port (dialog_key_add).
''' </summary>
Public Class dialog_ipakl
    Inherits dialog_leser

    Protected Overrides ReadOnly Property schluessel As Collection
        Get
            Return myowner.myprojekt.AC_Keylist
        End Get
    End Property

    Protected Overrides Function funktionen() As String()
        Return {set_string(756, "Türöffner mit AS-Adresse"), set_string(757, "Steuerfunktion 1 mit eigener Seriennummer")}
    End Function

    Protected Overrides Sub schluessel_neu()
        Dim dialog As New dialog_key_add
        dialog.mykeys = myowner.myprojekt.AC_Keylist
        dialog.myowner = Me
        dialog.ShowDialog(Me)
    End Sub

    Private Sub dialog_ipakl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        b_neu.Text = set_string(759, "Schlüssel dem Projekt hinzufügen")
    End Sub

End Class
