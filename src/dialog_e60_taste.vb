''' <summary>
''' Edits one key of a dialog_e60 window. On load it reads the key's function into the combo box
''' from the owning device's storage, plus a serial number for devices whose typ is not 2. OK writes
''' both back and refreshes the key's tooltip. Closing, whether by OK or Cancel, clears the key's
''' clicked flag and the main form's dialog flag. myowner must be set before the form loads, because
''' Load dereferences it.
''' </summary>
Public Class dialog_e60_taste

  'wichtige variablen
  Public myowner As dialog_e60
  Dim mybutton As dialog_e60.e60taste

  Sub New(ByVal owner As System.Windows.Forms.Control)
    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()
    mybutton = owner
    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
  End Sub


  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
    DialogResult = Windows.Forms.DialogResult.OK
    If myowner.myowner.typ = 2 Then
      ' For typ 2, the combo index itself is stored as one byte; other types split it into a flag
      ' and a 2-bit code.
      myowner.myowner.o_stoarage.set_byte(0, 14, CByte(ComboBox1.SelectedIndex), True)
    Else
      If ComboBox1.SelectedIndex = 0 Then
        ' Index 0 only sets the flag. Any other index clears it and stores the index minus one, so
        ' Internruf (4) is stored as 3 and Load turns it back into 3 + 1.
        myowner.myowner.o_stoarage.set_bit(0, 13, 2, True)
      Else
        myowner.myowner.o_stoarage.set_bit(0, 13, 2, False)
        myowner.myowner.o_stoarage.set_bits(0, 13, 5, Dec2Bin(ComboBox1.SelectedIndex - 1), 2)
        ' This runs for every index above 0, even while the serial box is hidden; CInt raises an
        ' error on non-numeric text.
        myowner.myowner.o_stoarage.set_bits(0, 3, 3, Dec2Bin(CInt(Seriennummer1.Text)), 20)
      End If
    End If

    mybutton.addtooltip()
    Me.Close()
  End Sub

  Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
    DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub dialog_e60_taste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'Anpassung Sprache
    Cancel_Button.Text = set_string(8, "Abbrechen")
    Label1.Text = set_string(130, "Seriennummer: ")
    Label2.Text = set_string(161, "Funktion:")
    OK_Button.Text = set_string(7, "OK")

    'Anpassung Kombobox
    ComboBox1.Items.Add(set_string(880, "Lichtschalten")) '0 = Lichtschalten
    ComboBox1.Items.Add(set_string(52, "Steuerfunktion")) '1 = Steuerfunktion
    ComboBox1.Items.Add(set_string(980, "Türöffnerautomatik")) '2 = Türöffnerautomatik
    ComboBox1.Items.Add(set_string(136, "Rufumleitung")) '3 = Rufumleitung
    ComboBox1.Items.Add(set_string(56, "Internruf")) '4 = Internruf

    'Box, die gewählt ist einstellen
    If myowner.myowner.typ = 2 Then
      ComboBox1.SelectedIndex = Bin2Dec(myowner.myowner.o_stoarage.get_bits(0, 14, 2, 3))
    Else
      If myowner.myowner.o_stoarage.get_bit(0, 13, 2) = True Then
        ComboBox1.SelectedIndex = 0
      Else
        ComboBox1.SelectedIndex = Bin2Dec(myowner.myowner.o_stoarage.get_bits(0, 13, 5, 2)) + 1
      End If
      Seriennummer1.Text = CStr(Bin2Dec(myowner.myowner.o_stoarage.get_bits(0, 3, 3, 20)))
    End If
    anpassen()
  End Sub

  Private Sub anpassen()
    Seriennummer1.Visible = False
    Label1.Visible = False
    ' The serial box is shown only for Rufumleitung and Internruf on devices whose typ is not 2.
    If myowner.myowner.typ <> 2 Then
      Select Case ComboBox1.SelectedIndex
        Case 3 To 4 'Rufumleitung und Internruf
          Seriennummer1.Visible = True
          Label1.Visible = True
      End Select
    End If
  End Sub

  Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
    anpassen()
  End Sub
  Private Sub dialog_e60_taste_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    ' This runs after both OK and Cancel, so the key and the main form are released either way.
    mybutton.isclicked = False
    myowner.Refresh()
    form_main.tastendialog = False
  End Sub
End Class
