''' <summary>
''' Shows that a newer version is available and returns the user's choice as the dialog result:
''' b_update closes with OK and b_spaeter closes with Cancel, so the caller decides whether to
''' update. On load, each caption is looked up through set_string with a German default, and the
''' installed version is read from the application's assembly info.
''' </summary>
Public Class dialog_updateinfo

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_update.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub b_spaeter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_spaeter.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_updateinfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Label1.Text = set_string(1429, "Es gibt eine neuere Configo Version zum Download!")
        b_update.Text = set_string(1430, "Configo aktualisieren")
        b_spaeter.Text = set_string(1431, "später aktualisieren")
        l_instVersion.Text = My.Application.Info.Version.ToString
        ' The colon is appended after the lookup, so it appears whatever text set_string returns.
        l_IhreVersion.Text = set_string(1432, "Ihre Version") & ":"
        l_AktuelleVerison.Text = set_string(1433, "Aktuelle Version") & ":"

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
End Class
