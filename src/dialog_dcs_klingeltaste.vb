' Edits the settings of one bell button stored in an eeprom image, starting at startbyte, and a
' free-text label for it. Load decodes the stored bit fields into two function combo boxes and
' text boxes, and anpassen shows only the inputs that the chosen functions use. OK encodes the
' inputs back into the same bit fields and updates the owner's label collection and tooltip. The
' caller must set speicher and startbyte before the form loads, and closing the form always clears
' the owner's clicked state and the main form's open-dialog flag.
Option Compare Text

Public Class dialog_dcs_klingeltaste
    ''' <summary>
    ''' Shared eeprom image; the dialog reads it on Load and writes to it on OK.
    ''' </summary>
    Public speicher As eeprom
    ''' <summary>
    ''' First byte of this button's record; the second function and serial number are read and
    ''' written at startbyte + 3.
    ''' </summary>
    Public startbyte As Short
    ''' <summary>
    ''' Filled from the constructor's Control argument by an implicit narrowing conversion, so the
    ''' owner passed in has to be a klingeltaste or the constructor throws.
    ''' </summary>
    Private myowner As dialog_dcs263111.klingeltaste

    Public sub New(byval owner As Control)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        myowner = owner
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Text that CInt cannot read below keeps the dialog open with the box selected.
        If cbox_funktion1.SelectedIndex = 0 AndAlso tb_seriennr1.Text <> "" AndAlso Not IsNumeric(tb_seriennr1.Text) Then
            tb_seriennr1.Focus()
            tb_seriennr1.SelectAll()
            Exit Sub
        End If
        ' Set before any bytes are written: from here on each path writes to speicher and closes
        ' the form.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Select Case cbox_funktion1.SelectedIndex
            Case 0
                ' An empty box is written as serial number 0, and the box then shows 0.
                If tb_seriennr1.Text = "" Then
                    tb_seriennr1.Text = 0
                End If
                ' Door call is stored as the four-bit code 0000 at bit 7 of startbyte, followed by
                ' the 20-bit serial number from bit 3.
                speicher.set_bits(0, startbyte, 7, "0000", 4)
                speicher.set_bits(0, startbyte, 3, dec2bin(CInt(tb_seriennr1.Text)), 20)
                ' The second function is only stored for door call; light and control function
                ' force its nibble to 1111, which Load reads back as "keine Funktion".
                Select Case cbox_funktion2.SelectedIndex
                    Case 0
                        If tb_seriennr2.Text = "" Then
                            tb_seriennr2.Text = 0
                        End If
                        speicher.set_bits(0, startbyte + 3, 7, "0000", 4)
                        speicher.set_bits(0, startbyte + 3, 3, dec2bin(CInt(tb_seriennr2.Text)), 20)
                    Case 1
                        speicher.set_bits(0, startbyte + 3, 7, "1111", 4)
                End Select
            Case 1
                speicher.set_bits(0, startbyte, 7, "0001", 4)
                speicher.set_bits(0, startbyte + 3, 7, "1111", 4)
            ' For example, control function 5 writes 0010 to the first nibble, dec2bin(5) as eight
            ' bits at startbyte + 1, and 1111 to the second nibble.
            Case 2
                speicher.set_bits(0, startbyte, 7, "0010", 4)
                If Steuerfunktion1.Text = "" Then
                    Steuerfunktion1.Text = 0
                End If
                speicher.set_bits(0, startbyte + 1, 7, dec2bin(Steuerfunktion1.Text), 8)
                speicher.set_bits(0, startbyte + 3, 7, "1111", 4)
        End Select
        ' Labels are keyed by owner name, a space and owner index. The old entry is removed first
        ' because the collection rejects a duplicate key, and an empty description leaves no entry
        ' at all.
        If Me.myowner.myklingeltastenbezeichnungen.Contains(myowner.myname & " " & myowner.myindex) Then
            myowner.myklingeltastenbezeichnungen.Remove(myowner.myname & " " & myowner.myindex)
        End If
        If tb_bezeichnung.Text <> "" Then
            myowner.myklingeltastenbezeichnungen.Add(tb_bezeichnung.Text, myowner.myname & " " & myowner.myindex, Nothing, Nothing)
        End If
        ' Lets the owner rebuild its tooltip from the updated label collection.
        myowner.addtooltip()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_dcs_klingeltaste_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cancel_Button.Text = set_string(8, "Abbrechen")
        Me.cbox_funktion1.Items.Item(0) = set_string(57, "Türruf")
        Me.cbox_funktion1.Items.Item(1) = set_string(196, "Licht")
        Me.cbox_funktion1.Items.Item(2) = set_string(52, "Steuerfunktion")
        Me.cbox_funktion2.Items.Item(0) = set_string(57, "Türruf")
        Me.cbox_funktion2.Items.Item(1) = set_string(213, "keine Funktion")
        Me.Label1.Text = set_string(197, "Seriennummer 1:")
        Me.Label2.Text = set_string(194, "Seriennummer 2:")
        Me.Label3.Text = set_string(195, "Belegung 1:")
        Me.Label4.Text = set_string(212, "Belegung 2:")
        Me.Label6.Text = set_string(111, "Bezeichnung:")
        Me.OK_Button.Text = set_string(7, "OK")

        ' Any first nibble other than 0001 or 0010 opens as door call, and any second nibble other
        ' than 0000 opens as "keine Funktion".
        Dim funktion As String = Me.speicher.get_bits(0, Me.startbyte, 7, 4)
        If funktion = "0001" Then
            Me.cbox_funktion1.SelectedIndex = 1
        ElseIf funktion = "0010" Then
            Me.cbox_funktion1.SelectedIndex = 2
        Else
            Me.cbox_funktion1.SelectedIndex = 0
        End If
        funktion = Me.speicher.get_bits(0, Me.startbyte + 3, 7, 4)
        If funktion = "0000" Then
            Me.cbox_funktion2.SelectedIndex = 0
        Else
            Me.cbox_funktion2.SelectedIndex = 1
        End If

        ' All three numeric fields are decoded on every load, whatever the functions are, so
        ' switching function in the dialog shows the stored values.
        Me.Steuerfunktion1.Text = bin2dec(Me.speicher.get_bits(0, Me.startbyte + 1, 7, 8))

        Me.tb_seriennr1.Text = bin2dec(Me.speicher.get_bits(0, Me.startbyte, 3, 20))
        Me.tb_seriennr2.Text = bin2dec(Me.speicher.get_bits(0, Me.startbyte + 3, 3, 20))
        ' Setting SelectedIndex above already raises the change handlers; this call covers the
        ' case where the index did not change.
        Me.anpassen()
        If Me.myowner.myklingeltastenbezeichnungen.Contains(myowner.myname & " " & myowner.myindex) Then
            Me.tb_bezeichnung.Text = Me.myowner.myklingeltastenbezeichnungen.Item(myowner.myname & " " & myowner.myindex)
        End If
    End Sub

    Private Sub cbox_funktion1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_funktion1.SelectedIndexChanged
        Me.anpassen()
    End Sub

    Private Sub cbox_funktion2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_funktion2.SelectedIndexChanged
        Me.anpassen()
    End Sub

    ''' <summary>
    ''' Shows or hides inputs for the current selections. Label1 is shared: it reads serial number 1
    ''' for door call and control function for index 2, so case 0 sets its text again.
    ''' </summary>
    Private Sub anpassen()
        Select Case Me.cbox_funktion1.SelectedIndex
            Case 0
                Me.Label1.Text = set_string(197, "Seriennummer 1:")
                Me.Label2.Text = set_string(194, "Seriennummer 2:")
                Me.Label1.Visible = True
                Me.tb_seriennr1.Visible = True
                Me.tb_seriennr2.Visible = True
                Me.Steuerfunktion1.Visible = False
                Me.cbox_funktion2.Visible = True

                ' Serial number 2 is only shown while the second function is door call, matching
                ' what OK writes.
                Select Case Me.cbox_funktion2.SelectedIndex
                    Case 0
                        Me.tb_seriennr2.Visible = True
                        Me.Label2.Visible = True
                    Case 1
                        Me.tb_seriennr2.Visible = False
                        Me.Label2.Visible = False
                End Select
                Me.Label4.Visible = True
            ' Light needs no further values, so every input except the function choice and label
            ' is hidden.
            Case 1
                Me.Label1.Visible = False
                Me.Label2.Visible = False
                Me.Label4.Visible = False

                Me.tb_seriennr1.Visible = False
                Me.tb_seriennr2.Visible = False
                Me.Steuerfunktion1.Visible = False
                Me.cbox_funktion2.Visible = False
            Case 2
                Me.Label1.Text = set_string(385, "Steuerfunktion:")
                Me.Label1.Visible = True
                Me.Label2.Visible = False
                Me.Label4.Visible = False

                Me.Steuerfunktion1.Visible = True
                Me.tb_seriennr1.Visible = False
                Me.tb_seriennr2.Visible = False
                Me.cbox_funktion2.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Runs on OK, Cancel or any other close, so the owner is always released and redrawn.
    ''' </summary>
    Private Sub dialog_dcs_klingeltaste_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        myowner.isclicked = False
        myowner.Refresh()
        form_main.tastendialog = False
    End Sub
End Class
