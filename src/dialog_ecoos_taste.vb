' Edits one key's settings in the owning device's storage: a light checkbox, a four-bit function
' code chosen from a combo box, and a 20-bit serial number. The constructor keeps the calling
' control in one of four typed button fields, picked by the owner's s_name with colons removed,
' and OK and FormClosed repeat that name test to reach it again. Load fills the controls from
' storage, OK writes them back and calls the button's addtooltip, and closing clears its isclicked
' flag. Option Compare Text makes these name comparisons case-insensitive.
Option Compare Text

Public Class dialog_ecoos_taste
    Public myowner As ecoos
    Private myecoosbutton As dialog_ecoos.ecoostaste
    Private myskybutton As dialog_sky.skystaste
    Private myskylinebutton As dialog_skyline.skylinetaste
    Private mycai2000button As dialog_cai2000.cai2000taste
    ''' <summary>
    ''' True adds the two OSD combo entries and switches Load to the four-bit reading; the ecoos
    ''' names and "IVW2220 (Sky)" leave it False.
    ''' </summary>
    Private skyline As Boolean = False

    Public Sub New(ByVal owner As System.Windows.Forms.Control, ByVal ownerdevice As ecoos)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        myowner = ownerdevice
        Dim s1 As String = myowner.s_name.Replace(":", "")
        ' A name matching no branch leaves all four button fields Nothing; the later name tests
        ' then match nothing either, so no button is touched.
        If (s1 = "IVW2210 (Ecoos)" Or s1 = "IVW2211 (Ecoos)" Or s1 = "IVW2212 (Ecoos)" Or s1 = "IVW2210-GFA (Ecoos)") Then
            ' owner is narrowed to the typed field at run time, which throws InvalidCastException
            ' if the control is of another type.
            myecoosbutton = owner
        ElseIf (s1 = "IVW2220 (Sky)") Then
            myskybutton = owner
        ElseIf (s1 = "IVW2221 (Sky)") Then
            myskybutton = owner
            skyline = True
        ElseIf (s1 = "IVW3011 (Skyline plus)" Or s1 = "IVW3012 (Skyline plus)") Then
            myskylinebutton = owner
            skyline = True
        ElseIf (s1 = "CAI2000") Then
            mycai2000button = owner
            skyline = True
        End If

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        myowner.o_stoarage.set_bit(0, 13, 2, cb_licht.Checked)
        ' Stays "0000" when nothing is selected (SelectedIndex -1); otherwise each index maps to
        ' one pattern, e.g. index 2 writes "1010".
        Dim funktion As String = "0000"
        Select Case ComboBox1.SelectedIndex
            Case 0
                funktion = "0000"
            Case 1
                funktion = "0101"
            Case 2
                funktion = "1010"
            Case 3
                funktion = "0011"
            Case 4
                funktion = "1100"
            Case 5
                funktion = "1111"
        End Select
        myowner.o_stoarage.set_bits(0, 13, 7, funktion, 4)

        ' Written even when anpassen has hidden the box, so the value Load put there goes back
        ' unchanged; Load reads the same 20-bit field.
        myowner.o_stoarage.set_bits(0, 3, 3, Dec2Bin(Seriennummer1.Text), 20)
        Dim s1 As String = myowner.s_name.Replace(":", "")
        If (s1 = "IVW2210 (Ecoos)" Or s1 = "IVW2211 (Ecoos)" Or s1 = "IVW2212 (Ecoos)" Or s1 = "IVW2210-GFA (Ecoos)") Then
            myecoosbutton.addtooltip()
        ElseIf (s1 = "IVW2220 (Sky)" Or s1 = "IVW2221 (Sky)") Then
            myskybutton.addtooltip()
        ElseIf (s1 = "IVW3011 (Skyline plus)" Or s1 = "IVW3012 (Skyline plus)") Then
            myskylinebutton.addtooltip()
        ElseIf (s1 = "CAI2000") Then
            mycai2000button.addtooltip()
        End If

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_ecoos_taste_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cancel_Button.Text = set_string(8, "Abbrechen")
        cb_licht.Text = set_string(880, "Lichtschalten")
        Label1.Text = set_string(130, "Seriennummer: ")
        OK_Button.Text = set_string(7, "OK")

        ' Setting Checked here fires CheckedChanged and anpassen before the items exist, so
        ' anpassen runs again at the end of Load.
        cb_licht.Checked = myowner.o_stoarage.get_bit(0, 13, 2)
        With ComboBox1.Items
            .Add(set_string(134, "Steuerfunktion 8"))
            .Add(set_string(980, "Türöffnerautomatik"))
            .Add(set_string(136, "Rufumleitung"))
            .Add(set_string(56, "Internruf"))

            If (skyline) Then
                .Add(set_string(991, "Steuerfunktion OSD Menü"))
                .Add(set_string(992, "Internruf OSD Menü"))

                ' A pattern with no match leaves SelectedIndex at -1, so pressing OK then writes
                ' "0000".
                Dim s As String = myowner.o_stoarage.get_bits(0, 13, 7, 4)
                If (s = "0000") Then
                    ComboBox1.SelectedIndex = 0
                ElseIf (s = "0101") Then
                    ComboBox1.SelectedIndex = 1
                ElseIf (s = "1010") Then
                    ComboBox1.SelectedIndex = 2
                ElseIf (s = "0011") Then
                    ComboBox1.SelectedIndex = 3
                ElseIf (s = "1100") Then
                    If (skyline) Then
                        ComboBox1.SelectedIndex = 4
                    End If
                ElseIf (s = "1111") Then
                    If (skyline) Then
                        ComboBox1.SelectedIndex = 5
                    End If
                End If
            Else
                ' Two bits give 0 to 3, one per item of the four-entry list.
                ComboBox1.SelectedIndex = Bin2Dec(myowner.o_stoarage.get_bits(0, 13, 5, 2))
            End If

        End With


        Seriennummer1.Text = Bin2Dec(myowner.o_stoarage.get_bits(0, 3, 3, 20))
        anpassen()
    End Sub

    ''' <summary>
    ''' Shows the serial field only while the light box is unchecked and item 2 or 3 is chosen; a
    ''' checked light box disables the combo box instead, whatever is selected.
    ''' </summary>
    Private Sub anpassen()
        Seriennummer1.Visible = False
        Label1.Visible = False
        If (cb_licht.Checked = False) Then
            ComboBox1.Enabled = True
            Select Case ComboBox1.SelectedIndex
                Case 2, 3
                    Seriennummer1.Visible = True
                    Label1.Visible = True
            End Select
        Else
            ComboBox1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' One handler serves both the combo box and the light checkbox, so either change re-runs
    ''' anpassen.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, cb_licht.CheckedChanged
        anpassen()

    End Sub

    ''' <summary>
    ''' Runs after OK, Cancel or any other close; myfenster is the window that show_me assigned.
    ''' </summary>
    Private Sub dialog_ecoos_taste_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim s1 As String = myowner.s_name.Replace(":", "")
        If (s1 = "IVW2210 (Ecoos)" Or s1 = "IVW2211 (Ecoos)" Or s1 = "IVW2212 (Ecoos)" Or s1 = "IVW2210-GFA (Ecoos)") Then
            myecoosbutton.isclicked = False
        ElseIf (s1 = "IVW2220 (Sky)" Or s1 = "IVW2221 (Sky)") Then
            myskybutton.isclicked = False
        ElseIf (s1 = "IVW3011 (Skyline plus)" Or s1 = "IVW3012 (Skyline plus)") Then
            myskylinebutton.isclicked = False
        ElseIf (s1 = "CAI2000") Then
            mycai2000button.isclicked = False
        End If

        myowner.myfenster.Refresh()
        form_main.tastendialog = False
    End Sub
End Class
