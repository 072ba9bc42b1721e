''' <summary>
''' Shows title, version, copyright and company of the program (Hilfe › Info).
''' </summary>
Public NotInheritable Class AboutBox1

    ''' <summary>
    ''' When the box loads, each label is filled from My.Application.Info, which reads the
    ''' assembly's attributes. The window title and the version label also get a leading word from
    ''' set_string (ids 50 and 4), so that word follows the chosen language.
    ''' </summary>
    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = set_string(50, "Info") & " " & My.Application.Info.Title
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = set_string(4, "Version") & " " & My.Application.Info.Version.ToString
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
