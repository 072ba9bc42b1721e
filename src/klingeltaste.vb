' A bell-button control whose whole state lives in the owning station's EEPROM image. The
' constructor binds it to the window, the storage and the station's shared label collection, then
' places it on Panel1. addtooltip decodes the function code at i_byte and rebuilds the tooltip;
' the drop handler writes a dragged device's serial into a free slot and then calls addtooltip. A
' click opens one dialog_pes_klingel, guarded by form_main.tastendialog. printMe turns the tooltip
' lines into column-aligned text.
Option Compare Text

''' <summary>
''' Bell button drawn on the panel of an outdoor-station window (dialog_pes and the other
''' dialog_aussenstation windows, whose myowner and Panel1 it reaches late-bound). It accepts tree
''' nodes dropped onto it, and its tooltip is built from the EEPROM bits that start at i_byte.
''' </summary>
Public Class klingeltaste
    Inherits Panel
    Implements Itcs_Control
    ''' <summary>
    ''' i_byte is this button's first byte: a 4-bit code read from bit 7 and a 20-bit serial read
    ''' from bit 3, with a second slot of the same layout at i_byte + 3.
    ''' </summary>
    Public PosX, PosY, i_byte As Int16
    Public Property myname() As String
        Set(ByVal value As String)
            ' Rebuilding the tooltip picks up the label stored under the new name. It needs
            ' myeeprom, which only the full constructor assigns.
            l_myname = value
            addtooltip()
        End Set
        Get
            myname = l_myname
        End Get
    End Property
    Private l_myname As String = ""
    Private mywindow As Object
    Protected myeeprom As eeprom
    Protected _graphics As System.Drawing.Graphics
    Protected toolTip1 As New ToolTip

    ''' <summary>
    ''' This is a reference to the owner's collection, so every button of one station sees the same
    ''' labels.
    ''' </summary>
    Public myklingeltastenbezeichnungen As Collection

    Public isclicked As Boolean = False
    ''' <summary>
    ''' Passed as the first argument to every EEPROM access; it stays 0 unless a caller changes it.
    ''' </summary>
    Public theside As Int16 = 0

    Public Sub New()
    End Sub

    Public Sub New(ByVal l_x As Int16, ByVal l_y As Int16, ByVal l_i_byte As Int16, ByVal l_mywindow As dialog_aussenstation, Optional ByVal l_size As Int16 = 24)
        Me.AllowDrop = True
        Me.Cursor = Cursors.Hand
        Me.BackColor = Color.Transparent
        mywindow = l_mywindow
        ' The collection is created on the owner on first use, so all later buttons share that
        ' single instance.
        If IsNothing(mywindow.myowner.myklingeltastenbezeichnungen) Then mywindow.myowner.myklingeltastenbezeichnungen = New Collection
        myklingeltastenbezeichnungen = mywindow.myowner.myklingeltastenbezeichnungen
        i_byte = l_i_byte
        Me.Left = l_x
        Me.Top = l_y
        Me.Width = l_size
        Me.Height = l_size
        myeeprom = mywindow.myowner.o_stoarage

        Call addtooltip()
        AddHandler Me.Click, AddressOf myClick
        AddHandler Me.Paint, AddressOf drawme

        _graphics = Me.CreateGraphics()
        mywindow.Panel1.Controls.Add(Me)
        Me.BorderStyle = BorderStyle.None

    End Sub

    Public Overridable Sub addtooltip()
        ' Code "0001" means light, "0011" means door opener, and "0010" means control function,
        ' whose number is the 8 bits read from bit 7 of the next byte. Any other code is treated
        ' as a door call.
        Select Case myeeprom.get_bits(theside, i_byte, 7, 4)
            Case "0001"
                toolTip1.SetToolTip(Me, set_string(196, "Licht"))
            Case "0011"
                toolTip1.SetToolTip(Me, set_string(1025, "Türöffner"))
            Case "0010"
                toolTip1.SetToolTip(Me, set_string(383, "Steuerfunktion: ") & Bin2Dec(myeeprom.get_bits(theside, i_byte + 1, 7, 8)))
            Case Else
                ' A "0000" code in the second slot means two door-call serials are stored, and
                ' both are shown on separate lines.
                If myeeprom.get_bits(theside, i_byte + 3, 7, 4) = "0000" Then
                    'doppelabruf
                    toolTip1.SetToolTip(Me, set_string(500, "Türruf SN1: ") & Bin2Dec(myeeprom.get_bits(theside, i_byte, 3, 20)) & Chr(13) & set_string(501, "Türruf SN2: ") & Bin2Dec(myeeprom.get_bits(theside, i_byte + 3, 3, 20)))
                Else
                    toolTip1.SetToolTip(Me, set_string(384, "Türruf SN: ") & Bin2Dec(myeeprom.get_bits(theside, i_byte, 3, 20)))
                End If
        End Select
        ' The label is looked up by key; Chr(13) separates tooltip lines, which printMe relies on.
        If myklingeltastenbezeichnungen.Contains(myname) Then
            toolTip1.SetToolTip(Me, toolTip1.GetToolTip(Me) & Chr(13) & set_string(761, "Bezeichnung: ") & myklingeltastenbezeichnungen(myname))
        End If
        toolTip1.Active = True
    End Sub

    Private Sub myClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The flag allows only one button dialog at a time; this class sets it but never clears
        ' it.
        If form_main.tastendialog = False Then
            form_main.tastendialog = True
            Me.BorderStyle = BorderStyle.Fixed3D
            Dim newklingeltastendialog As New dialog_pes_klingel(Me)
            newklingeltastendialog.Text = l_myname
            newklingeltastendialog.speicher = mywindow.myowner.o_stoarage
            newklingeltastendialog.startbyte = i_byte
            ' isclicked keeps the sunken border drawn on every repaint; this class never resets
            ' it.
            isclicked = True
            newklingeltastendialog.Show(mywindow)
        End If
    End Sub

    Private Sub drawme(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        If Me.isclicked Then
            Me.BorderStyle = BorderStyle.Fixed3D
        Else
            Me.BorderStyle = BorderStyle.None
        End If
    End Sub

    Private Sub klingeltaste_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Dim newgerät As obdavio_device
        Dim aktuellesgerät As TreeNode
        ' This relies on the dragged TreeNode's Tag being an obdavio_device. DragEnter allows the
        ' drop only when a TreeNode is present.
        aktuellesgerät = e.Data.GetData("System.Windows.Forms.TreeNode")
        newgerät = aktuellesgerät.Tag
        ' The first slot takes the serial only while its code is "0001", and the second slot only
        ' while its code is "1111". Writing "0000" turns the slot into a door call; a second slot
        ' set this way makes addtooltip show both serials. For example, serial "1234" dropped on a
        ' light button stores Dec2Bin(1234) in the 20 bits.
        If myeeprom.get_bits(theside, i_byte, 7, 4) = "0001" Then
            myeeprom.set_bits(theside, i_byte, 7, "0000", 4)
            myeeprom.set_bits(theside, i_byte, 3, Dec2Bin(CInt(newgerät.serialnumber)), 20)
            addtooltip()
        ElseIf myeeprom.get_bits(theside, i_byte + 3, 7, 4) = "1111" Then
            myeeprom.set_bits(theside, i_byte + 3, 7, "0000", 4)
            myeeprom.set_bits(theside, i_byte + 3, 3, Dec2Bin(CInt(newgerät.serialnumber)), 20)
            addtooltip()
        Else
            MessageBox.Show("Taste bereits programmiert")
        End If
        Me.OnLeave(e)
    End Sub

    Private Sub klingeltaste_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Public Function printMe() As String Implements Itcs_Control.printMe
        Dim stext As String = l_myname & ": "
        ' The name plus ": " is padded to 25 characters. For example, "T1" becomes "T1: " followed
        ' by 21 spaces, so each later tooltip line, indented by 25 spaces, lines up beneath the
        ' first.
        Do While stext.Length < 25
            stext &= " "
        Loop
        ' Lines are split on the Chr(13) separator used by addtooltip and rejoined with Chr(10).
        Dim tooltiptext() As String = toolTip1.GetToolTip(Me).Split(Chr(13))
        Dim i_count As Int16
        stext &= tooltiptext(0)
        For i_count = 1 To tooltiptext.Length - 1
            stext &= Chr(10) & "                         " & tooltiptext(i_count)
        Next
        Return stext
    End Function

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' This releases the Graphics object obtained from CreateGraphics in the constructor.
        If disposing AndAlso _graphics IsNot Nothing Then
            _graphics.Dispose()
            _graphics = Nothing
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
