' Edits a door-panel device with 4 to 28 buttons: the combo box picks a layout, and each pick
' rebuilds the clickable button controls over a matching background image and writes the button
' count plus two fixed bytes into the device's storage. Load fills the combo with localized texts,
' replays the stored layout while keeping the storage status unchanged, then fills the text boxes
' and version labels. Each button control gets its start byte from the speicherklingel table,
' builds its tooltip from the stored bits, and on click opens an editor for those bytes. The
' shared form_main.tastendialog flag lets a click open an editor only while no other is open.
Option Compare Text

Public Class dialog_pet04

    Public _scaleFactor As Single = 1.2
    Public mypen As Pen = New Pen(Brushes.Gray, 2)
    
    ''' <summary>
    ''' Start bytes in storage, indexed by button number and side: column 0 is the left button,
    ''' column 1 the right one. dialog_init fills rows 1 to 14; row 0 and rows 15 to 20 stay 0.
    ''' </summary>
    Private speicherklingel(20, 1) As Short
    ''' <summary>
    ''' Button controls currently on Panel1; emptied and refilled on every layout change.
    ''' </summary>
    Private klingeltasten As New Collection
    Public myowner As Pet04Device


    Private Sub tb_bemerkung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        ' Unlike the remark, which is stored on each keystroke, the name is taken and the tree
        ' refreshed only when focus leaves the box.
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub dialog_pet04_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbox_pet.Items.Clear()

        ' Item order must match myowner.tasten and the cases in draw_pet and
        ' cbox_pet_SelectedIndexChanged: indexes 0 and 1 are 4 and 5 buttons, built from the
        ' 12-button text by replacing "12".
        cbox_pet.Items.Add(set_string(206, "12 Tasten").Replace("12", "4"))
        cbox_pet.Items.Add(set_string(206, "12 Tasten").Replace("12", "5"))
        cbox_pet.Items.Add(set_string(206, "12 Tasten"))
        cbox_pet.Items.Add(set_string(207, "14 Tasten"))
        cbox_pet.Items.Add(set_string(208, "16 Tasten"))
        cbox_pet.Items.Add(set_string(209, "18 Tasten"))
        cbox_pet.Items.Add(set_string(210, "20 Tasten"))
        cbox_pet.Items.Add(set_string(722, "22 Tasten"))
        cbox_pet.Items.Add(set_string(723, "24 Tasten"))
        cbox_pet.Items.Add(set_string(724, "26 Tasten"))
        cbox_pet.Items.Add(set_string(725, "28 Tasten"))

        ProgramHintLabel.Text = set_string(180, "Zur Programmierung Klicken Sie auf die zu programmierende Taste!!. Zur Übernahme mit der rechten Maustaste anklicken.")
        Label1.Text = set_string(718, "Bezeichnung: ")
        Label2.Text = set_string(717, "Bemerkung: ")
        Label5.Text = set_string(179, "Tastenanzahl wählen")
        ' Setting SelectedIndex below runs cbox_pet_SelectedIndexChanged, which writes bytes 188,
        ' 190 and 191; the old status is put back afterwards so replaying the stored layout does
        ' not leave the storage with a changed status.
        Dim oldstat As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True
        ' Must run before SelectedIndex is set, because the button constructors read
        ' speicherklingel.
        dialog_init()
        ' After Items.Clear the index is -1, so any stored value from 0 to 10 fires the change
        ' handler and builds the buttons.
        cbox_pet.SelectedIndex = myowner.tasten
        myowner.o_stoarage.Status = oldstat
        myowner.o_stoarage.resistent = False
        tb_bemerkung.Text = myowner.bemerkung
        tb_bezeichnung.Text = myowner.bezeichung

        gb_version.Text = set_string(4, "Version")
        ' With no software version read yet, only a placeholder is shown and the hardware label is
        ' blanked.
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

        draw_pet()
        cbox_pet.Tag = Label5.Text
    End Sub

    Private Sub dialog_pet04_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        myowner.is_visible = False
    End Sub

    ''' <summary>
    ''' Chooses the background picture from myowner.tasten; the width is fixed and the height then
    ''' follows the picture, replacing the 800 set first.
    ''' </summary>
    Private Sub draw_pet()
        Panel1.Width = 202
        Panel1.Height = 800
        Select Case myowner.tasten
            Case 0
                Panel1.BackgroundImage = My.Resources.PDT04
            Case 1
                Panel1.BackgroundImage = My.Resources.PDT05
            Case 2
                Panel1.BackgroundImage = My.Resources.PET12
            Case 3
                Panel1.BackgroundImage = My.Resources.PET14
            Case 4
                Panel1.BackgroundImage = My.Resources.PET16
            Case 5
                Panel1.BackgroundImage = My.Resources.PET18
            Case 6
                Panel1.BackgroundImage = My.Resources.PET20
            Case 7
                Panel1.BackgroundImage = My.Resources.PET22
            Case 8
                Panel1.BackgroundImage = My.Resources.PET24
            Case 9
                Panel1.BackgroundImage = My.Resources.PET26
            Case 10
                Panel1.BackgroundImage = My.Resources.PET28
        End Select
        Panel1.BackgroundImageLayout = ImageLayout.None
        Panel1.Height = Panel1.BackgroundImage.Height
    End Sub

    ''' <summary>
    ''' Right start byte is the left one plus 60 for rows 1 to 10 and plus 30 for rows 11 to 14,
    ''' e.g. row 2: 24 and 84. Fourteen rows cover the largest layout, index 10, which uses 14 rows
    ''' with two buttons each.
    ''' </summary>
    Private Sub dialog_init()
        speicherklingel(1, 0) = 0
        speicherklingel(1, 1) = 60
        speicherklingel(2, 0) = 24
        speicherklingel(2, 1) = 84
        speicherklingel(3, 0) = 18
        speicherklingel(3, 1) = 78
        speicherklingel(4, 0) = 12
        speicherklingel(4, 1) = 72
        speicherklingel(5, 0) = 6
        speicherklingel(5, 1) = 66
        speicherklingel(6, 0) = 36
        speicherklingel(6, 1) = 96
        speicherklingel(7, 0) = 42
        speicherklingel(7, 1) = 102
        speicherklingel(8, 0) = 48
        speicherklingel(8, 1) = 108
        speicherklingel(9, 0) = 54
        speicherklingel(9, 1) = 114
        speicherklingel(10, 0) = 30
        speicherklingel(10, 1) = 90
        speicherklingel(11, 0) = 120
        speicherklingel(11, 1) = 150
        speicherklingel(12, 0) = 144
        speicherklingel(12, 1) = 174
        speicherklingel(13, 0) = 138
        speicherklingel(13, 1) = 168
        speicherklingel(14, 0) = 132
        speicherklingel(14, 1) = 162
    End Sub


    Private Sub cbox_pet_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_pet.SelectedIndexChanged
        Dim d As Short = 1
        Dim tastenanzahl As Integer
        Dim x As Short

        ' Disposing each old control also releases its graphics object through releasegraphics.
        For Each k As klingeltaste_pet04 In klingeltasten
            k.Dispose()
        Next
        klingeltasten.Clear()

        tastenanzahl = 0
        Select Case cbox_pet.SelectedIndex
            ' Single column: index 0 gives 4 buttons, index 1 gives 5; byte 188 gets that count.
            ' Tops are x + 1, so 5 buttons sit at 26, 82, 138, 194 and 250, all at left 8.
            Case 0, 1
                Dim xo As Integer = 25
                tastenanzahl = cbox_pet.SelectedIndex + 4
                myowner.s_name = "PDT/04:"
                myowner.o_stoarage.set_byte(0, 188, cbox_pet.SelectedIndex + 4, True)
                ' x is passed as the top, not the left, of each button.
                For x = xo To xo + (tastenanzahl - 1) * 56 Step 56
                    Dim o As New klingeltaste_pet04(8, CShort(x + 1), speicherklingel(d, 0), Me)
                    o.myname = set_string(387, "Klingeltaste Nr. ") & d & set_string(388, " links")
                    klingeltasten.Add(o)
                    d = d + 1
                Next
            ' Two columns: tastenanzahl counts rows, so index 2 gives 6 rows and 12 buttons and
            ' byte 188 gets 12; index 10 gives 14 rows and byte 188 gets 28. Rows are 28 apart
            ' starting at top 13, left buttons at 8, right at 171.
            Case 2 To 11
                Dim xo As Integer = 12
                tastenanzahl = cbox_pet.SelectedIndex + 4
                myowner.s_name = "PET/04:"
                myowner.o_stoarage.set_byte(0, 188, (cbox_pet.SelectedIndex + 4) * 2, True)
                For x = xo To xo + (tastenanzahl - 1) * 28 Step 28
                    Dim o As New klingeltaste_pet04(8, CShort(x + 1), speicherklingel(d, 0), Me)
                    o.myname = set_string(387, "Klingeltaste Nr. ") & d & set_string(388, " links")
                    klingeltasten.Add(o)
                    Dim o1 As New klingeltaste_pet04(171, CShort(x + 1), speicherklingel(d, 1), Me)
                    o1.myname = set_string(387, "Klingeltaste Nr. ") & d & set_string(389, " rechts")
                    klingeltasten.Add(o1)
                    d = d + 1
                Next
        End Select
        ' The same two bytes are written after every layout change, whichever case ran.
        myowner.o_stoarage.set_byte(0, 190, &HAA, True)
        myowner.o_stoarage.set_byte(0, 191, &H55, True)
        ' Stored before draw_pet, which reads tasten to pick the picture.
        myowner.tasten = cbox_pet.SelectedIndex
        draw_pet()

        form_main.UpdateTree(False)
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Scrolling reassigns the background picture and panel size.
    ''' </summary>
    Private Sub dialog_pet04_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles MyClass.Scroll
        draw_pet()
    End Sub
End Class

    ''' <summary>
    ''' One round button over the panel picture, bound to a start byte in the owner's storage; its
    ''' tooltip shows what the stored bits configure and a click opens the editor for those bytes.
    ''' </summary>
    Public Class klingeltaste_pet04
        Inherits klingeltaste

        Public PosX As Short
        Public PosY As Short
        Private l_myname As String = ""

        Private mywindow As dialog_pet04
        Protected _graphics2 As Graphics
        ''' <summary>
        ''' l_x is the left, l_y the top and l_i_byte the start byte in storage. The owner's name
        ''' collection is created once if missing and then shared by every button of that device, so
        ''' names set through one button show on the others.
        ''' </summary>
        Public Sub New(ByVal l_x As Short, ByVal l_y As Short, ByVal l_i_byte As Short, ByVal l_mywindow As dialog_pet04, Optional ByVal l_size As Short = 24)

            MyBase.New()
            Me.Cursor = Cursors.Hand
            Me.BackColor = Color.Transparent
            Me.AllowDrop = True
            mywindow = l_mywindow
            If mywindow.myowner.myklingeltastenbezeichnungen Is Nothing Then mywindow.myowner.myklingeltastenbezeichnungen = New Collection
            myklingeltastenbezeichnungen = mywindow.myowner.myklingeltastenbezeichnungen
            Me.i_byte = l_i_byte
            Me.Left = l_x
            Me.Top = l_y
            Me.Width = l_size
            Me.Height = l_size
            myeeprom = mywindow.myowner.o_stoarage
            ' Must come after i_byte and myeeprom are set, since the tooltip is read from storage.
            addtooltip()
            AddHandler Me.Click, AddressOf myClick
            AddHandler Me.Paint, AddressOf drawme

            _graphics2 = Me.CreateGraphics
            AddHandler Me.Disposed, AddressOf releasegraphics
            ' Adding to Panel1 places the button over the picture; removal happens through Dispose
            ' in the dialog's change handler.
            mywindow.Panel1.Controls.Add(Me)

        End Sub

        

        ''' <summary>
        ''' The four bits read from the start byte choose the text: "0001" light, "0011" door
        ''' opener, "0010" control function with its number from the next byte; any other value is a
        ''' door call with a 20-bit number read from the start byte.
        ''' </summary>
        Public Overrides Sub addtooltip()
            Select Case myeeprom.get_bits(Me.theside, CStr(Me.i_byte), 7, 4)
                Case "0001"
                    toolTip1.SetToolTip(Me, set_string(196, "Licht"))
                Case "0011"
                    toolTip1.SetToolTip(Me, set_string(1025, "Türöffner"))
                Case "0010"
                    toolTip1.SetToolTip(Me, set_string(383, "Steuerfunktion: ") & Bin2Dec(myeeprom.get_bits(theside, CStr(Me.i_byte + 1), 7, 8)))
                Case Else
                    ' If the four bits read at start byte + 3 are "0000", a second 20-bit number
                    ' is read from there and both are shown.
                    If myeeprom.get_bits(theside, CStr(Me.i_byte + 3), 7, 4) = "0000" Then        ' 2 Klingeltasten per Taste
                        toolTip1.SetToolTip(Me, set_string(500, "Türruf SN1: ") & Bin2Dec(myeeprom.get_bits(theside, CStr(Me.i_byte), 3, 20)) _
                                          & vbCr & set_string(501, "Türruf SN2: ") & Bin2Dec(myeeprom.get_bits(theside, CStr(Me.i_byte + 3), 3, 20)))
                    Else
                        toolTip1.SetToolTip(Me, set_string(384, "Türruf SN: ") & Bin2Dec(myeeprom.get_bits(theside, CStr(Me.i_byte), 3, 20)))
                    End If
            End Select
            ' A label stored under this button's name in the shared collection is appended on a
            ' new line.
            If myklingeltastenbezeichnungen.Contains(myname) Then
                toolTip1.SetToolTip(Me, toolTip1.GetToolTip(Me) & vbCr & set_string(761, "Bezeichnung: ") & myklingeltastenbezeichnungen.Item(myname))
            End If
            toolTip1.Active = True
        End Sub


        Private Sub myClick(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The flag is set here and not cleared in this class, so a later click opens an editor
            ' again only once the flag is false.
            If form_main.tastendialog = False Then
                form_main.tastendialog = True
                BorderStyle = Windows.Forms.BorderStyle.Fixed3D
                Dim mydie As New dialog_pes_klingel(Me)
                mydie.Text = l_myname
                mydie.speicher = mywindow.myowner.o_stoarage
                mydie.startbyte = i_byte
                ' isclicked keeps the 3D border on repaint while the editor is in use.
                isclicked = True
                ' Shown modeless with the dialog as owner; the editor gets the storage and start
                ' byte to work on.
                mydie.Show(mywindow)
            End If

        End Sub

        ''' <summary>
        ''' The null check makes a second call harmless.
        ''' </summary>
        Private Sub releasegraphics(ByVal sender As Object, ByVal e As System.EventArgs)
            If _graphics2 IsNot Nothing Then
                _graphics2.Dispose()
                _graphics2 = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Each repaint sets the border from isclicked: 3D while clicked, none otherwise.
        ''' </summary>
        Private Sub drawme(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
            If isclicked Then
                BorderStyle = Windows.Forms.BorderStyle.Fixed3D
            Else
                BorderStyle = Windows.Forms.BorderStyle.None
            End If
        End Sub
    End Class
