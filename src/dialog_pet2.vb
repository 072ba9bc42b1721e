' Builds a ring-button editor for a pet2 extension over a background picture of the button unit.
' Transparent square klingeltaste panels are placed one per button. Each panel reads its
' configuration fields from the owner's storage to build a tooltip. Dropping a device tree node
' onto a panel writes that device's serial number into a free slot, and clicking a panel opens a
' dialog_ami2_klingeltaste for it. myowner must be set before the form loads, because Load,
' draw_pet2 and every klingeltaste constructor dereference it.
Option Compare Text

Public Class dialog_pet2
    Public Class klingeltaste
        Inherits Panel
        Implements Itcs_Control
        Public PosX As Short
        Public PosY As Short
        Public i_byte As Short
        Public i_side As Short
        Private l_myname As String = ""

        Public Property myname As String
            Get
                Return l_myname
            End Get
            Set(value As String)
                l_myname = value
                addtooltip()
            End Set
        End Property
        Protected mywindow As dialog_pet2
        Private g As Drawing.Graphics
        Private toolTip1 As New System.Windows.Forms.ToolTip()
        Public myklingeltastenbezeichnungen As Collection
        Public Sub New(ByVal l_x As Short, ByVal l_y As Short, ByVal l_size As Short, ByVal l_i_byte As Short, ByVal l_i_side As Short, ByVal l_mywindow As dialog_pet2, ByVal l_myname As String)
            Me.AllowDrop = True
            Me.Cursor = Cursors.Hand
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
            mywindow = l_mywindow
            ' The label collection is taken from the owning pet2, so addtooltip and printMe look
            ' up names in the same collection.
            myklingeltastenbezeichnungen = mywindow.myowner.myklingeltastenbezeichnungen
            i_byte = l_i_byte
            i_side = l_i_side
            ' Side 0 marks a button with no storage location, so it is shown but cannot be clicked
            ' or dropped on.
            If (i_side = 0) Then
                Me.Enabled = False

            End If
            Me.Left = l_x
            Me.Top = l_y
            Me.Height = l_size
            Me.Width = l_size
            ' Setting myname through the property already builds a tooltip, so mywindow, i_byte
            ' and i_side must be assigned before this line.
            myname = l_myname
            AddHandler Me.Click, AddressOf myClick
            AddHandler Me.Paint, AddressOf drawme
            mywindow.Panel1.Controls.Add(Me)
            addtooltip()

        End Sub
        Public Sub addtooltip()
            ' The first four-character field of the button's first byte picks the tooltip: "0001"
            ' is light, "0010" is a control function whose number comes from the next byte, and
            ' anything else is a door call.
            Select Case mywindow.myowner.o_stoarage.get_bits(i_side, i_byte, 7, 4)
                Case "0001"
                    toolTip1.SetToolTip(Me, set_string(196, "Licht")) 'Licht
                Case "0010"
                    toolTip1.SetToolTip(Me, set_string(383, "Steuerfunktion: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(i_side, i_byte + 1, 7, 8))) 'Steuerfunktion
                Case Else
                    ' A second door-call slot starts three bytes later; only when its type field
                    ' reads "0000" does it hold a serial, so both SN1 and SN2 are shown.
                    If (mywindow.myowner.o_stoarage.get_bits(i_side, i_byte + 3, 7, 4) = "0000") Then
                        toolTip1.SetToolTip(Me, set_string(500, "Türruf SN1: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(i_side, i_byte, 3, 20)) & Chr(13) & set_string(501, "Türruf SN2: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(i_side, i_byte + 3, 3, 20)))
                    Else
                        toolTip1.SetToolTip(Me, set_string(384, "Türruf SN: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(i_side, i_byte, 3, 20))) 'Türruf SN
                    End If
            End Select
            ' Collection.Contains checks the key, so only buttons whose name was given a label get
            ' a Bezeichnung line; Chr(13) separates lines so printMe can split them again.
            If (myklingeltastenbezeichnungen.Contains(l_myname)) Then
                toolTip1.SetToolTip(Me, toolTip1.GetToolTip(Me) & Chr(13) & set_string(761, "Bezeichnung: ") & myklingeltastenbezeichnungen(l_myname))
            End If
            toolTip1.Active = True
        End Sub


        Protected Sub myClick(ByVal sender As Object, ByVal e As System.EventArgs)

            ' form_main.tastendialog is a shared flag that lets only one button dialog be opened
            ' from here at a time.
            If form_main.tastendialog = False Then
                form_main.tastendialog = True
                BorderStyle = Windows.Forms.BorderStyle.Fixed3D
                Dim l_dialog_klingeltaste As New dialog_ami2_klingeltaste(Me)
                l_dialog_klingeltaste.Text = l_myname
                l_dialog_klingeltaste.speicher = mywindow.myowner.myowner.o_stoarage
                l_dialog_klingeltaste.startbyte = i_byte
                l_dialog_klingeltaste.startside = i_side
                ' isclicked keeps the pressed 3D border, because drawme resets the border on every
                ' repaint.
                isclicked = True
                l_dialog_klingeltaste.Show(mywindow)
            End If
        End Sub
        Public isclicked As Boolean = False
        ''' <summary>
        ''' Each paint resets the border from isclicked, so a border set elsewhere is overwritten
        ''' unless isclicked agrees with it.
        ''' </summary>
        Public Sub drawme(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
            If (isclicked = True) Then
                BorderStyle = Windows.Forms.BorderStyle.Fixed3D
            Else
                BorderStyle = Windows.Forms.BorderStyle.None

            End If
        End Sub
        ''' <summary>
        ''' Achung nach manuellen Punkt setzen kein delete !!!
        ''' </summary>
        Private Sub klingeltaste_DragDrop(ByVal sender As System.Object, ByVal e As DragEventArgs) Handles Me.DragDrop
            ' DragEnter only accepts this format, and the node's Tag must hold a obdavio_device.
            Dim sn_t As System.Windows.Forms.TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), System.Windows.Forms.TreeNode)
            Dim l_port As obdavio_device = CType(sn_t.Tag, obdavio_device)
            With mywindow.myowner.o_stoarage
                Dim i_seite As Short
                i_seite = i_side
                ' Example: a button whose tooltip says Licht (first field "0001") gets that field
                ' cleared and the dropped serial written, so its tooltip becomes Türruf SN. A
                ' later drop fills the second slot only if that slot's field reads "1111". After
                ' that it reads "0000", and the tooltip shows both SN1 and SN2.
                If .get_bits(i_seite, i_byte, 7, 4) = "0001" Then
                    .set_bits(i_seite, i_byte, 7, "0000", 4)
                    .set_bits(i_seite, i_byte, 3, Dec2Bin(l_port.serialnumber), 20)
                    addtooltip()
                ElseIf .get_bits(i_seite, i_byte + 3, 7, 4) = "1111" Then
                    .set_bits(i_seite, i_byte + 3, 7, "0000", 4)
                    .set_bits(i_seite, i_byte + 3, 3, Dec2Bin(l_port.serialnumber), 20)
                    addtooltip()

                Else
                    ' Neither slot is in a writable state, so storage stays unchanged.
                    MessageBox.Show("Taste bereits programmiert")
                End If
            End With
            ' Raises Leave for this panel after the drop has been handled.
            OnLeave(e)
        End Sub
        Private Sub klingeltaste_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
            If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
                e.Effect = DragDropEffects.Move
            End If
        End Sub

        ''' <summary>
        ''' Produces a fixed-column listing line: the name plus ": " is padded to 25 characters, and
        ''' each further tooltip line is indented by 25 spaces. For example, "Klingeltaste: 3: " is
        ''' 17 characters, so 8 spaces are added. Longer names are not cut, which shifts only the
        ''' first line.
        ''' </summary>
        Public Function printMe() As String Implements Itcs_Control.printMe
            Dim myString As String = l_myname & ": "
            While myString.Length < 25
                myString = myString & " "
            End While
            Dim myTooltip As String() = toolTip1.GetToolTip(Me).Split(Chr(13))
            myString = myString & myTooltip(0)
            For iLoop As Short = LBound(myTooltip) + 1 To UBound(myTooltip)
                myString = myString & vbLf & "                         " & myTooltip(iLoop)
            Next
            Return myString
        End Function
    End Class

    Public klingeltasten As New Collection
    Public myowner As pet2
    ''' <summary>
    ''' The remark is stored on every keystroke, while the label is stored only on leaving its box
    ''' and then refreshes the main tree.
    ''' </summary>
    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text

    End Sub
    Private Sub tb_bezeichnung_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub
    Private Sub dialog_pet2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        l_pes.Text = set_string(223, "Klicken Sie auf den zu programmierenden Matrixpunkt!")
        Label1.Text = set_string(761, "Bezeichnung: ")

        Label2.Text = set_string(717, "Bemerkung: ")
        ' The current storage status is written back to itself while resistent is True, and
        ' resistent is then reset to False.
        Dim Sn_status As Char = myowner.myowner.o_stoarage.Status
        myowner.myowner.o_stoarage.resistent = True
        myowner.myowner.o_stoarage.Status = Sn_status
        myowner.myowner.o_stoarage.resistent = False
        tb_bemerkung.Text = myowner.bemerkung
        tb_bezeichnung.Text = myowner.bezeichung
        draw_pet2()
    End Sub

    Private Sub dialog_pet2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub
    ''' <summary>
    ''' Picks the background image for the button count and a vertical offset for the first row,
    ''' then creates one panel per button. Each address encodes the storage side in its high byte
    ''' (+16) and the byte in its low byte (+5). For example, 786 gives side 3+16=19 and byte
    ''' 18+5=23.
    ''' </summary>
    Private Sub draw_pet2()
        Panel1.Width = 302
        Panel1.Height = 800
        Dim l_buttons As Integer
        Select Case myowner.buttons
            Case 8
                Panel1.BackgroundImage = My.Resources.PESPRO_08T_1_Erweiterung
            Case 12
                Panel1.BackgroundImage = My.Resources.PESPRO_12T_Erweiterung
                l_buttons = 80
            Case 16
                Select Case myowner.buttonUnits
                    Case 8
                        Panel1.BackgroundImage = My.Resources.PESPRO_16T_1__Erweiterung
                        l_buttons = 0
                    Case Else
                        Panel1.BackgroundImage = My.Resources.PESPRO_16T_Erweiterung
                        l_buttons = 160
                End Select

            Case 20
                Panel1.BackgroundImage = My.Resources.PESPRO_20T_Erweiterung
                l_buttons = 80
            Case Else
                Panel1.BackgroundImage = My.Resources.PESPRO_24T_Erweiterung
                l_buttons = 0
        End Select

        Panel1.BackgroundImageLayout = ImageLayout.None
        ' The panel height follows the chosen image, so the 800 set above is only a placeholder
        ' until this line.
        Panel1.Height = Panel1.BackgroundImage.Height

        ' The 8-button unit has a single column at x=240 and uses only column 1 of
        ' ringButtonAddresses.
        If myowner.buttons = 8 Then
            For y As Integer = 0 To 7
                Dim klingeltaste_t As Integer
                Dim klingeltaste_b As Integer
                klingeltaste_t = myowner.ringButtonAddresses(1, y) \ 256 + 16
                klingeltaste_b = myowner.ringButtonAddresses(1, y) Mod 256

                ' Only the first word of the localized "Klingeltaste" text is used, followed by
                ' the button number starting at 1.
                With New klingeltaste(240, 33 + y * 40, 25, klingeltaste_b + 5, klingeltaste_t, Me, (set_string(374, "Klingeltaste")).Split(" ")(0) & ": " & 1 + y)
                    .BorderStyle = BorderStyle.FixedSingle
                End With
            Next
        Else
            ' Two columns at x=35 and x=240. For example, 12 buttons give rows 0 to 5 shifted down
            ' by 80 pixels, with numbers 1+x+2y, so odd numbers are on the left and even numbers
            ' on the right.
            For y As Integer = 0 To CInt((myowner.buttons / 2) - 1)
                For x As Integer = 0 To 1
                    Dim klingeltaste_t As Integer
                    Dim klingeltaste_b As Integer
                    klingeltaste_t = myowner.ringButtonAddresses(x, y) \ 256 + 16
                    klingeltaste_b = myowner.ringButtonAddresses(x, y) Mod 256

                    With New klingeltaste(35 + (x * 205), 33 + y * 40 + l_buttons, 25, klingeltaste_b + 5, klingeltaste_t, Me, (set_string(374, "Klingeltaste")).Split(" ")(0) & ": " & 1 + x + y * 2)
                        .BorderStyle = BorderStyle.FixedSingle
                    End With
                Next
            Next
        End If
    End Sub
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

End Class
