' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_ami11110
    Inherits System.Windows.Forms.Form

    Public myowner As Ami11110Module

    Friend WithEvents ListBox1 As New ListBox
    Friend WithEvents Panel1 As New Panel
    Friend WithEvents gridview_display As New DataGridView
    Friend WithEvents TabDisplayDB As New TabPage
    Friend WithEvents cb_fbo1100 As New CheckBox
    Friend WithEvents b_bearbeiten As New Button
    Friend WithEvents b_hinzufuegen As New Button
    Friend WithEvents b_Loeschen As New Button
    Friend WithEvents b_AlleLoeschen As New Button
    Public myeintraege As New Collection
    Public isloaded As Boolean

    Public Sub deselectModul(ByVal m As modulitem, ByVal cell As AmiLayoutModul)
    End Sub
    Public Sub findPlaceInDB(ByVal a As Integer, ByVal count As Integer, ByVal serial As Integer)
    End Sub
    Public Function FreePlace() As Short
        Return 256
    End Function
    Public Function fkt_display_eintrag(ByVal f As Integer) As String
        Return ""
    End Function
    Public Sub TabDisplayAllg_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Public Sub eintrag_hinzufuegen()
    End Sub

    <Serializable()> Public Class modulitem
        Public isAmiModul As Boolean
        Public mydevice As Object
        Public indexX, indexY As Int16
        Public iByte(3), iSide(3) As Int16
        <NonSerialized()> Public mywindow As dialog_ami11110
        Public Sub New(ByVal serial As String, ByVal x As String, ByVal window As dialog_ami11110, ByVal l_isAmiModul As Boolean, ByVal device As obdavio_device)
        End Sub
    End Class

    Public Class displayeintrag
        Public mywindow As dialog_ami11110
        Public mykey As String
        Public Name As String
        Public fkt1, fkt2 As Integer
        Public SN1, SN2, SFKT As Integer
        Public TelNr As String
        Public Appartmentnr As String
        Public Sub New(ByVal window As dialog_ami11110, ByVal address As Short)
        End Sub
        Public Sub Init()
        End Sub
        Public Function funktionNr(ByVal text As String) As Integer
            Return 0
        End Function
        Public Sub Remove(ByVal row As DataGridViewRow)
        End Sub
    End Class
End Class
