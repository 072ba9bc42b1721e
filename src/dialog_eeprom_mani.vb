''' <summary>
''' Shows every byte of the owner's storage as an editable two-digit hex field, lets the user view
''' one side at a time, and writes all fields back when OK is pressed. The Load handler builds one
''' grid of eepromfeld controls per side and stores them all in eepromfelder. The combo box handler
''' shows only the fields of the selected side, and the OK handler parses each field's text and
''' passes it to set_byte. myowner must be set before the form loads.
''' </summary>
Public Class dialog_eeprom_mani


    Dim eepromfelder As New Collection
    Public myowner As obdavio_device
    Dim side As Int16 = 0

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        For Each eeprombyte As eepromfeld In eepromfelder
            ' Each field's text is read as hex through the "&h" prefix, so "1F" is stored as 31.
            ' Fields of hidden sides are written too.
            myowner.o_stoarage.set_byte(eeprombyte.myside, eeprombyte.mybyte, CInt("&h" & eeprombyte.Text), False)
        Next
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_eeprom_mani_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim connectx As Int16
        Text = set_string(331, "EEPROM:") & myowner.GetName()

        ' Labels für X-Achse generieren
        For i = 0 To myowner.o_stoarage.sides
            connectx = 0
            ' There are 32 rows of 8 columns (X = 60, 95, …, 305), which gives 256 fields per
            ' side. Each row's label shows the address of its first byte, so the second row is
            ' labelled "8".
            For connecty As Int16 = 25 To 800 Step 25
                Dim label1 As New Label
                label1.Top = connecty + 3
                label1.Left = 25
                label1.Text = Hex(connectx)
                label1.Width = 20
                label1.Height = 20
                Me.Controls.Add(label1)
                For X As Int16 = 60 To 305 Step 35
                    Dim ctl1 As New eepromfeld(connectx, i)
                    ctl1.Top = connecty
                    ctl1.Left = X
                    ' The value is left-padded to two hex digits: 5 gives "005", and the right two
                    ' characters are "05".
                    ctl1.Text = Modul_OBDAVIO.Right("00" & Hex(myowner.o_stoarage.get_byte(i, connectx)), 2)
                    Me.Controls.Add(ctl1)
                    eepromfelder.Add(ctl1)
                    connectx += 1
                Next
                ' This ends the row loop once all 256 addresses are placed.
                If connectx = 256 Then
                    Exit For
                End If
            Next
        Next

        MdiParent = form_main
        MaximizeBox = True
        WindowState = FormWindowState.Maximized


        For i As Int16 = 1 To myowner.o_stoarage.sides + 1
            cbox_seite.Items.Add(set_string(333, "Seite ") & i)
        Next
        ' Setting the index raises SelectedIndexChanged, which hides every side except side 0. All
        ' sides share the same screen positions, so they would overlap without this.
        cbox_seite.SelectedIndex = 0

    End Sub

    Private Sub cbox_seite_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbox_seite.SelectedIndexChanged
        side = cbox_seite.SelectedIndex
        For Each feld As eepromfeld In eepromfelder
            ' Combo entries are numbered from 1, but SelectedIndex 0 matches myside 0.
            If side = feld.myside Then feld.Visible = True Else feld.Visible = False
        Next
    End Sub
End Class
