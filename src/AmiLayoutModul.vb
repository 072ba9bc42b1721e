' Edits one cell of the outdoor station's layout grid. The combo box offers an empty cell, six
' passive module types, the station itself, and every AMI module from the dialog's list. The
' choice is written into the owner's passivModulsArray or into the module item's cell index. For
' bell-key modules the panel fills with klingeltaste buttons; each one shows its programming from
' the station storage as a tooltip, opens an edit dialog on click, and accepts tree-node drops
' that write a serial number. Option Compare Text makes the bit-pattern string comparisons
' case-insensitive.
Option Compare Text

Public Class AmiLayoutModul

    Public mywindow As dialog_ami11110

    ''' <summary>
    ''' Grid cell this control edits; both are still 0 during the constructor's refreshCombobox
    ''' call, so that first selection is computed for cell (0,0).
    ''' </summary>
    Public indexX As Int16
    Public indexY As Int16

    ''' <summary>
    ''' Key count of the last bell-key module shown, starting at 4.
    ''' </summary>
    Dim tasten As Int16 = 4
    Dim imageList1 As New ImageList


    Public Sub New(ByVal thiswindow As dialog_ami11110)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        mywindow = thiswindow
        If mywindow.myowner.passivModulsArray Is Nothing Then
            mywindow.myowner.passivModulsArray = New Byte(16, 16) {}
        End If
        refreshCombobox()

    End Sub

    Public Sub refreshCombobox()
        ' Image order must follow item order: DrawItem draws image e.Index - 1, so item 0 (Frei)
        ' has no picture, items 1 to 6 use images 0 to 5, item 7 uses the station's picture, and
        ' items from 8 on each use their module's picture in turn.
        imageList1.Images.Clear()
        imageList1.Images.Add(My.Resources.AMI10500)
        imageList1.Images.Add(My.Resources.AMI10610)
        imageList1.Images.Add(My.Resources.AMI10700)
        imageList1.Images.Add(My.Resources.AMI10800)
        imageList1.Images.Add(My.Resources.AMI11000)
        imageList1.Images.Add(My.Resources.AMI11300)
        imageList1.Images.Add(My.Resources.AMI11110)

        ComboBox1.Items.Clear()

        'erstes
        ComboBox1.Items.Add(set_string(1538, "Frei"))

        ComboBox1.Items.Add("AMI10500")
        ComboBox1.Items.Add("AMI10610")
        ComboBox1.Items.Add("AMI10700")
        ComboBox1.Items.Add("AMI10800")
        ComboBox1.Items.Add("AMI11000")
        ComboBox1.Items.Add("AMI11300")

        Dim zwischen As Int16 = 0
        ' Modules begin at combo index 8, after Frei, the six passive types and the station item;
        ' zwischen keeps the index of a module already placed on this cell and stays 0 (Frei) when
        ' there is none.
        Dim index As Int16 = 8

        Dim item As New dialog_ami11110.modulitem(mywindow.myowner.serialnumber, "1", mywindow, True, Nothing)
        ComboBox1.Items.Add(item)

        For Each item In mywindow.ListBox1.Items
            If item.isAmiModul Then
                ComboBox1.Items.Add(item)
                imageList1.Images.Add(item.mydevice.mybild)
                If item.indexX = indexX And item.indexY = indexY Then
                    zwischen = index
                End If
                index = index + 1
            End If
        Next

        ' A stored passive type 1 to 6 wins; otherwise the station's own position selects item 7,
        ' and failing that the module found above or Frei. Assigning SelectedIndex raises
        ' SelectedIndexChanged when the index changes, which rebuilds the panel.
        Select Case mywindow.myowner.passivModulsArray(indexX, indexY)
            Case 1 To 6 : ComboBox1.SelectedIndex = mywindow.myowner.passivModulsArray(indexX, indexY)
            Case Else
                If mywindow.myowner.x_position = indexX And mywindow.myowner.y_position = indexY Then
                    ComboBox1.SelectedIndex = 7
                Else
                    ComboBox1.SelectedIndex = zwischen
                End If
        End Select

        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBox1.DrawMode = DrawMode.OwnerDrawVariable
        ' Height 50 matches the 50x50 picture DrawItem paints per item.
        ComboBox1.ItemHeight = 50
        ComboBox1.MaxDropDownItems = imageList1.Images.Count


    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Disposing a child removes it from Panel1.Controls, so the loop ends once every old
        ' button, with its tooltip, is disposed.
        Do While Panel1.Controls.Count > 0
            Panel1.Controls(0).Dispose()
        Loop
        Panel1.Controls.Clear()
        ' The array keeps the index only for passive types 1 to 6; Frei and any choice from 7 on
        ' store 0, so refreshCombobox falls back to the station position or the module's own
        ' indexX/indexY.
        mywindow.myowner.passivModulsArray(indexX, indexY) = ComboBox1.SelectedIndex
        Select Case ComboBox1.SelectedIndex
            Case 0 : Panel1.BackgroundImage = Nothing : mywindow.myowner.passivModulsArray(indexX, indexY) = 0
            Case 1 : Panel1.BackgroundImage = My.Resources.AMI10500
            Case 2 : Panel1.BackgroundImage = My.Resources.AMI10610
            Case 3 : Panel1.BackgroundImage = My.Resources.AMI10700
            Case 4 : Panel1.BackgroundImage = My.Resources.AMI10800
            Case 5 : Panel1.BackgroundImage = My.Resources.AMI11000
            Case 6 : Panel1.BackgroundImage = My.Resources.AMI11300
            Case Else
                mywindow.myowner.passivModulsArray(indexX, indexY) = 0
                Dim modulObject As dialog_ami11110.modulitem
                modulObject = ComboBox1.SelectedItem

                mywindow.deselectModul(modulObject, Me)

                Dim amimodul As ami_modul = modulObject.mydevice
                Panel1.BackgroundImage = amimodul.mybild
                ' Item 7 is the station itself, whose grid position moves to this cell.
                If ComboBox1.SelectedIndex = 7 Then
                    mywindow.myowner.x_position = indexX
                    mywindow.myowner.y_position = indexY
                End If


                'klingeltasten zuweisung
                Dim i As Int16
                ' Exact type comparison, so only a BellKeyModule itself, not a subclass, gets
                ' buttons.
                If amimodul.GetType Is GetType(BellKeyModule) Then
                    Dim tasteninModul As BellKeyModule = amimodul
                    tasten = tasteninModul.tasten

                    ' Keys fill the bottom of four slots: with tasten = 2, i runs 2 to 3, placing
                    ' buttons at y = 18 + 2*34 = 86 and 120 and numbering them 3 and 4 in the
                    ' name, which uses only the first word of the localized label; the start byte
                    ' passed on is iByte(i) + 5.
                    For i = 4 - tasten To 3
                        Dim taste As New klingeltaste(114, 18 + i * (30 + 4), 25, modulObject.iByte(i) + 5, modulObject.iSide(i), mywindow, tasteninModul.s_name & tasteninModul.serialnumber & " " & i + 1 & ". " & set_string(374, "Klingeltaste").Split(" ")(0))
                        taste.BorderStyle = BorderStyle.FixedSingle
                        Me.Panel1.Controls.Add(taste)
                    Next

                End If

                ' The module item remembers this cell so the next refreshCombobox preselects it
                ' here.
                If ComboBox1.SelectedIndex > 7 Then
                    modulObject.indexX = indexX
                    modulObject.indexY = indexY
                End If

        End Select
  
    End Sub

    Private Sub comboBox1_stopMouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        DirectCast(e, System.Windows.Forms.HandledMouseEventArgs).Handled = True
    End Sub


    Private Sub ComboBox1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ComboBox1.DrawItem
        ' An index of -1 means there is no item to draw.
        If e.Index = -1 Then
            Return
        End If

        ' The Count >= e.Index test keeps e.Index - 1 inside the image list; items past the images
        ' get text only.
        If imageList1.Images.Count >= e.Index And e.Index > 0 Then
            e.Graphics.DrawImage(imageList1.Images.Item(e.Index - 1), e.Bounds.Left, e.Bounds.Top, 50, 50)
        End If

        'Text Zeichnen
        e.Graphics.DrawString(ComboBox1.Items(e.Index).ToString(), _
        ComboBox1.Font, Brushes.Black, New RectangleF(e.Bounds.X + 55, e.Bounds.Y + 20, e.Bounds.Width, e.Bounds.Height))

        e.DrawFocusRectangle()

    End Sub

    Private Sub ComboBox1_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles ComboBox1.MeasureItem

    End Sub

    Class klingeltaste
        Inherits Panel

        ''' <summary>
        ''' i_byte and i_side address this button's record in the station storage.
        ''' </summary>
        Public PixelX, PixelY, i_byte, i_side As Int16
        Private l_myname As String = ""
        Private mywindow As dialog_ami11110
        Private g As Graphics
        Private toolTip1 As New ToolTip
        Public myklingeltastenbezeichnungen As Collection
        Public isclicked As Boolean = False


        Property myname() As String
            Get
                Return l_myname
            End Get
            Set(ByVal value As String)
                l_myname = value
                addtooltip()
            End Set
        End Property

        Public Sub New(ByVal l_x As Int16, ByVal l_y As Int16, ByVal l_size As Int16, ByVal l_i_byte As Int16, ByVal l_i_side As Int16, ByVal l_mywindow As dialog_ami11110, ByVal l_myname As String)
            MyBase.new()
            Me.AllowDrop = True
            MyBase.Cursor = Cursors.Hand

            MyBase.SetStyle(System.Windows.Forms.ControlStyles.SupportsTransparentBackColor, True)
            'set the backcolor
            MyBase.BackColor = System.Drawing.Color.Transparent

            mywindow = l_mywindow

            ' mywindow and the label collection must be set before myname, because its setter runs
            ' addtooltip, which reads both.
            myklingeltastenbezeichnungen = mywindow.myowner.myklingeltastenbezeichnungen

            i_byte = l_i_byte
            i_side = l_i_side
            ' A side of 0 disables the button, so it receives no clicks.
            If i_side = 0 Then Me.Enabled = False
            Me.Left = l_x : Me.Top = l_y : Me.Height = l_size : Me.Width = l_size
            myname = l_myname

            AddHandler Me.Click, AddressOf myClick
            AddHandler Me.Paint, AddressOf drawme

            ' The button adds itself to the dialog's panel, but the caller then adds it to its own
            ' Panel1, and Windows Forms moves a control to the last container it is added to.
            mywindow.Panel1.Controls.Add(Me)

            addtooltip()
        End Sub

        Sub addtooltip()
            ' A button disposed by a new combo choice may still be the owner of an open editor.
            If IsDisposed Then Exit Sub
            ' The high nibble of the first byte selects the kind: 0001 is light, 0010 is a control
            ' function numbered by the next byte, and anything else is a door call whose 20-bit
            ' serial covers the low nibble of i_byte plus the two following bytes. A 0000 nibble
            ' at i_byte + 3 means a second serial is stored there in the same way.
            Dim erstesbyte = mywindow.myowner.o_stoarage.get_bits(i_side, i_byte, 7, 4)
            If erstesbyte = "0001" Then
                toolTip1.SetToolTip(Me, set_string(196, "Licht"))
            ElseIf erstesbyte = "0010" Then
                toolTip1.SetToolTip(Me, set_string(383, "Steuerfunktion: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(i_side, i_byte + 1, 7, 8)))
            ElseIf mywindow.myowner.o_stoarage.get_bits(i_side, (i_byte + 3), 7, 4) = "0000" Then
                toolTip1.SetToolTip(Me, set_string(500, "Türruf SN1: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(i_side, i_byte, 3, 20)) & vbCr & set_string(501, "Türruf SN2: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(i_side, (i_byte + 3), 3, 20)))
            Else
                toolTip1.SetToolTip(Me, set_string(384, "Türruf SN: ") & Bin2Dec(mywindow.myowner.o_stoarage.get_bits(i_side, i_byte, 3, 20)))
            End If

            ' A label stored under the button's name in the station's collection is appended on a
            ' new line.
            If myklingeltastenbezeichnungen.Contains(l_myname) Then
                toolTip1.SetToolTip(Me, toolTip1.GetToolTip(Me) & vbCr & set_string(761, "Bezeichnung: ") & myklingeltastenbezeichnungen.Item(l_myname))
            End If

            toolTip1.Active = True
        End Sub

        Private Sub myClick(ByVal sender As Object, ByVal e As System.EventArgs)
            'hier wir das konfigfenster angezeit
            With form_main
                ' No editor opens while form_main.tastendialog is set.
                If .tastendialog Then Exit Sub
            End With

            Me.BorderStyle = BorderStyle.Fixed3D

            Dim fenster As New dialog_ami2_klingeltaste(Me)
            fenster.Text = l_myname

            fenster.speicher = mywindow.myowner.o_stoarage
            fenster.startbyte = i_byte
            fenster.startside = i_side

            ' isclicked makes drawme restore the 3D border on every repaint.
            isclicked = True

            fenster.Show(mywindow)

        End Sub

        Public Sub drawme(ByVal sender As Object, ByVal e As PaintEventArgs)
            If isclicked Then
                Me.BorderStyle = BorderStyle.Fixed3D
            Else
                Me.BorderStyle = BorderStyle.FixedSingle
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' The tooltip belongs to this button and is disposed with it.
            If disposing Then toolTip1.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub klingeltaste_DragDrop(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop

            ' Only TreeNode drops arrive here, since DragEnter sets the Move effect only for them;
            ' the node's Tag is expected to be an obdavio_device.
            Dim mynode = DirectCast(e.Data.GetData("System.Windows.Forms.TreeNode"), Windows.Forms.TreeNode)
            Dim mydevice = DirectCast(mynode.Tag, obdavio_device)

            With mywindow.myowner.o_stoarage
                Dim ii = i_side
                ' A light button (0001) becomes a door call to the dropped device's serial.
                ' Otherwise a second slot whose nibble reads 1111 takes the serial and its nibble
                ' becomes 0000. Any other button counts as already programmed.
                If .get_bits(ii, i_byte, 7, 4) = "0001" Then
                    .set_bits(ii, i_byte, 7, "0000", 4)
                    .set_bits(ii, i_byte, 3, Dec2Bin(mydevice.serialnumber), 20)
                    addtooltip()

                ElseIf .get_bits(ii, i_byte + 3, 7, 4) = "1111" Then
                    .set_bits(ii, i_byte + 3, 7, "0000", 4)
                    .set_bits(ii, i_byte + 3, 3, Dec2Bin(mydevice.serialnumber), 20)
                    addtooltip()
                Else
                    MessageBox.Show("Taste bereits programmiert")
                End If

                ' Leave is raised after every drop, whether or not anything was written.
                Me.OnLeave(e)
            End With
        End Sub

        Private Sub klingeltaste_DragEnter(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter

            ' Without TreeNode data the effect stays None, so no drop follows.
            If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
                e.Effect = _
                  DragDropEffects.Move
            End If
        End Sub
    End Class

End Class
