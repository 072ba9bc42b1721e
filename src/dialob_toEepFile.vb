''' <summary>
''' Dialog that shows the EEPROM of myEeprom's owner as a hex dump, one page at a time; myEeprom
''' must be set before the form loads. Load fills cb_Pages with page numbers and selects page 0, and
''' each selection change redraws TextBox1 through showEeprom.
''' </summary>
Public Class dialob_toEepFile
    Public myEeprom As eeprom
    Private Sub showEeprom(ByVal page As Integer)
        Dim ziffer = 0
        TextBox1.Text = ""
        If page < 0 Then Exit Sub

        If myEeprom.c_eepromvalues(Me.cb_Pages.SelectedIndex) Is Nothing Then Exit Sub

        For Each cell As memory_cell In myEeprom.c_eepromvalues(page)
            ' Every eight cells a new row starts, labelled with the page number followed by the
            ' cell index in hex, so page 1, cell 16 builds its label from Hex values "1" and "10".
            If ziffer Mod 8 = 0 Then
                If Not ziffer = 0 Then TextBox1.Text &= Environment.NewLine
                TextBox1.Text &= Modul_OBDAVIO.Right("00" & Hex(page), 2) & Modul_OBDAVIO.Right("00" & Hex(ziffer), 2)
            End If
            TextBox1.Text &= " " & cell.hexvalue
            ziffer += 1
        Next

    End Sub
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialob_toEepFile_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Text = "Show EEPROM From: " & myEeprom.o_owner.GetName()
        ' The upper bound of For is inclusive, so sides+1 page entries are added.
        For i As Integer = 0 To myEeprom.sides
            Me.cb_Pages.Items.Add(i)
        Next
        ' Setting SelectedIndex raises SelectedIndexChanged, which draws page 0 straight away.
        Me.cb_Pages.SelectedIndex = 0

    End Sub

    Private Sub cb_Pages_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cb_Pages.SelectedIndexChanged
        showEeprom(Me.cb_Pages.SelectedIndex)
    End Sub
End Class
