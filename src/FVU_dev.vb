' A user control that edits one device's four camera inputs and keeps them in step with its
' owner's shared kameranames table. Initialize maps device number nummer to table rows nummer*4 to
' nummer*4+3, fills in default names, binds each text box to its row through Tag and loads four
' address combo boxes. After that, typing a name or picking an address writes straight back into
' the owner's table. disable and enable switch the inputs off and on. printMe writes a text report
' only while the inputs are enabled.
Option Compare Text

Public Class FVU_dev
    Implements Itcs_Control

    ''' <summary>
    ''' Must be assigned before Initialize runs, because Initialize reads and writes
    ''' myowner.kameranames and passes myowner.o_stoarage to the combo boxes.
    ''' </summary>
    Public myowner As FvuUnit
    Dim mywindow As dialog_fvu1401

    ''' <summary>
    ''' nummer 0 is treated as the master and every other value as a slave; for example, nummer = 2
    ''' covers rows 8 to 11 of kameranames.
    ''' </summary>
    Sub Initialize(ByVal nummer As Int16, ByVal l_mywindow As dialog_fvu1401)
        DeviceHeaderLabel.Text = set_string(1436, "Gerät") + Environment.NewLine + set_string(1437, "M=Master") + Environment.NewLine + set_string(1438, "S=Slave")
        ' Split(" ")(0) keeps only the first word of the camera text so the header stays short.
        InputHeaderLabel.Text = set_string(253, "Kamera").Split(" ")(0) + Environment.NewLine + set_string(1439, "Eingang")
        AddressHeaderLabel.Text = set_string(253, "Kamera").Split(" ")(0) + Environment.NewLine + set_string(225, "AS-Adresse")
        NameHeaderLabel.Text = set_string(253, "Kamera").Split(" ")(0) + Environment.NewLine + set_string(1411, "Name")

        For i As Int16 = 0 To 3
            ' A row with no name yet has column 0 set to "d" and its name set to empty, so the
            ' default-name step below always sees a string.
            If myowner.kameranames(nummer * 4 + i, 1) = Nothing Then
                'Kamera noch nicht vorhanden mache sie Disabled
                myowner.kameranames(nummer * 4 + i, 0) = "d"
                myowner.kameranames(nummer * 4 + i, 1) = ""
            End If
            ' Empty names get a default; for example, nummer = 2 and i = 0 gives "Slave2-IN1", and
            ' nummer = 0 and i = 3 gives "Master-IN4".
            If myowner.kameranames(nummer * 4 + i, 1).Length <= 0 Then
                If (nummer = 0) Then
                    myowner.kameranames(nummer * 4 + i, 1) = "Master-IN" & (i + 1)
                Else
                    myowner.kameranames(nummer * 4 + i, 1) = "Slave" & nummer & "-IN" & (i + 1)
                End If

            End If
        Next
        ' Each Tag holds the box's row index so the shared TextChanged handler knows which row to
        ' update; setting Text next fires that handler, which writes the same name back.
        TextBox1.Tag = nummer * 4 + 0
        TextBox1.Text = myowner.kameranames(nummer * 4 + 0, 1)
        TextBox2.Tag = nummer * 4 + 1
        TextBox2.Text = myowner.kameranames(nummer * 4 + 1, 1)
        TextBox3.Tag = nummer * 4 + 2
        TextBox3.Text = myowner.kameranames(nummer * 4 + 2, 1)
        TextBox4.Tag = nummer * 4 + 3
        TextBox4.Text = myowner.kameranames(nummer * 4 + 3, 1)
        ' For the master, ModeLabel keeps the text set in the designer.
        If nummer <> 0 Then
            ModeLabel.Text = "S" & CStr(nummer)
        End If
        ' Devices above 3 have their address slots shifted by 16: nummer = 3 uses slots 12 to 15,
        ' while nummer = 4 uses 32 to 35 rather than 16 to 19.
        Dim zusat As Int16 = 0
        If nummer > 3 Then
            zusat = 16
        End If

        As_combobox1.init(0, 63, "", 0, True)
        As_combobox2.init(0, 63, "", 0, True)
        As_combobox3.init(0, 63, "", 0, True)
        As_combobox4.init(0, 63, "", 0, True)

        As_combobox1.load_my_address(0, nummer * 4 + zusat, myowner.o_stoarage)
        As_combobox2.load_my_address(0, nummer * 4 + 1 + zusat, myowner.o_stoarage)
        As_combobox3.load_my_address(0, nummer * 4 + 2 + zusat, myowner.o_stoarage)
        As_combobox4.load_my_address(0, nummer * 4 + 3 + zusat, myowner.o_stoarage)
        mywindow = l_mywindow
    End Sub

    ''' <summary>
    ''' Because printMe checks As_combobox1.Enabled, a disabled device also produces an empty
    ''' report.
    ''' </summary>
    Public Sub disable()
        Head1.BackColor = Color.LightGray
        Head2.BackColor = Color.LightGray
        HeaderPanel3.BackColor = Color.LightGray
        HeaderPanel4.BackColor = Color.LightGray
        TableLayoutPanel1.BackColor = Color.LightGray
        As_combobox1.Enabled = False
        As_combobox2.Enabled = False
        As_combobox3.Enabled = False
        As_combobox4.Enabled = False
        TextBox1.Enabled = False
        TextBox2.Enabled = False
        TextBox3.Enabled = False
        TextBox4.Enabled = False
    End Sub

    ''' <summary>
    ''' Restores the darker header colours and unlocks all eight inputs that disable locked.
    ''' </summary>
    Public Sub enable()
        Head1.BackColor = Color.DimGray
        Head2.BackColor = Color.DimGray
        HeaderPanel3.BackColor = Color.DimGray
        HeaderPanel4.BackColor = Color.DimGray
        TableLayoutPanel1.BackColor = Color.DarkGray
        As_combobox1.Enabled = True
        As_combobox2.Enabled = True
        As_combobox3.Enabled = True
        As_combobox4.Enabled = True
        TextBox1.Enabled = True
        TextBox2.Enabled = True
        TextBox3.Enabled = True
        TextBox4.Enabled = True
    End Sub

    Private Sub FVU_dev_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

    End Sub

    ''' <summary>
    ''' One handler serves all four name boxes; the row index comes from the Tag set in Initialize,
    ''' so a box without a Tag cannot be mapped to a row.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged
        Dim aktkameraname = DirectCast(sender, TextBox)
        myowner.kameranames(aktkameraname.Tag, 1) = aktkameraname.Text
    End Sub

    ''' <summary>
    ''' Column 2 of the row stores the raw selected index; for ASwasChaged, the last item in the
    ''' list is passed as 255 instead of its index.
    ''' </summary>
    Private Sub As_combobox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles As_combobox1.SelectedIndexChanged
        myowner.kameranames(TextBox1.Tag, 2) = As_combobox1.SelectedIndex
        If As_combobox1.SelectedIndex = As_combobox1.Items.Count - 1 Then
            ASwasChaged(TextBox1.Text, 255)
        Else
            ASwasChaged(TextBox1.Text, As_combobox1.SelectedIndex)
        End If
    End Sub
    ''' <summary>
    ''' Same logic as the first combo box, applied to the second input's row.
    ''' </summary>
    Private Sub As_combobox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles As_combobox2.SelectedIndexChanged
        myowner.kameranames(TextBox2.Tag, 2) = As_combobox2.SelectedIndex
        If As_combobox2.SelectedIndex = As_combobox2.Items.Count - 1 Then
            ASwasChaged(TextBox2.Text, 255)
        Else
            ASwasChaged(TextBox2.Text, As_combobox2.SelectedIndex)
        End If
    End Sub
    ''' <summary>
    ''' Same logic as the first combo box, applied to the third input's row.
    ''' </summary>
    Private Sub As_combobox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles As_combobox3.SelectedIndexChanged
        myowner.kameranames(TextBox3.Tag, 2) = As_combobox3.SelectedIndex
        If As_combobox3.SelectedIndex = As_combobox3.Items.Count - 1 Then
            ASwasChaged(TextBox3.Text, 255)
        Else
            ASwasChaged(TextBox3.Text, As_combobox3.SelectedIndex)
        End If
    End Sub
    ''' <summary>
    ''' Same logic as the first combo box, applied to the fourth input's row.
    ''' </summary>
    Private Sub As_combobox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles As_combobox4.SelectedIndexChanged
        myowner.kameranames(TextBox4.Tag, 2) = As_combobox4.SelectedIndex
        If As_combobox4.SelectedIndex = As_combobox4.Items.Count - 1 Then
            ASwasChaged(TextBox4.Text, 255)
        Else
            ASwasChaged(TextBox4.Text, As_combobox4.SelectedIndex)
        End If
    End Sub

    Private Sub ASwasChaged(ByVal aktkameraname As String, ByVal newbyte As Byte)
    End Sub

    ''' <summary>
    ''' Builds one line for the device mode, then three lines per input (input label, selected
    ''' address text, name), separated by vbLf; it returns an empty string when the inputs are
    ''' disabled.
    ''' </summary>
    Public Function printMe() As String Implements Itcs_Control.printMe
        Dim myReturn As String = ""
        If As_combobox1.Enabled Then
            myReturn += set_string(1436, "Gerät") + ", " + set_string(1437, "M=Master") + ", " + set_string(1438, "S=Slave") + ": " + ModeLabel.Text + vbLf
            myReturn += set_string(253, "Kamera").Split(" ")(0) + " " + set_string(1439, "Eingang") + ": " + InputLabel1.Text + vbLf
            myReturn += set_string(253, "Kamera").Split(" ")(0) + " " + set_string(225, "AS-Adresse") + ": " + As_combobox1.Text + vbLf
            myReturn += set_string(253, "Kamera").Split(" ")(0) + " " + set_string(1411, "Name") + ": " + TextBox1.Text + vbLf
            myReturn += set_string(253, "Kamera").Split(" ")(0) + " " + set_string(1439, "Eingang") + ": " + InputLabel2.Text + vbLf
            myReturn += set_string(253, "Kamera").Split(" ")(0) + " " + set_string(225, "AS-Adresse") + ": " + As_combobox2.Text + vbLf
            myReturn += set_string(253, "Kamera").Split(" ")(0) + " " + set_string(1411, "Name") + ": " + TextBox2.Text + vbLf
            myReturn += set_string(253, "Kamera").Split(" ")(0) + " " + set_string(1439, "Eingang") + ": " + InputLabel3.Text + vbLf
            myReturn += set_string(253, "Kamera").Split(" ")(0) + " " + set_string(225, "AS-Adresse") + ": " + As_combobox3.Text + vbLf
            myReturn += set_string(253, "Kamera").Split(" ")(0) + " " + set_string(1411, "Name") + ": " + TextBox3.Text + vbLf
            myReturn += set_string(253, "Kamera").Split(" ")(0) + " " + set_string(1439, "Eingang") + ": " + InputLabel4.Text + vbLf
            myReturn += set_string(253, "Kamera").Split(" ")(0) + " " + set_string(225, "AS-Adresse") + ": " + As_combobox4.Text + vbLf
            myReturn += set_string(253, "Kamera").Split(" ")(0) + " " + set_string(1411, "Name") + ": " + TextBox4.Text + vbLf
        End If
        Return myReturn
    End Function
End Class
