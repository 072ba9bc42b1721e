' Provides an editor dialog and a device class for a unit whose settings sit in one 24-byte
' storage area. On load, the dialog reads a lock bit, a mode bit and four serial-number fields
' from storage into its controls. Each later edit is written straight back: bits and serials into
' storage, name and remark into the owning device. The device class builds itself from an existing
' device and opens the dialog only when its storage is selected or can be loaded from the device.
Imports System.Text 'Importieren, um bytes in strings umzuandeln
Public Class dialog_fis1100
    Public myowner As fis1100

    Private Sub dialog_fis1100_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'übersetzen
        cb_progsperre.Text = set_string(63, "Programmiersperre")
        Label1.Text = set_string(708, "Seriennummer E1:")
        Label2.Text = set_string(709, "Seriennummer E2:")
        Label3.Text = set_string(710, "Seriennummer E3:")
        Label4.Text = set_string(711, "Seriennummer E4:")

        Label6.Text = set_string(111, "Bezeichnung:")
        Label8.Text = set_string(110, "Bemerkung:")
        rb_etagenruf.Text = set_string(706, "Etagenrufgenerator")
        rb_klingel.Text = set_string(707, "Klingeltableau")

        'Statusstandart sichern
        Dim lok_status As Char = myowner.o_stoarage.Status
        'Speicher so sichern da es kein reales Device ist
        myowner.o_stoarage.resistent = True

        'Geräteeinstellungen Filtern

        cb_progsperre.Checked = Not myowner.o_stoarage.get_bit(0, 3, 1)

        ' Bit 0 of byte 3 picks the mode: set means floor-call generator, clear means bell panel,
        ' so the two radio buttons always show opposite states.
        rb_etagenruf.Checked = myowner.o_stoarage.get_bit(0, 3, 0)
        rb_klingel.Checked = Not myowner.o_stoarage.get_bit(0, 3, 0)
        ' The serial fields sit in slots three bytes apart, starting at 8, 11, 14 and 17 for E1 to
        ' E4, and each read takes 20 bits.
        tb_sn_kanal1.Text = Bin2Dec(myowner.o_stoarage.get_bits(0, 8, 3, 20))
        tb_sn_kanal2.Text = Bin2Dec(myowner.o_stoarage.get_bits(0, 11, 3, 20))
        tb_sn_kanal3.Text = Bin2Dec(myowner.o_stoarage.get_bits(0, 14, 3, 20))
        tb_sn_kanal4.Text = Bin2Dec(myowner.o_stoarage.get_bits(0, 17, 3, 20))
        'Statuswert speicher resistenz zurück
        myowner.o_stoarage.resistent = False
        ' Restoring the saved Status after the reads leaves the storage state as it was before the
        ' dialog opened.
        myowner.o_stoarage.Status = lok_status

        form_main.UpdateTree(False)

        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung

        ' Each serial box keeps its translated label text in Tag.
        tb_sn_kanal4.Tag = Label4.Text
        tb_sn_kanal3.Tag = Label3.Text
        tb_sn_kanal2.Tag = Label2.Text
        tb_sn_kanal1.Tag = Label1.Text
    End Sub


#Region "Originalen Kommentar anzeigen lassen"
    Private Sub tb_bezeichnung_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        ' The name appears in the device tree, so the tree is refreshed here. The remark below is
        ' not shown there and gets no refresh.
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub
#End Region

    Private Sub cb_progsperre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_progsperre.CheckedChanged
        ' The lock checkbox is inverted: checking it clears bit 1 of byte 3.
        myowner.o_stoarage.set_bit(0, 3, 1, Not cb_progsperre.Checked)
    End Sub

    Private Sub rb_etagenruf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_etagenruf.CheckedChanged
        myowner.o_stoarage.set_bit(0, 3, 0, rb_etagenruf.Checked)
    End Sub

    Private Sub tb_sn_kanal1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn_kanal1.Leave
        If Not Long.TryParse(tb_sn_kanal1.Text, Nothing) Then
            ' An empty or non-numeric box is stored as 0, because CLng would throw on it.
            tb_sn_kanal1.Text = 0
        End If
        ' Example: with "abc" typed in, TryParse fails, so the box becomes "0" and zero is written
        ' into the E1 slot.
        myowner.o_stoarage.set_bits(0, 8, 7, "0000" & Dec2Bin(CLng(tb_sn_kanal1.Text)), 24)
    End Sub

    Private Sub tb_sn_kanal2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn_kanal2.Leave
        If Not Long.TryParse(tb_sn_kanal2.Text, Nothing) Then
            tb_sn_kanal2.Text = 0
        End If
        myowner.o_stoarage.set_bits(0, 11, 7, "0000" & Dec2Bin(CLng(tb_sn_kanal2.Text)), 24)
    End Sub

    Private Sub tb_sn_kanal3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn_kanal3.Leave
        If Not Long.TryParse(tb_sn_kanal3.Text, Nothing) Then
            tb_sn_kanal3.Text = 0
        End If
        myowner.o_stoarage.set_bits(0, 14, 7, "0000" & Dec2Bin(CLng(tb_sn_kanal3.Text)), 24)
    End Sub

    Private Sub tb_sn_kanal4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_sn_kanal4.Leave
        If Not Long.TryParse(tb_sn_kanal4.Text, Nothing) Then
            tb_sn_kanal4.Text = 0
        End If
        myowner.o_stoarage.set_bits(0, 17, 7, "0000" & Dec2Bin(CLng(tb_sn_kanal4.Text)), 24)
    End Sub

    ''' <summary>
    ''' Clearing is_visible records that this device's window is closed.
    ''' </summary>
    Private Sub dialog_fis1100_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'sagen das das Fenster nicht mehr Sichtbar,da Geschlossen ist'
        myowner.is_visible = False
    End Sub
End Class

<Serializable()> Public Class fis1100
    Inherits obdavio_device
    ''' <summary>
    ''' Copies label, serial number and version from the old device and marks this one as class "6".
    ''' </summary>
    Public Sub New(ByVal olddevice As obdavio_device)
        MyBase.New()
        s_class = "6"
        s_label = olddevice.s_label
        s_serialnumber = olddevice.serialnumber
        s_version = olddevice.version
        s_name = "FIS1100:"
        i_treenode = 2
        o_stoarage.sides = 0 'nur ein Adresseslbereich .Standard ist sonst 1 !!'
        o_stoarage.lenght1 = 24
        'fakeicon
        icon = 4
    End Sub
    ''' <summary>
    ''' Passes the new dialog to set_mdi_client before the storage check, so the check runs before
    ''' the window is shown.
    ''' </summary>
    Public Overrides Function show_me() As Boolean
        Dim dialog_fenster As New dialog_fis1100
        dialog_fenster.myowner = Me
        set_mdi_client(dialog_fenster)

        'Speicher selectiert und laesst sich nicht beim Gerät einlesen?'
        If Not (o_stoarage.selected OrElse o_stoarage.load_from_device) Then
            ' If the storage is neither selected nor loadable, the dialog is disposed unshown,
            ' False is returned and myfenster keeps its old value.
            dialog_fenster.Dispose()
            Return False
        End If
        dialog_fenster.Show()

        myfenster = dialog_fenster
        Return True
    End Function

    Public Overrides Sub standard()
        ' Loads default settings from FIS1100.eep under the application's startup folder.
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FIS1100\FIS1100.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    ''' <summary>
    ''' The new serial number is not used. When the storage is selected, every byte is marked as
    ''' changed.
    ''' </summary>
    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        'alles_geaendert wenn der Speicher aktive ist
        If o_stoarage.b_selected Then o_stoarage.alles_geaendert(False)
    End Sub
End Class
