Option Compare Text

''' <summary>
''' Edits one programmable left key of a TC20P/TC20F. The function sits in byte 13 (key 1: 2 bits
''' from bit 5, key 2: bit 2, key 3: bit 3), the serial number of the call in 20 bits from bit 3 of
''' byte 3, 6 or 9; key 3 shares its number with the parallel serial number.
''' </summary>
Public Class dialog_tc_taste

    Public myowner As dialog_tc20x
    Private mybutton As dialog_tc20x.tctaste
    Private bit As Short = 5
    Private laenge As Short = 2
    Private sn_byte As Short = 3
    ' Erster Listeneintrag, der eine Seriennummer braucht (Rufumleitung bzw. Internruf)
    Private sn_ab As Short = 2

    Public Sub New(ByVal owner As Control)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        mybutton = owner
    End Sub

    Private Sub dialog_tc_taste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cancel_Button.Text = set_string(8, "Abbrechen")
        Label1.Text = set_string(130, "Seriennummer: ")
        Label2.Text = set_string(161, "Funktion:")
        OK_Button.Text = set_string(7, "OK")

        ComboBox1.Items.Add(set_string(52, "Steuerfunktion"))
        Select Case mybutton.myname
            Case set_string(395, "2. Taste links")
                bit = 2 : laenge = 1 : sn_byte = 6 : sn_ab = 1
            Case set_string(396, "3. Taste links")
                bit = 3 : laenge = 1 : sn_byte = 9 : sn_ab = 1
            Case Else
                ComboBox1.Items.Add(set_string(135, "Türmatik"))
                ComboBox1.Items.Add(set_string(136, "Rufumleitung"))
        End Select
        ComboBox1.Items.Add(set_string(56, "Internruf"))

        ComboBox1.SelectedIndex = Bin2Dec(myowner.myowner.o_stoarage.get_bits(0, 13, bit, laenge))
        Seriennummer1.Text = Bin2Dec(myowner.myowner.o_stoarage.get_bits(0, sn_byte, 3, 20))
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Seriennummer1.Visible = ComboBox1.SelectedIndex >= sn_ab
        Label1.Visible = Seriennummer1.Visible
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        myowner.myowner.o_stoarage.set_bits(0, 13, bit, Dec2Bin(ComboBox1.SelectedIndex), laenge)
        ' Die Seriennummer wird nur für Rufumleitung und Internruf geschrieben.
        If Seriennummer1.Visible Then
            myowner.myowner.o_stoarage.set_bits(0, sn_byte, 3, Dec2Bin(CInt(Seriennummer1.Text)), 20)
        End If
        mybutton.addtooltip()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs after OK and Cancel; anpassen locks the parallel serial number while key 3 uses it.
    ''' </summary>
    Private Sub dialog_tc_taste_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        mybutton.Refresh()
        myowner.anpassen()
        form_main.tastendialog = False
    End Sub
End Class
