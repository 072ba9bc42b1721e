' Lets the user edit one bell button's settings, which are stored as bit fields in the eeprom
' object speicher at startbyte on side startside. Load decodes the function codes, serial numbers
' and control value into the controls, and anpassen shows only the inputs that fit the chosen
' functions. OK encodes the choices back into speicher, updates the owner's designation collection
' and tooltip, and closes. Closing by either button resets the owner's click state and the main
' form's tastendialog flag.
Option Compare Text

Public Class dialog_ami_klingeltaste

    ''' <summary>
    ''' Load reads speicher, startbyte and startside, so the caller must set all three before
    ''' showing the dialog.
    ''' </summary>
    Public speicher As eeprom
    Public startbyte As Short
    Public startside As Short = 0
    Private myowner As CymeLin.dialog_ami1090x.klingeltaste

    ''' <summary>
    ''' The owner is assigned to a klingeltaste field without an explicit cast, so passing any other
    ''' kind of Control fails at run time here.
    ''' </summary>
    Public Sub New(ByVal owner As Control)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        myowner = owner
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Text that CInt cannot read below keeps the dialog open with the box selected.
        If cbox_funktion1.SelectedIndex = 0 AndAlso tb_seriennr1.Text <> "" AndAlso Not IsNumeric(tb_seriennr1.Text) Then
            tb_seriennr1.Focus()
            tb_seriennr1.SelectAll()
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Select Case cbox_funktion1.SelectedIndex
            Case 0
                ' An empty box becomes "0", so CInt below gets a number and serial 0 is written.
                If tb_seriennr1.Text = "" Then tb_seriennr1.Text = 0
                ' Function 1 is a Türruf, so the 4-bit code at bit 7 is set to "0000" and the
                ' serial number takes 20 bits from bit 3. The second slot, at startbyte + 3, uses
                ' the same layout.
                speicher.set_bits(startside, startbyte, 7, "0000", 4)
                speicher.set_bits(startside, startbyte, 3, Dec2Bin(CInt(tb_seriennr1.Text)), 20)
                Select Case cbox_funktion2.SelectedIndex
                    Case 0
                        If tb_seriennr2.Text = "" Then tb_seriennr2.Text = 0
                        speicher.set_bits(startside, startbyte + 3, 7, "0000", 4)
                        speicher.set_bits(startside, startbyte + 3, 3, Dec2Bin(CInt(tb_seriennr2.Text)), 20)
                    Case 1
                        'keine Funktion
                        speicher.set_bits(startside, startbyte + 3, 7, "1111", 4)
                End Select
            Case 1
                'Licht
                speicher.set_bits(startside, startbyte, 7, "0001", 4)
                ' For Licht and Steuerfunktion the second slot is always written as "1111". On the
                ' next Load that reads back as "keine Funktion".
                speicher.set_bits(startside, startbyte + 3, 7, "1111", 4)

            Case 2
                'Steuerfunktion
                speicher.set_bits(startside, startbyte, 7, "0010", 4)
                If Steuerfunktion1.Text = "" Then Steuerfunktion1.Text = 0
                speicher.set_bits(startside, startbyte + 1, 7, Dec2Bin(CLng(Steuerfunktion1.Text)), 8)
                speicher.set_bits(startside, startbyte + 3, 7, "1111", 4)
        End Select

        ' The designation is keyed by the owner's name. It is removed first and added again only
        ' when the box has text, so clearing the box deletes the stored designation.
        If myowner.myklingeltastenbezeichnungen.Contains(myowner.myname) Then myowner.myklingeltastenbezeichnungen.Remove(myowner.myname)
        If tb_bezeichnung.Text <> "" Then myowner.myklingeltastenbezeichnungen.Add(tb_bezeichnung.Text, myowner.myname)

        ' This runs after the collection changes, so the tooltip shows the new designation.
        myowner.addtooltip()
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_ami_klingeltaste_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each caption comes from set_string, with the German default text as the second argument.
        Cancel_Button.Text = set_string(8, "Abbrechen")

        cbox_funktion1.Items(0) = set_string(57, "Türruf")
        cbox_funktion1.Items(1) = set_string(196, "Licht")
        cbox_funktion1.Items(2) = set_string(52, "Steuerfunktion")
        cbox_funktion2.Items(0) = set_string(57, "Türruf")
        cbox_funktion2.Items(1) = set_string(213, "keine Funktion")

        Label1.Text = set_string(197, "Seriennummer 1:")
        Label2.Text = set_string(194, "Seriennummer 2:")
        Label3.Text = set_string(195, "Belegung 1:")
        Label4.Text = set_string(212, "Belegung 2:")
        Label6.Text = set_string(111, "Bezeichnung:")
        OK_Button.Text = set_string(7, "OK")
        Dim tmpstr As String

        ' Only "0001" and "0010" select Licht or Steuerfunktion. Any other code, such as "0000" or
        ' "1111", falls back to Türruf.
        tmpstr = speicher.get_bits(startside, startbyte, 7, 4)
        If tmpstr = "0001" Then
            cbox_funktion1.SelectedIndex = 1
        ElseIf tmpstr = "0010" Then
            cbox_funktion1.SelectedIndex = 2
        Else
            cbox_funktion1.SelectedIndex = 0
        End If

        ' Only "0000" counts as a second Türruf. Any other value, such as "1111", shows as "keine
        ' Funktion".
        If speicher.get_bits(startside, startbyte + 3, 7, 4) = "0000" Then
            cbox_funktion2.SelectedIndex = 0
        Else
            cbox_funktion2.SelectedIndex = 1
        End If

        ' All three numeric fields are decoded whatever the function is, so hidden boxes still
        ' hold the stored values.
        Steuerfunktion1.Text = Bin2Dec(speicher.get_bits(startside, startbyte + 1, 7, 8))
        tb_seriennr1.Text = Bin2Dec(speicher.get_bits(startside, startbyte, 3, 20))
        tb_seriennr2.Text = Bin2Dec(speicher.get_bits(startside, startbyte + 3, 3, 20))
        ' Setting SelectedIndex above fires the change handlers only when the index really
        ' changes, so this call makes sure the visibility always fits the loaded state.
        anpassen()
        If myowner.myklingeltastenbezeichnungen.Contains(myowner.myname) Then tb_bezeichnung.Text = myowner.myklingeltastenbezeichnungen.Item(myowner.myname)
    End Sub

    Private Sub cbox_funktion1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_funktion1.SelectedIndexChanged
        anpassen()
    End Sub

    Private Sub cbox_funktion2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_funktion2.SelectedIndexChanged
        anpassen()
    End Sub

    Private Sub anpassen()

        Select Case cbox_funktion1.SelectedIndex
            Case 0 'Türruf
                ' Both captions are reset here because the Steuerfunktion case changes Label1's
                ' text.
                Label1.Text = set_string(197, "Seriennummer 1:")
                Label2.Text = set_string(194, "Seriennummer 2:")
                Label1.Visible = True
                tb_seriennr1.Visible = True
                tb_seriennr2.Visible = True
                Steuerfunktion1.Visible = False
                cbox_funktion2.Visible = True
                ' This inner choice overrides the tb_seriennr2 visibility set just above. With
                ' "keine Funktion", serial 2 and its label are hidden.
                Select Case cbox_funktion2.SelectedIndex
                    Case 0
                        tb_seriennr2.Visible = True
                        Label2.Visible = True
                    Case 1
                        tb_seriennr2.Visible = False
                        Label2.Visible = False
                End Select
                Label4.Visible = True
            Case 1 'Licht
                Label1.Visible = False
                Label2.Visible = False
                Label4.Visible = False
                tb_seriennr1.Visible = False
                tb_seriennr2.Visible = False
                Steuerfunktion1.Visible = False
                cbox_funktion2.Visible = False
            Case 2 'Steuerfunktion
                Label1.Text = set_string(385, "Steuerfunktion:")
                Label1.Visible = True
                Label2.Visible = False
                Label4.Visible = False
                Steuerfunktion1.Visible = True
                tb_seriennr1.Visible = False
                tb_seriennr2.Visible = False
                cbox_funktion2.Visible = False
        End Select
    End Sub

    Private Sub dialog_ami_klingeltaste_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' FormClosed runs after both OK and Cancel, so the owner's click flag and the main form's
        ' dialog flag are always cleared.
        myowner.isclicked = False
        myowner.Refresh()
        My.Forms.form_main.tastendialog = False
    End Sub

End Class
