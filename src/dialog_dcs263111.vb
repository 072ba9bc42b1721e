Option Compare Text

''' <summary>
''' Window of the DCS263111: Bezeichnung/Bemerkung and its four module places, each with the
''' module type (mymodule), its software (modSW) and, for a key module DCS263107 to DCS263110,
''' its 1 to 4 keys. Key k of place i is the 6-byte slot at byte 8 + (4i + k) * 6 of page 0.
''' </summary>
Public Class dialog_dcs263111

    ''' <summary>
    ''' The device this window edits; it must be set before the window loads, since Load reads its
    ''' fields and storage at once.
    ''' </summary>
    Public myowner As dcs263111
    ''' <summary>
    ''' The index into this array is the module type byte kept in mymodule: 0 is an empty place, 1
    ''' is DCS263040, and 2 to 5 are the key modules.
    ''' </summary>
    Private Shared ReadOnly typen() As String = {"-", "DCS263040", "DCS263107", "DCS263108", "DCS263109", "DCS263110"}
    ''' <summary>
    ''' Stays True until Load has filled all four boxes, so setting their SelectedIndex there
    ''' neither writes back into mymodule nor redraws.
    ''' </summary>
    Private laedt As Boolean = True

    Private Sub dialog_dcs263111_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = set_string(111, "Bezeichnung:")
        Label2.Text = set_string(110, "Bemerkung:")
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If
        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung
        PictureBox1.Image = My.Resources.dcs263111
        ' The Tag of each box is the place number it edits in mymodule.
        For Each box As ComboBox In plaetze()
            box.Items.AddRange(typen)
            ' Out-of-range types are clamped to the last entry, so a stored 9 shows as DCS263110
            ' (index 5).
            box.SelectedIndex = Math.Min(CInt(myowner.mymodule(CInt(box.Tag))), typen.Length - 1)
        Next
        ' From here on a changed box writes to mymodule; the places are drawn once, after all four
        ' are set.
        laedt = False
        module_zeichnen()
    End Sub

    ''' <summary>
    ''' Fixed place order: the boxes for module 1 to 4.
    ''' </summary>
    Private Function plaetze() As ComboBox()
        Return {cbox_modul1, cbox_modul2, cbox_modul3, cbox_modul4}
    End Function

    Private Sub dialog_dcs263111_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Marks the device's window as no longer shown.
        myowner.is_visible = False
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        ' Written when the field is left rather than per keystroke, then the tree is refreshed so
        ' it shows the new name.
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub cbox_modul_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_modul1.SelectedIndexChanged, cbox_modul2.SelectedIndexChanged, cbox_modul3.SelectedIndexChanged, cbox_modul4.SelectedIndexChanged
        If laedt Then Exit Sub
        Dim box As ComboBox = CType(sender, ComboBox)
        ' The box index 0 to 5 is stored directly as the module type, then the places are rebuilt
        ' so keys appear or vanish with the new type.
        myowner.mymodule(CInt(box.Tag)) = CByte(box.SelectedIndex)
        module_zeichnen()
    End Sub

    Private Sub module_zeichnen()
        ' Every call rebuilds all places from mymodule, so the old panels and their key controls
        ' are dropped first.
        Panel1.Controls.Clear()
        For i As Integer = 0 To 3
            Dim typ As Integer = myowner.mymodule(i)
            Dim platz As New Panel
            ' Places lie side by side, 150 wide and 160 apart, e.g. place 3 (i = 2) starts at x
            ' 320.
            platz.SetBounds(i * 160, 0, 150, 230)
            platz.BorderStyle = BorderStyle.FixedSingle
            Panel1.Controls.Add(platz)
            Dim text As New Label
            text.SetBounds(4, 4, 140, 30)
            text.Text = typen(Math.Min(typ, typen.Length - 1)) & vbCrLf & myowner.modSW(CByte(i))
            platz.Controls.Add(text)
            ' Only a known, non-empty type gets a picture, looked up by its lower-case name as
            ' resource key, e.g. "dcs263108".
            If typ > 0 And typ < typen.Length Then
                platz.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(typen(typ).ToLower, My.Resources.Culture), Image)
                platz.BackgroundImageLayout = ImageLayout.Zoom
            End If
            ' DCS263107 to DCS263110 carry 1 to 4 keys.
            For k As Integer = 0 To If(typ >= 2 And typ <= 5, typ - 2, -1)
                ' Slot byte for place i, key k: place 2 (i = 1), key 3 (k = 2) gives 8 + (4 + 2) *
                ' 6 = 44. Keys stack 40 apart inside the place panel.
                Dim taste As New klingeltaste(60, 50 + k * 40, CShort(8 + (4 * i + k) * 6), myowner.o_stoarage, myowner.myklingeltastenbezeichnungen, set_string(2011, "Modul") & " " & (i + 1), platz)
                ' The 1-based key number within its module; the base constructor has no parameter
                ' for it, so it is set afterwards.
                taste.myindex = k + 1
                taste.addtooltip()
            Next
        Next
    End Sub

    ''' <summary>A module key; its label is kept under "name index", its editor is dialog_dcs_klingeltaste.</summary>
    Public Class klingeltaste
        Inherits dialog_ami1090x.klingeltaste
        Public myindex As Integer

        Public Sub New(ByVal l_x As Integer, ByVal l_y As Integer, ByVal l_i_byte As Short, ByVal l_speicher As eeprom, ByVal bezeichnungen As Collection, ByVal l_name As String, ByVal parent As Control)
            MyBase.New(l_x, l_y, l_i_byte, 0, l_speicher, bezeichnungen, l_name, parent)
        End Sub

        Protected Overrides ReadOnly Property bezeichnungsschluessel As String
            Get
                ' E.g. the third key of the second module gives "Modul 2 3", so keys with the same
                ' number in different modules keep separate labels.
                Return myname & " " & myindex
            End Get
        End Property

        Protected Overrides Function editor() As Form
            ' The editor gets this key's storage and start byte, so it works on the same 6-byte
            ' slot the key was built with.
            Dim fenster As New dialog_dcs_klingeltaste(Me)
            fenster.speicher = speicher
            fenster.startbyte = i_byte
            Return fenster
        End Function
    End Class
End Class
