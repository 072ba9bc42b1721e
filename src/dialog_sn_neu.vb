Option Compare Text

''' <summary>
''' Assigns a new serial number to adevice. When whithproject is set, the number must be unique in
''' aproject.geraeteliste.
''' </summary>
Public Class dialog_sn_neu
    Public aproject As obdavio_project
    Public adevice As obdavio_device
    Public whithproject As Boolean = True

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If whithproject Then
            ' A duplicate leaves the dialog open and changes nothing, so the user can correct the
            ' entry.
            If aproject.geraeteliste.Contains(Seriennummer1.Text) Then
                MessageBox.Show(set_string(282, "Seriennummer bereits vorhanden"))
                Exit Sub
            End If

            ' An empty entry still closes with OK but keeps the old serial number. The result is
            ' set last: Mono closes the dialog at once, and FormClosed empties the field.
            If Seriennummer1.Text <> "" Then
                ' geraeteliste is keyed by serial number, so the entry is removed under the old
                ' key before the number changes and added again under the new one.
                aproject.geraeteliste.Remove(adevice.serialnumber)
                adevice.serialnumber = Seriennummer1.Text
                aproject.geraeteliste.Add(adevice, adevice.serialnumber)

                If adevice.is_visible Then
                    adevice.myfenster.Close()
                End If


                form_main.UpdateTree(False)
            End If
        Else
            If Seriennummer1.Text <> "" Then
                adevice.serialnumber = Seriennummer1.Text
                form_main.UpdateTree(False)
            End If
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_sn_neu_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clearing the field on close makes a reused instance start empty.
        Seriennummer1.Text = ""
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub dialog_sn_neu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Cancel_Button.Text = set_string(8, "Abbrechen")
        Label1.Text = set_string(18, "Neue Seriennummer:")
        OK_Button.Text = set_string(7, "OK")
    End Sub
End Class
