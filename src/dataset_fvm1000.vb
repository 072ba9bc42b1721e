''' <summary>
''' User control for one numbered entry of an fvm1000 device: a label text written straight into the
''' owner's snbezeichnung array, and two serial-number fields bound to the owner's storage. Entries
''' sit 16 bytes apart starting at byte 64, and printMe renders all three values as text.
''' </summary>
Public Class dataset_fvm1000
    Implements Itcs_Control

    Dim myowner As fvm1000
    Dim index As Int16
    Dim mybyte As Int16
    Dim myside As Int16

    Public Sub New(ByVal thisindex As Int16, ByVal thisowner As fvm1000)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        myowner = thisowner
        index = thisindex
        ' Index 12 gives offset 256, so side 1, byte 0; index 2 gives 96, so side 0, byte 96.
        myside = (64 + index * 16) \ 256
        mybyte = (64 + index * 16) - myside * 256
    End Sub

    Private Sub bezeichnung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bezeichnung.TextChanged
        myowner.snbezeichnung(index) = bezeichnung.Text
    End Sub

    Private Sub dataset_fvm1000_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        bezeichnung.Text = myowner.snbezeichnung(index)

        sn1.load_my_address(myside, mybyte, myowner.o_stoarage)
        ' The second serial field starts 4 bytes after the first.
        sn2.load_my_address(myside, mybyte + 4, myowner.o_stoarage)

    End Sub

    Public Function printMe() As String Implements Itcs_Control.printMe
        Dim ausdruck As String = ""
        ausdruck &= set_string(704, "Bezeichnung:") + " " + bezeichnung.Text + vbLf 'Bezeichnung
        ausdruck &= set_string(697, "Seriennummer 1") & ": " & sn1.Text & vbLf 'Seriennummer 1
        ausdruck &= set_string(698, "Seriennummer 2") & ": " & sn2.Text & vbLf 'Seriennummer 2
        Return ausdruck
    End Function
End Class
