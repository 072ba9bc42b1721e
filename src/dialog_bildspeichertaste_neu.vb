''' <summary>
''' Edits one device's short-message settings: it reads a bit and three group controls from the
''' owner's storage when shown, and writes the bit back when the checkbox changes. The constructor
''' keeps the calling Skyline key only when the owner is one. On close it clears that key's pressed
''' state, refreshes the owner window and clears form_main.tastendialog so other keys can open
''' dialogs again.
''' </summary>
Public Class dialog_bildspeichertaste_neu
    Public myeeprom As eeprom
    Dim myowner As obdavio_device
    Dim mycontrol As dialog_skyline.skylinetaste
    Public Sub New(owner As Control, ownerdevice As ecoos)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        myowner = ownerdevice
        myeeprom = ownerdevice.o_stoarage
        ' The cast is attempted only when the owner's string form names the key class; otherwise
        ' mycontrol stays Nothing, which FormClosed checks for.
        If owner.ToString.Contains("skylinetaste") Then
            mycontrol = CType(owner, dialog_skyline.skylinetaste)
        End If

    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dialog_bildspeichertaste_neu_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Text = set_string(1305, "Kurzmitteilungen")
        cb_SMS_Feature.Text = set_string(1278, "Kurzmitteilungen empfangen")
        gruppe_sms.Text = set_string(1279, "Kurzmitteilungsgruppe:")
        l_gruppe1.Text = set_string(782, "Gruppe I")
        l_gruppe2.Text = set_string(781, "Gruppe II")
        l_gruppe3.Text = set_string(780, "Gruppe III")
        ' For these names the dialog shows its captions only: it returns before reading the bit or
        ' binding the group controls.
        If myowner.GetName().Contains("IVW2220") Or myowner.GetName().Contains("IVW3011") Then cb_SMS_Feature.Visible = False : Exit Sub
        cb_SMS_Feature.Checked = myowner.o_stoarage.get_bit(0, 15, 7)
        ' Each group control gets the same init call and is then bound to its own consecutive
        ' address, 56, 57 and 58, in the same storage.
        cb_gruppe1.init(0, 63, "", -1, False)
        cb_gruppe1.load_my_address(0, 56, myowner.o_stoarage)
        cb_gruppe2.init(0, 63, "", -1, False)
        cb_gruppe2.load_my_address(0, 57, myowner.o_stoarage)
        cb_gruppe3.init(0, 63, "", -1, False)
        cb_gruppe3.load_my_address(0, 58, myowner.o_stoarage)
    End Sub

    Private Sub dialog_bildspeichertaste_neu_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Clearing isclicked lets the key paint in its normal colour on the Refresh below.
        If mycontrol IsNot Nothing Then mycontrol.isclicked = False
        myowner.myfenster.Refresh()
        form_main.tastendialog = False
    End Sub

    Private Sub cb_SMS_Feature_CheckedChanged(sender As Object, e As EventArgs) Handles cb_SMS_Feature.CheckedChanged
        ' Writes to the same bit that Shown reads, and the group box is visible only while the
        ' feature is enabled.
        myowner.o_stoarage.set_bit(0, 15, 7, cb_SMS_Feature.Checked)
        gruppe_sms.Visible = cb_SMS_Feature.Checked
    End Sub
End Class
