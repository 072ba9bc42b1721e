' Edits one bell button's settings held in an eeprom image. Load decodes a 4-bit function code and
' numeric fields at startbyte and startbyte+3 on page startside into the controls. anpassen shows
' only the inputs the chosen functions use, and OK encodes the choices back with set_bits. The
' caller must set speicher, startbyte, startside and dooropen before the form loads, because Load
' reads them at once. The button label is kept in the owner's myklingeltastenbezeichnungen under
' the owner's myname, and Option Compare Text makes the bit-string and empty-text comparisons here
' case-insensitive.
Option Compare Text

Public Class dialog_ami2_klingeltaste
    ''' <summary>
    ''' Holds the eeprom image that Load reads and OK writes, so it must be assigned before the form
    ''' is shown.
    ''' </summary>
    Public speicher As eeprom
    ''' <summary>
    ''' Start byte of assignment 1; the control-function value sits one byte later and assignment 2
    ''' three bytes later.
    ''' </summary>
    Public startbyte As Short
    Public startside As Short = 0
    Private myowner As AmiLayoutModul.klingeltaste
    Private myW2owner As dialog_w2.klingeltaste
    Private myPET2owner As dialog_pet2.klingeltaste
    ''' <summary>
    ''' Must be set before Load. Only then is a fourth entry added to cbox_funktion1, and only then
    ''' does the stored code 0011 select it instead of Türruf.
    ''' </summary>
    Public dooropen As Boolean = False

    Public Sub New(ByVal owner As Control)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()


        ' Exact type comparison, so a subclass of either type falls to the last branch. At most
        ' one owner field is set; OK, Load and FormClosed act on whichever is set. Any other owner
        ' (a klingeltaste of dialog_pes_klingel, which inherits this dialog) sets none of them.
        If owner.GetType Is GetType(dialog_w2.klingeltaste) Then
            myW2owner = owner
        ElseIf owner.GetType Is GetType(dialog_pet2.klingeltaste) Then
            myPET2owner = owner
        Else
            myowner = TryCast(owner, AmiLayoutModul.klingeltaste)
        End If


    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Text that CInt cannot read below keeps the dialog open with the box selected.
        If cbox_funktion1.SelectedIndex = 0 AndAlso tb_seriennr1.Text <> "" AndAlso Not IsNumeric(tb_seriennr1.Text) Then
            tb_seriennr1.Focus()
            tb_seriennr1.SelectAll()
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        ' Each function code decides which fields are written. Bits of fields that the chosen code
        ' does not use keep the values they had.
        Select Case cbox_funktion1.SelectedIndex
            Case 0 'Türruf Belegung 1

                ' CInt of an empty string throws, so an empty field is stored as serial 0.
                If tb_seriennr1.Text = "" Then
                    tb_seriennr1.Text = 0
                End If

                'auf den eepromspeicher schreiben:
                speicher.set_bits(startside, startbyte, 7, "0000", 4)
                ' The serial field is 20 bits wide, so it holds 0 to 1048575. Load turns it back
                ' into text with Bin2Dec.
                speicher.set_bits(startside, startbyte, 3, Modul_OBDAVIO.Dec2Bin(CInt(tb_seriennr1.Text)), 20)

                ' Assignment 2 is written the same way in cases 0, 1 and 2. Türruf writes code
                ' 0000 plus serial 2. keine Funktion writes only code 1111 and leaves the serial 2
                ' bits as they were.
                Select Case cbox_funktion2.SelectedIndex
                    Case 0 'Türruf Belegung 2
                        If tb_seriennr2.Text = "" Then
                            tb_seriennr2.Text = 0
                        End If

                        'auf den eprommspeicher schreiben
                        speicher.set_bits(startside, startbyte + 3, 7, "0000", 4)
                        speicher.set_bits(startside, startbyte + 3, 3, Modul_OBDAVIO.Dec2Bin(CInt(tb_seriennr2.Text)), 20)
                    Case 1 'keine Funktion - Belegung 2

                        'auf den eprommspeicher schreiben
                        speicher.set_bits(startside, startbyte + 3, 7, "1111", 4)

                End Select


            ' Licht writes only its code 0001, so the serial 1 bits stay as loaded.
            Case 1 'Licht

                'auf den eprommspeicher schreiben
                speicher.set_bits(startside, startbyte, 7, "0001", 4)
                ' Assignment 2 is written as cbox_funktion2 shows.
                Select Case cbox_funktion2.SelectedIndex
                    Case 0 'Türruf Belegung 2
                        If tb_seriennr2.Text = "" Then
                            tb_seriennr2.Text = 0
                        End If
                        speicher.set_bits(startside, startbyte + 3, 7, "0000", 4)
                        speicher.set_bits(startside, startbyte + 3, 3, Modul_OBDAVIO.Dec2Bin(CInt(tb_seriennr2.Text)), 20)
                    Case 1 'keine Funktion - Belegung 2
                        speicher.set_bits(startside, startbyte + 3, 7, "1111", 4)
                End Select

            Case 2 'Steuerfunktion

                'auf den eprommspeicher schreiben
                speicher.set_bits(startside, startbyte, 7, "0010", 4)
                ' An empty field is stored as 0. The value goes into 8 bits at startbyte+1, so it
                ' ranges from 0 to 255.
                If Steuerfunktion1.Text = "" Then
                    Steuerfunktion1.Text = 0
                End If
                speicher.set_bits(startside, startbyte + 1, 7, Modul_OBDAVIO.Dec2Bin(CLng(Steuerfunktion1.Text)), 8)


                Select Case cbox_funktion2.SelectedIndex
                    Case 0 'Türruf Belegung 2
                        If tb_seriennr2.Text = "" Then
                            tb_seriennr2.Text = 0
                        End If
                        speicher.set_bits(startside, startbyte + 3, 7, "0000", 4)
                        speicher.set_bits(startside, startbyte + 3, 3, Modul_OBDAVIO.Dec2Bin(CInt(tb_seriennr2.Text)), 20)
                    Case 1 'keine Funktion - Belegung 2
                        speicher.set_bits(startside, startbyte + 3, 7, "1111", 4)
                End Select


            ' Index 3 exists only when dooropen added it at Load. It writes code 0011 and forces
            ' assignment 2 to 1111 whatever cbox_funktion2 shows, and it writes no serial.
            Case 3 'keine Funktion - Belegung 1


                'auf den eprommspeicher schreiben
                speicher.set_bits(startside, startbyte, 7, "0011", 4)
                speicher.set_bits(startside, startbyte + 3, 7, "1111", 4)

        End Select

        ' Only the one owner field set in New is used. The old label is removed first so that the
        ' Add under the same myname key does not collide. An empty Bezeichnung leaves no label,
        ' and addtooltip runs either way.
        If Not myowner Is Nothing Then
            If myowner.myklingeltastenbezeichnungen.Contains(myowner.myname) Then
                myowner.myklingeltastenbezeichnungen.Remove(myowner.myname)
            End If
            If Not tb_bezeichnung.Text = "" Then
                myowner.myklingeltastenbezeichnungen.Add(tb_bezeichnung.Text, myowner.myname)
            End If
            myowner.addtooltip()
        ElseIf Not myW2owner Is Nothing Then
            If myW2owner.myklingeltastenbezeichnungen.Contains(myW2owner.myname) Then
                myW2owner.myklingeltastenbezeichnungen.Remove(myW2owner.myname)
            End If
            If Not tb_bezeichnung.Text = "" Then
                myW2owner.myklingeltastenbezeichnungen.Add(tb_bezeichnung.Text, myW2owner.myname)
            End If
            myW2owner.addtooltip()
        ElseIf Not myPET2owner Is Nothing Then
            If myPET2owner.myklingeltastenbezeichnungen.Contains(myPET2owner.myname) Then
                myPET2owner.myklingeltastenbezeichnungen.Remove(myPET2owner.myname)
            End If
            If Not tb_bezeichnung.Text = "" Then
                myPET2owner.myklingeltastenbezeichnungen.Add(tb_bezeichnung.Text, myPET2owner.myname)
            End If
            myPET2owner.addtooltip()
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is written to speicher; FormClosed still resets the owner.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_ami2_klingeltaste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Captions come from set_string by number, with the German text passed as the second
        ' argument.
        Cancel_Button.Text = set_string(8, "Abbrechen")

        cbox_funktion1.Items(0) = set_string(57, "Türruf") 'Türruf
        cbox_funktion1.Items(1) = set_string(196, "Licht") 'Licht
        cbox_funktion1.Items(2) = set_string(52, "Steuerfunktion") 'Steuerfunktion

        cbox_funktion2.Items(0) = set_string(57, "Türruf") 'Türruf
        cbox_funktion2.Items(1) = set_string(213, "keine Funktion") 'keine Funktion

        Label1.Text = set_string(197, "Seriennummer 1:") 'Seriennummer 1:
        Label2.Text = set_string(194, "Seriennummer 2:") 'Seriennummer 2:
        Label3.Text = set_string(195, "Belegung 1:") 'Belegung 1:
        Label4.Text = set_string(212, "Belegung 2:") 'Belegung 2:

        Label6.Text = set_string(111, "Bezeichnung:") 'Bezeichnung
        OK_Button.Text = set_string(7, "OK") 'OK

        ' The added entry becomes index 3, which matches Case 3 in OK and in anpassen.
        If dooropen = True Then
            cbox_funktion1.Items.Add(set_string(1025, "Türöffner")) 'Türöffner

        End If

        ' Setting SelectedIndex here already raises SelectedIndexChanged and runs anpassen before
        ' the text fields are filled; the later call repeats it with the final state. Every code
        ' other than 0001, 0010 and 0011, including 0000, selects Türruf.
        Select Case speicher.get_bits(startside, startbyte, 7, 4)
            Case "0001" '1= Licht
                cbox_funktion1.SelectedIndex = 1
            Case "0011" '3= keine Funktion
                If dooropen = True Then
                    cbox_funktion1.SelectedIndex = 3 ' Türöffner
                Else
                    cbox_funktion1.SelectedIndex = 0 ' Türruf
                End If
            Case "0010" '2 = Steuerfunktion
                cbox_funktion1.SelectedIndex = 2 'Steuerfunktion
            Case Else
                cbox_funktion1.SelectedIndex = 0 'Türruf
        End Select

        ' Only 0000 counts as Türruf. Every other code, not just 1111, shows keine Funktion.
        If speicher.get_bits(startside, startbyte + 3, 7, 4) = "0000" Then
            cbox_funktion2.SelectedIndex = 0 ' Türruf
        Else
            cbox_funktion2.SelectedIndex = 1 '  keine Funktion
        End If



        ' All three numeric fields are read whatever the functions are, so hidden fields still
        ' show the stored bits. OK writes back only the fields the chosen functions use.
        Steuerfunktion1.Text = Modul_OBDAVIO.Bin2Dec(speicher.get_bits(startside, startbyte + 1, 7, 8))

        tb_seriennr1.Text = Modul_OBDAVIO.Bin2Dec(speicher.get_bits(startside, startbyte, 3, 20))
        tb_seriennr2.Text = Modul_OBDAVIO.Bin2Dec(speicher.get_bits(startside, startbyte + 3, 3, 20))

        anpassen()

        ' An owner with no stored label leaves tb_bezeichnung unchanged.
        If Not myowner Is Nothing Then
            If myowner.myklingeltastenbezeichnungen.Contains(myowner.myname) Then
                tb_bezeichnung.Text = myowner.myklingeltastenbezeichnungen(myowner.myname)
            End If
        ElseIf Not myW2owner Is Nothing Then
            If myW2owner.myklingeltastenbezeichnungen.Contains(myW2owner.myname) Then
                tb_bezeichnung.Text = myW2owner.myklingeltastenbezeichnungen(myW2owner.myname)
            End If
        ElseIf Not myPET2owner Is Nothing Then
            If myPET2owner.myklingeltastenbezeichnungen.Contains(myPET2owner.myname) Then
                tb_bezeichnung.Text = myPET2owner.myklingeltastenbezeichnungen(myPET2owner.myname)
            End If
        End If

    End Sub

    Private Sub cbox_funktion1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_funktion1.SelectedIndexChanged
        anpassen()
    End Sub
    Private Sub cbox_funktion2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_funktion2.SelectedIndexChanged
        anpassen()
    End Sub

    ''' <summary>
    ''' Shows or hides inputs for the chosen functions. Label1 is retitled for Türruf and
    ''' Steuerfunktion because both reuse it.
    ''' </summary>
    Private Sub anpassen()
        Select Case Me.cbox_funktion1.SelectedIndex
            Case 0 'Türruf

                Label1.Text = set_string(197, "Seriennummer 1:") 'Seriennummer 1:
                Label2.Text = set_string(194, "Seriennummer 2:") 'Seriennummer 2:

                Me.Label1.Visible = True
                Me.tb_seriennr1.Visible = True
                Me.tb_seriennr2.Visible = True
                Me.Steuerfunktion1.Visible = False
                Me.cbox_funktion2.Visible = True

                Select Case Me.cbox_funktion2.SelectedIndex
                    Case 0 'Türruf
                        Me.tb_seriennr2.Visible = True
                        Me.Label2.Visible = True
                    Case 1 '     keine Funktion
                        Me.tb_seriennr2.Visible = False
                        Me.Label2.Visible = False
                End Select

                Me.Label4.Visible = True

            Case 1 'Licht
                Me.Label1.Visible = False
                Me.Label2.Visible = True
                Me.Label4.Visible = True
                Me.tb_seriennr1.Visible = False
                Me.tb_seriennr2.Visible = True
                Me.Steuerfunktion1.Visible = False
                Me.cbox_funktion2.Visible = True

            Case 2 'Steuerfunktion

                Label1.Text = set_string(385, "Steuerfunktion:") 'Steuerfunktion

                Me.Label1.Visible = True
                Me.Label2.Visible = True
                Me.Label4.Visible = True
                Me.Steuerfunktion1.Visible = True
                Me.tb_seriennr1.Visible = False
                Me.tb_seriennr2.Visible = True
                Me.cbox_funktion2.Visible = True

            Case 3 'keine Funktion - Belegung 1
                Me.Label1.Visible = False
                Me.Label2.Visible = False
                Me.Label4.Visible = False
                Me.tb_seriennr1.Visible = False
                Me.tb_seriennr2.Visible = False
                Me.Steuerfunktion1.Visible = False
                Me.cbox_funktion2.Visible = False

        End Select

        ' Runs after every function 1 branch and has the last word on Label2 and tb_seriennr2, so
        ' these follow cbox_funktion2 whatever function 1 is.
        Select Case Me.cbox_funktion2.SelectedIndex
            Case 0 'Türruf
                Me.Label2.Visible = True
                Me.tb_seriennr2.Visible = True
            Case 1 '     keine Funktion
                Me.Label2.Visible = False
                Me.tb_seriennr2.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Runs after OK, after Cancel and on any other close. This way the owner's isclicked flag, its
    ''' redraw and the global tastendialog flag are reset on every path.
    ''' </summary>
    Private Sub dialog_ami2_klingeltaste_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not myowner Is Nothing Then
            myowner.isclicked = False
            myowner.Refresh()
        ElseIf Not myW2owner Is Nothing Then
            myW2owner.isclicked = False
            myW2owner.Refresh()
        ElseIf Not myPET2owner Is Nothing Then
            myPET2owner.isclicked = False
            myPET2owner.Refresh()
        End If
        form_main.tastendialog = False
    End Sub
End Class
