Option Compare Text

''' <summary>
''' Window of the AMI1090x/AMI1091x bell-key modules: Bezeichnung/Bemerkung, AS address and the
''' 1 to 4 keys of an AMI1090x, each a 6-byte slot on page 0 from byte 8 on. The keys of an
''' AMI1091x are edited in the layout of its AMI11110.
''' </summary>
Public Class dialog_ami1090x

    ''' <summary>
    ''' Must be set before the form loads, because every handler reads it.
    ''' </summary>
    Public myowner As BellKeyModule

    Private Sub dialog_ami1090x_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = set_string(111, "Bezeichnung:")
        Label2.Text = set_string(110, "Bemerkung:")
        l_as.Text = set_string(225, "AS-Adresse")
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If
        ' Selecting an AS address below fires cbox_as_SelectedIndexChanged, which writes bytes
        ' into the storage. Status is saved first and restored after the fill, with resistent set
        ' in between, so loading the window leaves Status as it found it.
        Dim status As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True
        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung
        For i As Integer = 0 To 63
            cbox_as.Items.Add(i)
        Next
        ' An address of 64 or more leaves no entry selected, so nothing is written back for it on
        ' load.
        If myowner.as_address < 64 Then cbox_as.SelectedIndex = myowner.as_address
        cbox_as.Tag = l_as.Text
        myowner.o_stoarage.resistent = False
        myowner.o_stoarage.Status = status

        Panel1.BackgroundImage = myowner.mybild
        ' Only Variant 0 gets key panels. Key i sits at y = 20 + 34i and uses the slot from byte 8
        ' + 6i on page 0. Example: the third key (i = 2) is at y 88 and starts at byte 20. Its
        ' label is the first word of text 374 followed by the key number.
        If myowner.Variant = 0 Then
            For i As Short = 0 To CShort(myowner.tasten - 1)
                Dim taste As New klingeltaste(60, 20 + i * 34, CShort(8 + 6 * i), 0, myowner.o_stoarage, myowner.myklingeltastenbezeichnungen, set_string(374, "Klingeltaste").Split(" "c)(0) & ": " & (i + 1), Panel1)
            Next
        End If
    End Sub

    Private Sub dialog_ami1090x_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Tells the device that its window is gone.
        myowner.is_visible = False
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        ' Bemerkung is saved on every keystroke, but Bezeichnung only when its box loses focus.
        ' That is because the tree is redrawn only then.
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    ''' <summary>What BellKeyModule.as_address writes itself while no window is open.</summary>
    Private Sub cbox_as_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_as.SelectedIndexChanged
        ' The address is stored twice: as the whole byte 32, and as 7 bits from bit 6 of byte 0.
        ' For example, index 5 writes 5 to byte 32 and Dec2Bin(5) into those 7 bits.
        myowner.o_stoarage.set_byte(0, "32", CByte(cbox_as.SelectedIndex), True)
        myowner.o_stoarage.set_bits(0, "0", 6, Dec2Bin(cbox_as.SelectedIndex), 7)
    End Sub

    ''' <summary>
    ''' One key: a 6-byte slot from i_byte on page i_side, two halves of a 4-bit function code
    ''' and a 20-bit serial number (or a control function in the next byte). A click opens its
    ''' editor; dialog_w2 and dialog_dcs263111 derive their keys from this one.
    ''' </summary>
    Public Class klingeltaste
        Inherits Panel
        Implements Itcs_Control

        ''' <summary>
        ''' Set by a click; drawme then gives the panel a sunken border.
        ''' </summary>
        Public isclicked As Boolean = False
        Public myklingeltastenbezeichnungen As Collection
        Public i_byte, i_side As Short
        Protected speicher As eeprom
        Protected toolTip1 As New ToolTip
        Private l_myname As String = ""

        ''' <summary>
        ''' The panel adds itself to parent and wires its own Click and Paint handlers, so the
        ''' caller may drop the reference, as the Load loop does. Assigning myname already builds
        ''' the tooltip, so speicher and the label collection must be set before that assignment.
        ''' </summary>
        Public Sub New(ByVal l_x As Integer, ByVal l_y As Integer, ByVal l_i_byte As Short, ByVal l_i_side As Short, ByVal l_speicher As eeprom, ByVal bezeichnungen As Collection, ByVal l_name As String, ByVal parent As Control)
            Cursor = Cursors.Hand
            BorderStyle = BorderStyle.FixedSingle
            BackColor = Color.White
            SetBounds(l_x, l_y, 25, 25)
            i_byte = l_i_byte
            i_side = l_i_side
            speicher = l_speicher
            myklingeltastenbezeichnungen = bezeichnungen
            myname = l_name
            AddHandler Click, AddressOf myClick
            AddHandler Paint, AddressOf drawme
            parent.Controls.Add(Me)
        End Sub

        ''' <summary>The setter rebuilds the tooltip.</summary>
        Public Property myname As String
            Get
                Return l_myname
            End Get
            Set(ByVal value As String)
                l_myname = value
                addtooltip()
            End Set
        End Property

        ''' <summary>The key of the key's label in myklingeltastenbezeichnungen.</summary>
        Protected Overridable ReadOnly Property bezeichnungsschluessel As String
            Get
                Return l_myname
            End Get
        End Property

        Public Sub addtooltip()
            ' The function code is 4 bits from bit 7 of byte i_byte. 0001 means light; 0010 means
            ' a control function whose number is the 8 bits of the next byte; 0011 means door
            ' opener. Any other code is a door call with a 20-bit serial number from bit 3. If the
            ' 4 bits at i_byte + 3 read 0000, a second serial number from that byte is shown as
            ' well.
            Select Case speicher.get_bits(i_side, CStr(i_byte), 7, 4)
                Case "0001"
                    toolTip1.SetToolTip(Me, set_string(196, "Licht"))
                Case "0010"
                    toolTip1.SetToolTip(Me, set_string(383, "Steuerfunktion: ") & Bin2Dec(speicher.get_bits(i_side, CStr(i_byte + 1), 7, 8)))
                Case "0011"
                    toolTip1.SetToolTip(Me, set_string(1025, "Türöffner"))
                Case Else
                    If speicher.get_bits(i_side, CStr(i_byte + 3), 7, 4) = "0000" Then
                        toolTip1.SetToolTip(Me, set_string(500, "Türruf SN1: ") & Bin2Dec(speicher.get_bits(i_side, CStr(i_byte), 3, 20)) & Chr(13) & set_string(501, "Türruf SN2: ") & Bin2Dec(speicher.get_bits(i_side, CStr(i_byte + 3), 3, 20)))
                    Else
                        toolTip1.SetToolTip(Me, set_string(384, "Türruf SN: ") & Bin2Dec(speicher.get_bits(i_side, CStr(i_byte), 3, 20)))
                    End If
            End Select
            ' The label is appended only if the collection holds this key's name; overriding
            ' bezeichnungsschluessel changes which name is looked up.
            If myklingeltastenbezeichnungen.Contains(bezeichnungsschluessel) Then
                toolTip1.SetToolTip(Me, toolTip1.GetToolTip(Me) & Chr(13) & set_string(761, "Bezeichnung: ") & myklingeltastenbezeichnungen(bezeichnungsschluessel))
            End If
        End Sub

        ''' <summary>The key editor, set up for this key.</summary>
        Protected Overridable Function editor() As Form
            ' Derived keys override this to open their own editor; this one edits the slot at
            ' i_byte on page i_side of the same storage.
            Dim fenster As New dialog_ami_klingeltaste(Me)
            fenster.speicher = speicher
            fenster.startbyte = i_byte
            fenster.startside = i_side
            Return fenster
        End Function

        ''' <summary>Only one key editor at a time; the editor clears the flag when it closes.</summary>
        Private Sub myClick(ByVal sender As Object, ByVal e As System.EventArgs)
            ' form_main.tastendialog blocks a second editor from any key until the open one clears
            ' it.
            If form_main.tastendialog Then Exit Sub
            form_main.tastendialog = True
            isclicked = True
            Refresh()
            Dim fenster As Form = editor()
            fenster.Text = l_myname
            fenster.Show(FindForm())
        End Sub

        Private Sub drawme(ByVal sender As Object, ByVal e As PaintEventArgs)
            ' The border is chosen at each paint, so Refresh after a click shows the pressed state
            ' at once.
            BorderStyle = If(isclicked, BorderStyle.Fixed3D, BorderStyle.FixedSingle)
        End Sub

        Public Function printMe() As String Implements Itcs_Control.printMe
            ' The name is padded to 25 columns, and each further tooltip line is indented by 25
            ' spaces, so the text lines up under the first line.
            Return (l_myname & ": ").PadRight(25) & toolTip1.GetToolTip(Me).Replace(Chr(13), vbLf & Space(25))
        End Function
    End Class
End Class
