Option Compare Text

''' <summary>
''' ISW5010 and its 15 sister models (IndoorStation5x10.modell 0 to 15): ring tones, the model's
''' picture and, for IVW511x and IVW521x, the Mitsehsperre (DSGVO) at byte 23 bit 7.
''' </summary>
Public Class dialog_isw5x10
    Public myowner As IndoorStation5x10

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub dialog_isw5x10_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The store's Status is saved here and put back after the controls are filled, so loading
        ' the window does not leave the stored status changed, even though setting
        ' cb_dsgvo.Checked below runs its handler and writes the bit.
        Dim oldstatus As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True
        ' The tone lists must be in place before innenstation_laden, which selects each box by the
        ' value read from its byte.
        cbox_asruf.initisw5010()
        cbox_as2ruf.initisw5010()
        cbox_intruf.initisw5010()
        cbox_ertruf.initisw5010()
        innenstation_laden(myowner)
        cb_dsgvo.Text = set_string(2806, "Mitsehsperre (DSGVO)")
        ' Only these models have the function (IndoorStation5x10.EnterDsgvoMode).
        cb_dsgvo.Visible = myowner.modell = 1 Or myowner.modell = 2
        ' AndAlso leaves the bit unread for models without the function; Checked then stays False,
        ' so no change event writes byte 23.
        cb_dsgvo.Checked = cb_dsgvo.Visible AndAlso myowner.o_stoarage.get_bit(0, 23, 7)
        Panel1.Size = New Size(300, 400)
        ' The array is indexed by modell, 0 to 15, and models 1 and 2 and models 4 and 5 share a
        ' picture; any other modell raises IndexOutOfRangeException.
        Panel1.BackgroundImage = {My.Resources.ISW5010, My.Resources.IVW5110, My.Resources.IVW5110, My.Resources.ISW5020,
            My.Resources.ISW5031, My.Resources.ISW5031, My.Resources.isw6031, My.Resources.ISW7010,
            My.Resources.ivw7510, My.Resources.ish7010, My.Resources.ivh7510, My.Resources.ISW6010,
            My.Resources.IVW6511, My.Resources.ISW7030_1, My.Resources.ISW7020_1, My.Resources.IVW7520_1}(myowner.modell)
        myowner.o_stoarage.Status = oldstatus
        myowner.o_stoarage.resistent = False
        form_main.UpdateTree(False)
    End Sub

    Private Sub dialog_isw5x10_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub cb_dsgvo_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb_dsgvo.CheckedChanged
        ' The bit is written at every change, not only on close.
        myowner.o_stoarage.set_bit(0, 23, 7, cb_dsgvo.Checked)
    End Sub
End Class
