' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_ami11603
    Inherits System.Windows.Forms.Form

    Public myowner As Ami11603Module

    Friend WithEvents cb_fbo1100 As New CheckBox
    Friend WithEvents b_bearbeiten As New Button
    Friend WithEvents b_hinzufuegen As New Button
    Friend WithEvents b_Loeschen As New Button
    Friend WithEvents b_AlleLoeschen As New Button
    Public Sub eintrag_hinzufuegen()
    End Sub
    Public Class displayeintrag
        Public mywindow As dialog_ami11603
        Public Name As String
        Public SN1, SN2 As Integer
        Public TelNr As String
        Public Appartmentnr As String
        Public Sub Remove(ByVal row As DataGridViewRow)
        End Sub
    End Class
End Class
