' Edits one button entry of an EEPROM image through a modal dialog: Load decodes the entry's bytes
' into the controls, cbox_funktion_SelectedIndexChanged shows only the fields that belong to the
' chosen function, and OK_Button_Click encodes them back with set_bits/set_bit. Each entry opens
' with a 4-bit function code, followed by a 20-bit serial number, a flag byte at startbyte + 3 and
' data bytes at startbyte + 4 and + 5. The caller must set speicher, side and startbyte before the
' form loads. Option Compare Text makes the code and title comparisons below case-insensitive.
Option Compare Text

Public Class dialog_imm_taste
    ''' <summary>
    ''' Shared EEPROM image. Load reads from it and OK writes back into it directly, so nothing is
    ''' written when the dialog is cancelled.
    ''' </summary>
    Public speicher As eeprom
    ''' <summary>
    ''' side and startbyte locate the entry inside speicher. number is derived from the window title
    ''' in Load.
    ''' </summary>
    Public startbyte, side, number As Short
    ''' <summary>
    ''' Assigned from a Control in the constructor, so the owner passed in must really be a
    ''' dialog_imm.immtaste or the implicit conversion fails at run time.
    ''' </summary>
    Dim myowner As dialog_imm.immtaste

    Public Sub New(ByVal owner As Control)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie alle Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Me.myowner = owner

    End Sub

    ''' <summary>
    ''' Encodes the chosen function into the entry. The 4 code bits and the 20 serial bits together
    ''' fill 24 bits, so the flags and data that follow start at startbyte + 3.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Select Case cbox_funktion.SelectedIndex
            Case 0 'bearbeitung TR
                ' An AS address is required here. Without one the handler exits before writing
                ' anything and before the owner's tooltip is refreshed.
                If comb_as.SelectedIndex <> -1 Then
                    speicher.set_bits(side, startbyte, 7, "0000", 4)
                    speicher.set_bits(side, startbyte + 4, 7, Dec2Bin(comb_as.Text), 8)
                    ' Bit 0 of the flag byte holds maximum volume and bit 1 holds the base-module
                    ' ring tone.
                    speicher.set_bit(side, startbyte + 3, 0, MaxRingVolumeCheckBox.Checked)
                    speicher.set_bit(side, startbyte + 3, 1, UseBaseRingToneCheckBox.Checked)
                    ' The ring-tone index is written only when the base tone is not used.
                    ' Otherwise the old nibble at startbyte + 5 stays as it was.
                    If UseBaseRingToneCheckBox.Checked = False Then
                        speicher.set_bits(side, startbyte + 5, 7, Dec2Bin(cbox_rufton.SelectedIndex), 4)
                    End If
                Else
                    MessageBox.Show(set_string(1008, "Bitte eine AS-Adresse auswählen!"))
                    Exit Sub
                End If

            Case 1 'Uni
                speicher.set_bits(side, startbyte, 7, "0001", 4)
                speicher.set_bits(side, startbyte, 3, Dec2Bin(sn_feld.Text), 20)

                speicher.set_bit(side, startbyte + 3, 0, MaxRingVolumeCheckBox.Checked)
                speicher.set_bit(side, startbyte + 3, 1, UseBaseRingToneCheckBox.Checked)
                If UseBaseRingToneCheckBox.Checked = False Then
                    speicher.set_bits(side, startbyte + 5, 7, Dec2Bin(cbox_rufton.SelectedIndex), 4)
                End If

            Case 2 'Sensor
                speicher.set_bits(side, startbyte, 7, "0011", 4)
                speicher.set_bits(side, startbyte, 3, Dec2Bin(sn_feld.Text), 20)

                ' Fixed 40-bit block that fills the five bytes from startbyte + 3 for the sensor
                ' function.
                speicher.set_bits(side, startbyte + 3, 7, "1101000000000010000001000000000100000011", 40)

            Case 3 'rufumleitung
                speicher.set_bits(side, startbyte, 7, "0100", 4)
                speicher.set_bits(side, startbyte, 3, Dec2Bin(sn_feld.Text), 20)

            Case 4 'steuerfunktion senden
                Dim stf1, stf2 As Integer
                If Not Integer.TryParse(Steuerfunktion1.Text, stf1) OrElse stf1 < 0 OrElse stf1 > 255 _
                    OrElse Not Integer.TryParse(Steuerfunktion2.Text, stf2) OrElse stf2 < 0 OrElse stf2 > 255 Then
                    MessageBox.Show(ControlFunction1Label.Text & " / " & ControlFunction2Label.Text & ": 0 - 255")
                    Exit Sub
                End If
                speicher.set_bits(side, startbyte, 7, "1010", 4)
                speicher.set_bits(side, startbyte, 3, Dec2Bin(sn_feld.Text), 20)

                ' The whole flag byte is cleared first, so only bits 0 and 1 can end up set.
                speicher.set_bits(side, startbyte + 3, 7, "00000000", 8)
                speicher.set_bit(side, startbyte + 3, 0, MaxRingVolumeCheckBox.Checked)
                speicher.set_bit(side, startbyte + 3, 1, UseBaseRingToneCheckBox.Checked)
                ' Each control function fills a whole byte, so the values must fit 0 to 255; they
                ' are checked above before anything is written.
                speicher.set_bits(side, startbyte + 4, 7, Dec2Bin(stf1), 8)
                speicher.set_bits(side, startbyte + 5, 7, Dec2Bin(stf2), 8)

            Case 5 'nicht belegt
                ' Only the code is written. The rest of the entry keeps its old bytes.
                speicher.set_bits(side, startbyte, 7, "1111", 4)

        End Select
        ' Reached only after a successful write, so the owner's tooltip reflects the new contents.
        Me.myowner.addtooltip()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters: the function selection is set before the check boxes are loaded. When a
    ''' stored flag differs from a box's current state, that box's CheckedChanged handler then
    ''' corrects visibility.
    ''' </summary>
    Private Sub dialog_imm_taste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cancel_Button.Text = set_string(8, "Abbrechen")
        Me.MaxRingVolumeCheckBox.Text = set_string(163, "Maximale Ruftonlautstärke")
        Me.UseBaseRingToneCheckBox.Text = set_string(164, "ind. Rufton")

        Me.cbox_funktion.Items.Item(0) = set_string(156, "Bearbeitung Türruf/Sprechen zur Tür/Türöffner")
        Me.cbox_funktion.Items.Item(1) = set_string(157, "Kommunikation Innensprechstelle")
        Me.cbox_funktion.Items.Item(2) = set_string(158, "Sensorfunktion")
        Me.cbox_funktion.Items.Item(3) = set_string(136, "Rufumleitung")
        Me.cbox_funktion.Items.Item(4) = set_string(159, "Steuerfunktion senden")
        Me.cbox_funktion.Items.Item(5) = set_string(160, "Taste nicht belegt")

        Me.SerialNumberLabel.Text = set_string(14, "Seriennummer:")
        Me.ControlFunction2Label.Text = set_string(162, "AS Adresse:")
        Me.ControlFunction1Label.Text = set_string(162, "AS Adresse:")
        Me.Label1.Text = set_string(161, "Funktion:")
        Me.OK_Button.Text = set_string(7, "OK")


        ' Standard tones come first, followed by three extra tones. The index is stored in 4 bits,
        ' so only positions 0 to 15 can be saved.
        Me.cbox_rufton.LoadStandardTones()
        Me.cbox_rufton.Items.Add(set_string(356, "Signalton"))
        Me.cbox_rufton.Items.Add(set_string(357, "Alarmton 1"))
        Me.cbox_rufton.Items.Add(set_string(358, "Alarmton 2"))

        ' The range 0 to 63 given here matches the check below, which selects an AS address only
        ' for byte values under 64.
        comb_as.init(0, 63, "", -1, False)


        sn_feld.Text = Bin2Dec(speicher.get_bits(side, startbyte, 3, 20))
        ' Example: a stored byte of 42 selects entry 42, while 200 leaves nothing selected.
        If Bin2Dec(speicher.get_bits(side, startbyte + 4, 7, 8)) < 64 Then
            comb_as.SelectedIndex = Bin2Dec(speicher.get_bits(side, startbyte + 4, 7, 8))
        Else
            comb_as.SelectedIndex = -1
        End If

        cbox_rufton.SelectedIndex = Bin2Dec(speicher.get_bits(side, startbyte + 5, 7, 4))
        cbox_rufton.Visible = speicher.get_bit(side, startbyte + 3, 1)

        ' The same bytes at startbyte + 4 and + 5 are also read as control functions. Which
        ' meaning applies depends on the function code, so every interpretation is loaded and the
        ' selection decides which one is shown.
        Me.Steuerfunktion1.Text = Bin2Dec(speicher.get_bits(side, startbyte + 4, 7, 8))
        Me.Steuerfunktion2.Text = Bin2Dec(speicher.get_bits(side, startbyte + 5, 7, 8))

        Dim temp As String
        temp = speicher.get_bits(side, startbyte, 7, 4)
        ' A code outside these six leaves the function selection unchanged.
        If temp = "0000" Then
            Me.cbox_funktion.SelectedIndex = 0
        ElseIf temp = "0001" Then
            Me.cbox_funktion.SelectedIndex = 1
        ElseIf temp = "0011" Then
            Me.cbox_funktion.SelectedIndex = 2
        ElseIf temp = "0100" Then
            Me.cbox_funktion.SelectedIndex = 3
        ElseIf temp = "1010" Then
            Me.cbox_funktion.SelectedIndex = 4
        ElseIf temp = "1111" Then
            Me.cbox_funktion.SelectedIndex = 5
        End If

        MaxRingVolumeCheckBox.Checked = speicher.get_bit(side, startbyte + 3, 0)
        UseBaseRingToneCheckBox.Checked = speicher.get_bit(side, startbyte + 3, 1)
        ' Maps the localized title "Taste n" to number 10 + n, for example "Taste 3" gives 13. A
        ' title that matches none of these leaves number unchanged.
        Select Case Me.Text
            Case set_string(334, "Taste 1") : number = 11
            Case set_string(335, "Taste 2") : number = 12
            Case set_string(336, "Taste 3") : number = 13
            Case set_string(337, "Taste 4") : number = 14
            Case set_string(338, "Taste 5") : number = 15
            Case set_string(339, "Taste 6") : number = 16
            Case set_string(340, "Taste 7") : number = 17
            Case set_string(341, "Taste 8") : number = 18
            Case set_string(342, "Taste 9") : number = 19
            Case set_string(343, "Taste 10") : number = 20
        End Select
    End Sub

    ''' <summary>
    ''' Hides every optional control and re-enables the two fields first, then shows only what the
    ''' selected function needs, so no control from a previous selection stays visible.
    ''' </summary>
    Private Sub cbox_funktion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_funktion.SelectedIndexChanged


        Steuerfunktion2.Enabled = True
        sn_feld.Enabled = True
        SerialNumberLabel.Visible = False : Me.sn_feld.Visible = False : ControlFunction2Label.Visible = False : ControlFunction1Label.Visible = False
        Me.comb_as.Visible = False
        Me.MaxRingVolumeCheckBox.Visible = False : Me.UseBaseRingToneCheckBox.Visible = False
        Me.Steuerfunktion1.Visible = False : Me.Steuerfunktion2.Visible = False
        Me.cbox_rufton.Visible = False
        lautspr1.Visible = False

        Select Case Me.cbox_funktion.SelectedIndex
            Case 0 'TR etc
                ControlFunction2Label.Visible = True : comb_as.Visible = True
                MaxRingVolumeCheckBox.Text = set_string(163, "Maximale Ruftonlautstärke")
                UseBaseRingToneCheckBox.Visible = True
                UseBaseRingToneCheckBox.Text = set_string(1009, "Rufton vom Grundmodul verwenden")
                ' Maximum volume is offered only while the base-module tone is not used.
                MaxRingVolumeCheckBox.Visible = Not UseBaseRingToneCheckBox.Checked
                ControlFunction2Label.Text = set_string(162, "AS Adresse:")
                If UseBaseRingToneCheckBox.Checked = False Then
                    cbox_rufton.Visible = True
                    lautspr1.Visible = True
                Else
                    MaxRingVolumeCheckBox.Visible = False

                End If
            Case 1 'Innensprechstelle
                SerialNumberLabel.Visible = True : SerialNumberLabel.Text = set_string(14, "Seriennummer:")
                sn_feld.Visible = True
                MaxRingVolumeCheckBox.Visible = True
                MaxRingVolumeCheckBox.Text = set_string(163, "Maximale Ruftonlautstärke")
                UseBaseRingToneCheckBox.Visible = True
                UseBaseRingToneCheckBox.Text = set_string(1009, "Rufton vom Grundmodul verwenden")
                If UseBaseRingToneCheckBox.Checked = False Then
                    cbox_rufton.Visible = True
                    lautspr1.Visible = True
                Else
                    MaxRingVolumeCheckBox.Visible = False

                End If

            Case 2 'Sensor
                SerialNumberLabel.Visible = True : SerialNumberLabel.Text = set_string(14, "Seriennummer:")
                sn_feld.Visible = True
            Case 3 'rufumleitung
                SerialNumberLabel.Visible = True : SerialNumberLabel.Text = set_string(14, "Seriennummer:")
                sn_feld.Visible = True

            ' For this function the two check boxes are repurposed. Bit 0 becomes "send
            ' alternately" and bit 1 becomes "send own SN", and they are stored in the same flag
            ' bits as the ring options.
            Case 4 'STF senden
                Steuerfunktion1.Visible = True
                Steuerfunktion2.Visible = True
                SerialNumberLabel.Visible = True : SerialNumberLabel.Text = set_string(360, "Individuelle SN:")
                sn_feld.Visible = True
                ControlFunction1Label.Visible = True
                ControlFunction1Label.Text = set_string(361, "Steuerfunktion 1")
                ControlFunction2Label.Visible = True
                ControlFunction2Label.Text = set_string(362, "Steuerfunktion 2")
                MaxRingVolumeCheckBox.Visible = True
                MaxRingVolumeCheckBox.Text = set_string(968, "1. und 2. Steuerfunktion im Wechsel senden")
                ' The second control function is used only when alternating is checked.
                Steuerfunktion2.Enabled = MaxRingVolumeCheckBox.Checked
                UseBaseRingToneCheckBox.Visible = True
                UseBaseRingToneCheckBox.Text = set_string(364, "Eigene SN senden")
                ' When the device's own SN is sent, the individual SN field cannot be edited.
                sn_feld.Enabled = Not UseBaseRingToneCheckBox.Checked

            Case 5 'Nicht belegt

        End Select


    End Sub

    ''' <summary>
    ''' Outside the control-function mode, checking the base-tone box hides the tone choice and
    ''' maximum volume. It also clears maximum volume, so bit 0 is saved as false. In mode 4 the box
    ''' only toggles whether the SN field can be edited.
    ''' </summary>
    Private Sub UseBaseRingToneCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseBaseRingToneCheckBox.CheckedChanged
        If cbox_funktion.SelectedIndex <> 4 Then

            If UseBaseRingToneCheckBox.Checked = False Then
                cbox_rufton.Visible = True
                lautspr1.Visible = True
                MaxRingVolumeCheckBox.Visible = True
            Else
                cbox_rufton.Visible = False
                lautspr1.Visible = False
                MaxRingVolumeCheckBox.Visible = False
                MaxRingVolumeCheckBox.Checked = False
            End If
        Else
            sn_feld.Enabled = Not UseBaseRingToneCheckBox.Checked
        End If
    End Sub

    ''' <summary>
    ''' Runs after both OK and Cancel, since both close the form. It resets the owner's clicked
    ''' state and the main form's dialog flag.
    ''' </summary>
    Private Sub dialog_imm_taste_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.isclicked = False
        myowner.Refresh()
        form_main.tastendialog = False
    End Sub

    Private Sub lautspr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lautspr1.Click
        ' Plays the tone currently selected in cbox_rufton as a preview.
        cbox_rufton.Play()
    End Sub

    ''' <summary>
    ''' Keeps the second control-function field enabled only while alternating is checked, and only
    ''' in mode 4, where this box means "send alternately".
    ''' </summary>
    Private Sub MaxRingVolumeCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxRingVolumeCheckBox.CheckedChanged
        If cbox_funktion.SelectedIndex = 4 Then
            Steuerfunktion2.Enabled = Me.MaxRingVolumeCheckBox.Checked

        End If
    End Sub
End Class
