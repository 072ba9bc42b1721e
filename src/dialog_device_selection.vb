''' <summary>
''' Shown for a device the bus search found but did not recognise (an "SN:" node, base
''' obdavio_device.show_me). It is "Gerät hinzufügen" with the device's project and serial number
''' fixed: the user picks the type from the same lists, and the same code makes the new device,
''' which takes the place of the unknown one under its serial number. Without a choice the unknown
''' device stays.
''' </summary>
Public Class dialog_device_selection
    Inherits dialog_add_device

    ''' <summary>The unknown device; obdavio_device.show_me hands it over.</summary>
    Public geraet As obdavio_device

    Private Sub dialog_device_selection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Text = set_string(3009, "Gerätetyp zuordnen") & ": " & geraet.GetName()
        lb_projekt.SelectedItem = geraet.myprojekt.s_name
        lb_projekt.Enabled = False
        Seriennummer1.Text = geraet.serialnumber
        Seriennummer1.Enabled = False
        ' The category the device's bus class puts it in; the user may pick another.
        Dim kategorien() As RadioButton = {rb_Innenstation, rb_aussenstation, rb_senakt, rb_bus, rb_zutritt}
        If geraet.i_treenode >= 0 And geraet.i_treenode < kategorien.Length Then kategorien(geraet.i_treenode).Checked = True
        ' Add refuses a serial number the project holds, so the unknown device leaves it meanwhile.
        geraet.myprojekt.geraeteliste.Remove(geraet.serialnumber)
    End Sub

    ''' <summary>Choosing a type clears the serial number in the base; it stays the device's.</summary>
    Private Sub Seriennummer1_TextChanged_fest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Seriennummer1.TextChanged
        If geraet IsNot Nothing AndAlso Not Seriennummer1.Enabled Then Seriennummer1.Text = geraet.serialnumber
    End Sub

    ''' <summary>
    ''' Shows the choice. When it is over (OK may close the window before its handler has added the
    ''' new device), the new device or else the unknown one again stands under the serial number.
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult
        ShowDialog = MyBase.ShowDialog()
        Dim liste As Collection = geraet.myprojekt.geraeteliste
        If liste.Contains(geraet.serialnumber) Then
            ' The new device keeps what the bus told of the unknown one (versions).
            geraet.copyfields(liste(geraet.serialnumber))
        Else
            liste.Add(geraet, geraet.serialnumber)
        End If
        form_main.UpdateTree(False)
    End Function

End Class
