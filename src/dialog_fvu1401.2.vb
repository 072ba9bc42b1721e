' Edits the settings of an FVU1401 master held in myowner.o_stoarage, a byte store addressed by a
' leading 0 or 1 and a byte address. dialog_fvu1401_Load localizes captions, then reads flags,
' step tables, serial numbers and four direct-switching patterns from the store into controls, and
' the event handlers write each change straight back with set_bit or set_byte. FvuUnit builds the
' dialog in show_me, fetching data from the device first when the store is not selected, and sets
' myowner before Show so that Load can read it. Option Compare Text makes the = and <> string
' comparisons below case-insensitive.
Option Compare Text
Partial Public Class dialog_fvu1401
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds each pattern box's text as it was on Enter, indexed by the number parsed from the
    ''' box's Tag, so Leave writes to storage only when the text has changed.
    ''' </summary>
    Private oldprotokoll(4) As String
    Private ControlsKameraAS(16, 8) As Control
    ''' <summary>
    ''' Slots 0 to 15 receive the FVU_dev panels created in Load, and slaveanpassen enables or
    ''' disables them.
    ''' </summary>
    Private mydevices(16) As Control
    ''' <summary>
    ''' Collects the 64 global and 256 per-serial CameraSelector controls made in Load, so that
    ''' entering a step tab can reset them all.
    ''' </summary>
    Public stepcontrols As New Collection

    ''' <summary>
    ''' Runs when the form opens, so myowner must already be set, as show_me does. Captions come
    ''' first because several Tags below copy label texts. Storage is then read into the controls,
    ''' and the storage status is restored at the end.
    ''' </summary>
    Private Sub dialog_fvu1401_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim A As FVU_dev
        Dim index As Int16
        Dim offset As Int16
        Dim newdev As CameraSelector
        Dim ds_element As CameraSelector
        Dim i_old As Char
        Dim anzahl As Int16
        Dim protokoll(4) As String
        Dim i_protokoll As Int16
        Dim protfilter(4) As String

        ' Sprache einstellen:
        Label1.Text = set_string(704, "Bezeichnung:")
        Label3.Text = set_string(695, "Bemerkung:")
        tp_allgemein.Text = set_string(913, "Allgemein")
        tp_parameter.Text = set_string(61, "Parameter")
        tp_globalstep.Text = set_string(1380, "Globale Step Reihenfolge")
        tp_step_1_4.Text = set_string(1381, "Individuelle Step Reihenfolge") & " 1 - 4"
        tp_step_5_8.Text = set_string(1381, "Individuelle Step Reihenfolge") & " 5 - 8"
        tp_step_9_12.Text = set_string(1381, "Individuelle Step Reihenfolge") & " 9 - 12"
        tp_step_13_16.Text = set_string(1381, "Individuelle Step Reihenfolge") & " 13 - 16"
        tp_erweitert.Text = set_string(1382, "Direktes Schalten")

        l_AnzahlSlave.Text = set_string(1383, "Anzahl Slave")
        cb_steporder.Text = set_string(1385, "Programmierte Step Reihenfolge anwenden")
        cb_stepping.Text = set_string(1386, "Stepping aktivieren")
        cb_steppingsprechen.Text = set_string(1424, "Stepping während sprechen aktivieren")
        cb_switching.Text = set_string(1387, "Direktes Schalten aktivieren")
        cb_stepping_tuerbereitschaft.Text = set_string(1388, "Stepping/ schalten nur während der Türbereitschaft")
        cb_qinfo.Text = set_string(1389, "Q-Info nach Step")

        l_stfkt_stepping.Text = set_string(1390, "Steuerfunktion für Stepping")
        l_aktuelleAS.Text = set_string(1391, "Steuerfunktion für aktuelle AS Abfrage")
        l_stepping_reverse.Text = set_string(1392, "Steuerfunktion für Stepping rückwärts")

        cb_automaticstepping.Text = set_string(1393, "Automatisches Stepping aktivieren")
        l_zeitintervall.Text = set_string(1394, "Zeitintervall")

        l_kamera_nr.Text = set_string(253, "Kamera").Split(" ")(0) & " " & set_string(1439, "Eingang")
        l_protokoll.Text = set_string(1395, "Protokoll")
        l_xvarable.Text = set_string(1425, "Eingabe von X Stellt eine Variable dar")

        L_Kname1.Text = set_string(253, "Kamera").Split(" ")(0) & System.Environment.NewLine & set_string(1411, "Name")
        L_Kname2.Text = set_string(253, "Kamera").Split(" ")(0) & System.Environment.NewLine & set_string(1411, "Name")
        L_Kname3.Text = set_string(253, "Kamera").Split(" ")(0) & System.Environment.NewLine & set_string(1411, "Name")
        L_Kname4.Text = set_string(253, "Kamera").Split(" ")(0) & System.Environment.NewLine & set_string(1411, "Name")

        l_FallBackChannel.Text = set_string(1516, "Kanal für alle unbekannten AS Adressen")

        ' Namensschild für Steuerfunktionen vorbereiten
        tb_direktprotokoll1.Tag &= "#" & l_kamera_nr.Text & " "
        tb_direktprotokoll2.Tag &= "#" & l_kamera_nr.Text & " "
        tb_direktprotokoll3.Tag &= "#" & l_kamera_nr.Text & " "
        tb_direktprotokoll4.Tag &= "#" & l_kamera_nr.Text & " "
        ' These Tags copy the localized captions onto the matching input controls.
        cbox_anzahlslave.Tag = l_AnzahlSlave.Text
        stfkt_stepping.Tag = l_stfkt_stepping.Text
        stfkt_akt_AS.Tag = l_aktuelleAS.Text
        stfkt_stepping_reverse.Tag = l_stepping_reverse.Text
        cbox_zeitintervall.Tag = l_zeitintervall.Text
        comb_FallBackChannel.Tag = l_FallBackChannel.Text

        ' Status is saved and resistent is raised while values are pushed into controls, and both
        ' are restored after the last load. Setting Checked below fires CheckedChanged whenever
        ' the state changes, which writes the same bits back through set_bit.
        i_old = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True

        ' Byte (0, 23) holds the flags: bit 7 step order, 6 stepping, 5 stepping while talking, 4
        ' automatic stepping, 3 direct switching, 2 door readiness and 1 Q-info. If loading a set
        ' switching bit checks cb_switching, its handler also checks cb_stepping and writes bit 6.
        cb_steporder.Checked = myowner.o_stoarage.get_bit(0, 23, 7)
        cb_stepping.Checked = myowner.o_stoarage.get_bit(0, 23, 6)
        cb_steppingsprechen.Checked = myowner.o_stoarage.get_bit(0, 23, 5)
        cb_switching.Checked = myowner.o_stoarage.get_bit(0, 23, 3)
        cb_stepping_tuerbereitschaft.Checked = myowner.o_stoarage.get_bit(0, 23, 2)
        cb_qinfo.Checked = myowner.o_stoarage.get_bit(0, 23, 1)
        cb_automaticstepping.Checked = myowner.o_stoarage.get_bit(0, 23, 4)

        stfkt_stepping.load_my_address(0, 18, myowner.o_stoarage)
        stfkt_akt_AS.load_my_address(0, 19, myowner.o_stoarage)
        stfkt_stepping_reverse.load_my_address(0, 20, myowner.o_stoarage)

        cbox_zeitintervall.init(1, 255, " sec.", 0, False)
        cbox_zeitintervall.load_my_address(0, 21, myowner.o_stoarage)

        offset = 0
        index = 0
        ' Two columns of eight panels: index \ 8 picks the column and index Mod 8 the row, so
        ' index 9 sits at x 495, y 360.
        While index <= 15
            A = New FVU_dev
            A.myowner = myowner
            A.Initialize(index, Me)
            A.Location = New Point(25 + (index \ 8) * 470, 130 + 230 * (index Mod 8))
            tp_allgemein.Controls.Add(A)
            mydevices(index) = A
            index += 1
        End While
        index = 0
        While index <= 15
            cbox_anzahlslave.Items.Add(index)
            index += 1
        End While
        index = 0
        ' Counts project devices whose name contains FVU1401-Slave; String.Contains stays
        ' case-sensitive despite Option Compare Text. The count, capped at 15, becomes the
        ' selection, and slaveanpassen is also called directly so the panels match even when no
        ' SelectedIndexChanged is raised.
        For Each geraet As obdavio_device In myowner.myprojekt.geraeteliste
            If geraet.GetName().Contains("FVU1401-Slave") Then
                index += 1
            End If
        Next
        cbox_anzahlslave.SelectedIndex = Math.Min(index, 15)
        slaveanpassen()

        ' The 64 global step selectors are numbered 1 to 64 and bound to addresses 80 to 143 with
        ' 0, in four columns of 16. Index 20 lands in column 1, row 4, at x 360, y 230.
        index = 0
        While index <= 63
            newdev = New CameraSelector
            offset = 80
            newdev.Setup(index + 1, myowner, index + offset, 0)
            newdev.Location = New Point(20 + (index \ 16) * 340, 70 + 40 * (index Mod 16))
            tp_globalstep.Controls.Add(newdev)
            stepcontrols.Add(newdev)
            index += 1
        End While


        ' The fallback channel selector is bound to address 24 with 0.
        comb_FallBackChannel.Setup(9999, myowner, 24, 0)

        ' One serial-number field per individual step table, bound to (0, 144 + 3 × index), so
        ' index 5 loads from 159 and gets the Tag '6. ' plus the caption. Four fields share each
        ' tab page, one per 340-pixel column.
        index = 0
        While index <= 15
            Dim myl As New Label
            offset = 144
            myl.Location = New Point(20 + 340 * (index Mod 4), 20)
            myl.Text = set_string(1435, "Step Reihenfolge zu SN:")
            myl.Width = 180
            myl.Height = 30
            myl.AutoSize = False
            Dim seriennummer_ As New seriennummer
            seriennummer_.Location = New Point(200 + 340 * (index Mod 4), 20)
            seriennummer_.Width = 120
            seriennummer_.load_my_address(0, index * 3 + offset, myowner.o_stoarage)
            seriennummer_.Tag = (index + 1).ToString & ". " & myl.Text

            Select Case index
                Case 0 To 3
                    tp_step_1_4.Controls.Add(seriennummer_)
                    tp_step_1_4.Controls.Add(myl)
                Case 4 To 7
                    tp_step_5_8.Controls.Add(seriennummer_)
                    tp_step_5_8.Controls.Add(myl)
                Case 8 To 11
                    tp_step_9_12.Controls.Add(seriennummer_)
                    tp_step_9_12.Controls.Add(myl)
                Case 12 To 15
                    tp_step_13_16.Controls.Add(seriennummer_)
                    tp_step_13_16.Controls.Add(myl)
            End Select
            index += 1
        End While

        ' There are 256 individual selectors, 16 per serial number, numbered 1 to 16 within each.
        ' index + 192 is split into a low byte and a carry for Setup: indices 0 to 63 give
        ' addresses 192 to 255 with carry 0, and 64 to 255 give 0 to 191 with carry 1. For
        ' example, index 70 gives 262, which is address 6 with carry 1. (index \ 16) Mod 4 places
        ' each block under its serial-number field.
        index = 0
        While index <= 255
            ds_element = New CameraSelector
            offset = 192
            ds_element.Setup(index Mod 16 + 1, myowner, ((index + offset) Mod 256), ((index + offset) \ 256))
            ds_element.Location = New Point(20 + ((index \ 16) Mod 4) * 340, 50 + 40 * (index Mod 16))
            Select Case index
                Case 0 To 63
                    tp_step_1_4.Controls.Add(ds_element)
                Case 64 To 127
                    tp_step_5_8.Controls.Add(ds_element)
                Case 128 To 191
                    tp_step_9_12.Controls.Add(ds_element)
                Case 192 To 255
                    tp_step_13_16.Controls.Add(ds_element)
            End Select
            stepcontrols.Add(ds_element)
            index += 1
        End While

        'SL-Adressen:
        For i_protokoll = 0 To 4 - 1
            protfilter(i_protokoll) = ""
            protokoll(i_protokoll) = ""
            If myowner.o_stoarage.get_bit(1, 228, 4 + i_protokoll) Then
                anzahl = 4 * 2
            Else
                anzahl = 4
            End If
            index = 0
            While index <= anzahl - 1
                protokoll(i_protokoll) &= myowner.o_stoarage.get_byte_hex(1, 192 + index / 2 + i_protokoll * 4)
                protfilter(i_protokoll) &= myowner.o_stoarage.get_byte_hex(1, 208 + index / 2 + i_protokoll * 4)
                index += 2
            End While
            ' Every digit whose mask digit is not F becomes X, so pattern 1234 with mask FFF0
            ' reads back as 123X; under Option Compare Text a lowercase f also counts as F.
            index = 0
            While index <= anzahl - 1
                If Not protfilter(i_protokoll)(index) = "F" Then
                    protokoll(i_protokoll) = protokoll(i_protokoll).Substring(0, index) & "X" & protokoll(i_protokoll).Substring(index + 1)
                End If
                index += 1
            End While
        Next

        tb_direktprotokoll1.Text = protokoll(0)
        tb_direktprotokoll2.Text = protokoll(1)
        tb_direktprotokoll3.Text = protokoll(2)
        tb_direktprotokoll4.Text = protokoll(3)


        ' The four direct input selectors are bound to bytes (1, 224) to (1, 227). A changed
        ' selection here fires the handlers that write the input into the pattern box Tags.
        As_Kameradirekt1.init(0, 63, "", -1, False)
        As_Kameradirekt2.init(0, 63, "", -1, False)
        As_Kameradirekt3.init(0, 63, "", -1, False)
        As_Kameradirekt4.init(0, 63, "", -1, False)
        As_Kameradirekt1.load_my_address(1, 224, myowner.o_stoarage)
        As_Kameradirekt2.load_my_address(1, 225, myowner.o_stoarage)
        As_Kameradirekt3.load_my_address(1, 226, myowner.o_stoarage)
        As_Kameradirekt4.load_my_address(1, 227, myowner.o_stoarage)

        myowner.o_stoarage.Status = i_old
        myowner.o_stoarage.resistent = False
        form_main.UpdateTree(False)

        tb_bezeichnung.Text = myowner.bezeichung
        tb_bemerkung.Text = myowner.bemerkung

        gb_version.Text = set_string(4, "Version")
        ' An empty sw_version shows the not-read notice and clears the hardware line instead of
        ' showing both versions.
        If String.IsNullOrEmpty(myowner.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & myowner.sw_version
            l_hardware.Text = "Hardware: " & myowner.hw_version
        End If

    End Sub

    ''' <summary>
    ''' Clears the owner's visibility flag when the window closes.
    ''' </summary>
    Private Sub dialog_fvu1401_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub cb_steporder_CheckedChanged(sender As Object, e As System.EventArgs) Handles cb_steporder.CheckedChanged

        myowner.o_stoarage.set_bit(0, 23, 7, cb_steporder.Checked)

    End Sub

    Private Sub cb_stepping_CheckedChanged(sender As Object, e As System.EventArgs) Handles cb_stepping.CheckedChanged

        myowner.o_stoarage.set_bit(0, 23, 6, cb_stepping.Checked)

    End Sub

    Private Sub cb_steppingsprechen_CheckedChanged(sender As Object, e As EventArgs) Handles cb_steppingsprechen.CheckedChanged

        myowner.o_stoarage.set_bit(0, 23, 5, cb_steppingsprechen.Checked)

    End Sub

    ''' <summary>
    ''' Direct switching drives stepping: the state is copied into cb_stepping, whose own handler
    ''' writes bit 6, so both bits are equal after any change here.
    ''' </summary>
    Private Sub cb_switching_CheckedChanged(sender As Object, e As System.EventArgs) Handles cb_switching.CheckedChanged

        myowner.o_stoarage.set_bit(0, 23, 3, cb_switching.Checked)
        cb_stepping.Checked = cb_switching.Checked

    End Sub

    Private Sub cb_stepping_sprechen_CheckedChanged(sender As Object, e As System.EventArgs) Handles cb_stepping_tuerbereitschaft.CheckedChanged

        myowner.o_stoarage.set_bit(0, 23, 2, cb_stepping_tuerbereitschaft.Checked)

    End Sub

    Private Sub cb_qinfo_CheckedChanged(sender As Object, e As System.EventArgs) Handles cb_qinfo.CheckedChanged

        myowner.o_stoarage.set_bit(0, 23, 1, cb_qinfo.Checked)

    End Sub

    ''' <summary>
    ''' The interval controls are usable only while automatic stepping is checked, including after
    ''' Load sets the box.
    ''' </summary>
    Private Sub cb_automaticstepping_CheckedChanged(sender As Object, e As System.EventArgs) Handles cb_automaticstepping.CheckedChanged

        myowner.o_stoarage.set_bit(0, 23, 4, cb_automaticstepping.Checked)
        l_zeitintervall.Enabled = cb_automaticstepping.Checked
        cbox_zeitintervall.Enabled = cb_automaticstepping.Checked

    End Sub

    ''' <summary>
    ''' Lets only hex digits, X and backspace through, turning lowercase a to f and x into capitals;
    ''' every other typed character is swallowed by setting Handled.
    ''' </summary>
    Private Sub tb_direktprotokoll1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tb_direktprotokoll1.KeyPress, tb_direktprotokoll2.KeyPress, tb_direktprotokoll3.KeyPress, tb_direktprotokoll4.KeyPress

        Select Case Asc(e.KeyChar)
            Case 48 To 57
                ' Zahlen 0 bis 9
            Case 65 To 70
                'großbuchstaben A bis F
            Case 8
                ' Backspace
            Case 88
                'X
            Case 97
                ' Kleinbuchstaben a
                e.KeyChar = "A"
            Case 98
                e.KeyChar = "B"
            Case 99
                e.KeyChar = "C"
            Case 100
                e.KeyChar = "D"
            Case 101
                e.KeyChar = "E"
            Case 102
                e.KeyChar = "F"
            Case 120
                ' x
                e.KeyChar = "X"
            Case Else
                e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' Remembers the text on entry under the slot number before '#' in the Tag, or under the whole
    ''' Tag when it has no '#'.
    ''' </summary>
    Private Sub tb_direktprotokoll1_Enter(sender As Object, e As EventArgs) Handles tb_direktprotokoll1.Enter, tb_direktprotokoll2.Enter, tb_direktprotokoll3.Enter, tb_direktprotokoll4.Enter

        Dim mytextbox As TextBox = CType(sender, TextBox)
        Dim offset As Byte
        If mytextbox.Tag.ToString.Contains("#") Then
            offset = CInt(mytextbox.Tag.ToString.Split("#")(0))
        Else
            offset = CInt(mytextbox.Tag)
        End If
        oldprotokoll(offset) = mytextbox.Text

    End Sub

    ''' <summary>
    ''' Pads with X to four digits, or to eight if there are already more than four, so 12 becomes
    ''' 12XX and 12345 becomes 12345XXX.
    ''' </summary>
    Private Sub tb_direktprotokoll1_Leave(sender As Object, e As EventArgs) Handles tb_direktprotokoll1.Leave, tb_direktprotokoll2.Leave, tb_direktprotokoll3.Leave, tb_direktprotokoll4.Leave
        Dim mytextbox As TextBox = CType(sender, TextBox)
        Dim offset As Byte
        If mytextbox.Tag.ToString.Contains("#") Then
            offset = CInt(mytextbox.Tag.ToString.Split("#")(0))
        Else
            offset = CInt(mytextbox.Tag)
        End If
        While mytextbox.Text.Length < 4
            mytextbox.Text &= "X"
        End While
        If mytextbox.Text.Length > 4 Then
            While mytextbox.Text.Length < 8
                mytextbox.Text &= ("X")
            End While
        End If

        ' Each X becomes digit 0 with mask 0, and every other digit stays as is with mask F. For
        ' 12X4 in slot 1 this writes 0x12, 0x04 to (1, 196–197) and 0xFF, 0x0F to (1, 212–213),
        ' and clears bit 5 of (1, 228); Load decodes this back to 12X4. Shrinking from eight to
        ' four digits leaves the slot's last two bytes untouched but no longer read.
        If mytextbox.Text <> oldprotokoll(offset) Then 'Änderung nachtragen
            Dim ablauf1 As String = ""
            Dim ablauf2 As String = ""
            Dim index As Int16
            index = 0
            While index <= mytextbox.Text.Length - 1
                If mytextbox.Text(index) = "X" Then
                    ablauf1 &= ("0")
                    ablauf2 &= ("0")
                Else
                    ablauf1 &= (mytextbox.Text(index))
                    ablauf2 &= ("F")
                End If
                index += 1
            End While
            index = 0
            While index <= mytextbox.Text.Length - 1
                myowner.o_stoarage.set_byte(1, 192 + index / 2 + offset * 4, CInt("&H" & ablauf1.Substring(index, 2)), True)
                myowner.o_stoarage.set_byte(1, 208 + index / 2 + offset * 4, CInt("&H" & ablauf2.Substring(index, 2)), True)
                index += 2
            End While
            myowner.o_stoarage.set_bit(1, 228, 4 + offset, ablauf1.Length = 8)
        End If


    End Sub

    ''' <summary>
    ''' Enables panels 0 through the selected index and disables the rest, so selecting 3 leaves
    ''' panels 0 to 3 active and 4 to 15 disabled.
    ''' </summary>
    Private Sub slaveanpassen()
        Dim index As Int16
        index = 0
        While index <= 15
            Dim mydevice As FVU_dev = CType(mydevices(index), FVU_dev)
            If index <= cbox_anzahlslave.SelectedIndex Then
                mydevice.enable()
            Else
                mydevice.disable()
            End If
            index += 1
        End While

    End Sub


    Private Sub cbox_anzahlslave_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbox_anzahlslave.SelectedIndexChanged

        slaveanpassen()
    End Sub

    ''' <summary>
    ''' Entering any of the five step tabs resets every selector in stepcontrols.
    ''' </summary>
    Private Sub tp_globalstep_Enter(sender As Object, e As EventArgs) Handles tp_globalstep.Enter, tp_step_1_4.Enter, tp_step_13_16.Enter, tp_step_5_8.Enter, tp_step_9_12.Enter
        For Each step_ As CameraSelector In stepcontrols
            step_.reset()
        Next

    End Sub

    ''' <summary>
    ''' The name is stored on Leave and followed by a tree refresh, while the remark below is stored
    ''' on every text change without a refresh.
    ''' </summary>
    Private Sub tb_bezeichnung_Leave(sender As Object, e As EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub tb_bemerkung_TextChanged(sender As Object, e As EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    ''' <summary>
    ''' Resets the fallback channel selector each time the parameter tab is entered.
    ''' </summary>
    Private Sub tp_parameter_Enter(sender As Object, e As EventArgs) Handles tp_parameter.Enter
        comb_FallBackChannel.reset()
    End Sub

    ''' <summary>
    ''' Keeps the Tag up to its last space and appends the chosen input, so 'n#caption ' becomes
    ''' 'n#caption 17', and a later choice of 20 replaces the 17. This relies on the space appended
    ''' in Load.
    ''' </summary>
    Private Sub As_Kameradirekt4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles As_Kameradirekt4.SelectedIndexChanged
        Dim index As Int16
        index = tb_direktprotokoll4.Tag.ToString.LastIndexOf(" ")
        tb_direktprotokoll4.Tag = tb_direktprotokoll4.Tag.ToString.Substring(0, index) & " " & As_Kameradirekt4.SelectedItem.ToString
    End Sub

    Private Sub As_Kameradirekt1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles As_Kameradirekt1.SelectedIndexChanged
        Dim index As Int16
        index = tb_direktprotokoll1.Tag.ToString.LastIndexOf(" ")
        tb_direktprotokoll1.Tag = tb_direktprotokoll1.Tag.ToString.Substring(0, index) & " " & As_Kameradirekt1.SelectedItem.ToString
    End Sub

    Private Sub As_Kameradirekt2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles As_Kameradirekt2.SelectedIndexChanged
        Dim index As Int16
        index = tb_direktprotokoll2.Tag.ToString.LastIndexOf(" ")
        tb_direktprotokoll2.Tag = tb_direktprotokoll2.Tag.ToString.Substring(0, index) & " " & As_Kameradirekt2.SelectedItem.ToString
    End Sub

    Private Sub As_Kameradirekt3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles As_Kameradirekt3.SelectedIndexChanged
        Dim index As Int16
        index = tb_direktprotokoll3.Tag.ToString.LastIndexOf(" ")
        tb_direktprotokoll3.Tag = tb_direktprotokoll3.Tag.ToString.Substring(0, index) & " " & As_Kameradirekt3.SelectedItem.ToString
    End Sub
End Class

''' <summary>
''' The project device for the FVU1401 master: it opens dialog_fvu1401 on its store and supplies
''' default data from two eep files.
''' </summary>
<Serializable()>
Public Class FvuUnit
    Inherits obdavio_device

    ''' <summary>
    ''' Converts an existing device: the label and fields come from olddevice, then the class, name,
    ''' two storage lengths of 256, sides, tree node, icon and hersteller are set. Because these
    ''' assignments follow copyfields, they win over anything it wrote.
    ''' </summary>
    Public Sub New(ByVal olddevice As obdavio_device)

        MyBase.New()
        Me.s_class = "6"
        Me.s_label = olddevice.s_label
        olddevice.copyfields(Me)
        Me.s_name = "FVU1401-Master:"
        Me.o_stoarage.lenght1 = 256
        Me.o_stoarage.lenght2 = 256
        Me.i_treenode = 2
        Me.o_stoarage.sides = 1
        Me.icon = 4
        hersteller = 1
    End Sub

    Public typ As Int16 = 1
    Public kameranames(63, 2) As String

    ''' <summary>
    ''' myowner is set first because the dialog's Load reads it. When the store is not selected,
    ''' data is loaded from the device first; on failure the dialog is disposed without being shown
    ''' and False is returned. Show raises Load, which fills the controls.
    ''' </summary>
    Public Overrides Function show_me() As Boolean

        Dim my_FVU1401 As New dialog_fvu1401
        my_FVU1401.myowner = Me
        Me.set_mdi_client(my_FVU1401)
        If Not Me.o_stoarage.selected Then
            If Not Me.o_stoarage.load_from_device Then
                my_FVU1401.Dispose()
                Return False
            End If
        End If
        my_FVU1401.Show()
        Me.myfenster = my_FVU1401
        Return True

    End Function

    ''' <summary>
    ''' Loads defaults from FVU1401.eep and FVU1401s1.eep under the application folder, passing the
    ''' literal 'leer' for the other eight path arguments.
    ''' </summary>
    Public Overrides Sub standard()

        Me.o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FVU1401\FVU1401.eep", Application.StartupPath & "\OBDAVIO Geraete\FVU1401\FVU1401s1.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    ''' <summary>
    ''' On a serial-number change, alles_geaendert(False) runs only while b_selected is set;
    ''' otherwise nothing happens.
    ''' </summary>
    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)

        If o_stoarage.b_selected Then
            o_stoarage.alles_geaendert(False)
        End If

    End Sub

End Class
