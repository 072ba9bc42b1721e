Option Compare Text

''' <summary>
''' IMM1000 to IMM2500, ISW4100 and CAI1000 to CAI2200: the base module (side 0, ring tones) and
''' one page per key module 1 to 3 that o_stoarage.sides names, each with ten keys edited by
''' dialog_imm_taste.
''' </summary>
Public Class dialog_imm
    Public myowner As InjectionMoldingDevice

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub dialog_imm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim oldstatus As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True
        cbox_asruf.LoadStandardTones()
        cbox_as2ruf.LoadStandardTones()
        cbox_intruf.LoadStandardTones()
        cbox_ertruf.LoadStandardTones()
        innenstation_laden(myowner)
        l_hinweis.Text = set_string(1096, "Klicken Sie auf die zu programmierende Taste!!")
        ' sides lists the present modules as digits, e.g. 14 for modules 1 and 4. Modules 1 to 3
        ' carry the keys (their serial number is kept at byte 1, see sn_aendern); 4 and 5 have
        ' none that the program edits.
        For Each ziffer As Char In myowner.o_stoarage.sides.ToString()
            Dim seite As Short = Val(ziffer)
            If seite < 1 Or seite > 3 Then Continue For
            Dim seitenblatt As New TabPage(set_string(2807, "Modul") & " " & seite)
            TabControl1.TabPages.Add(seitenblatt)
            ' Two rows of five keys.
            For taste As Short = 0 To 9
                seitenblatt.Controls.Add(New immtaste(seite, taste, 20 + (taste Mod 2) * 130, 20 + (taste \ 2) * 60, Me))
            Next
        Next
        TabControl1.Visible = TabControl1.TabPages.Count > 0
        l_hinweis.Visible = TabControl1.Visible
        myowner.o_stoarage.Status = oldstatus
        myowner.o_stoarage.resistent = False
        form_main.UpdateTree(False)
    End Sub

    Private Sub dialog_imm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    ''' <summary>
    ''' One key of a module. Its 6-byte slot starts after the module's 4-byte head: byte 0 holds
    ''' the function in its high nibble and a 20-bit serial number, +3 flags, +4 the AS address or
    ''' first control function, +5 the tone or second control function (see dialog_imm_taste).
    ''' </summary>
    Public Class immtaste
        Inherits Control
        Implements Itcs_Control
        Public isclicked As Boolean = False
        Public myname As String
        Private seite, startbyte As Short
        Private mywindow As dialog_imm
        Private toolTip1 As New ToolTip()

        Public Sub New(ByVal l_seite As Short, ByVal l_taste As Short, ByVal l_x As Short, ByVal l_y As Short, ByVal l_mywindow As dialog_imm)
            seite = l_seite
            startbyte = 4 + 6 * l_taste
            mywindow = l_mywindow
            ' dialog_imm_taste reads the key number back from this title (ids 334 to 343).
            myname = set_string(334 + l_taste, "Taste " & l_taste + 1)
            SetBounds(l_x, l_y, 110, 40)
            Cursor = Cursors.Hand
            addtooltip()
            AddHandler Paint, AddressOf drawme
            AddHandler Click, AddressOf myClick
        End Sub

        Private Sub myClick(ByVal sender As Object, ByVal e As EventArgs)
            If form_main.tastendialog Then Exit Sub
            form_main.tastendialog = True
            isclicked = True
            Refresh()
            With New dialog_imm_taste(Me)
                .speicher = mywindow.myowner.o_stoarage
                .side = seite
                .startbyte = startbyte
                .Text = myname
                .StartPosition = FormStartPosition.CenterScreen
                .Show(mywindow)
            End With
        End Sub

        Public Sub addtooltip()
            Dim speicher As eeprom = mywindow.myowner.o_stoarage
            Dim sn As String = " " & set_string(14, "Seriennummer:") & " " & Bin2Dec(speicher.get_bits(seite, startbyte, 3, 20))
            Dim text As String = ""
            Select Case speicher.get_bits(seite, startbyte, 7, 4)
                Case "0000" : text = set_string(156, "Bearbeitung Türruf/Sprechen zur Tür/Türöffner") & " " & set_string(162, "AS Adresse:") & " " & speicher.get_byte(seite, startbyte + 4)
                Case "0001" : text = set_string(157, "Kommunikation Innensprechstelle") & sn
                Case "0011" : text = set_string(158, "Sensorfunktion") & sn
                Case "0100" : text = set_string(136, "Rufumleitung") & sn
                Case "1010" : text = set_string(159, "Steuerfunktion senden") & " " & speicher.get_byte(seite, startbyte + 4)
                Case "1111" : text = set_string(160, "Taste nicht belegt")
            End Select
            toolTip1.SetToolTip(Me, text)
        End Sub

        Private Sub drawme(ByVal sender As Object, ByVal e As PaintEventArgs)
            e.Graphics.Clear(If(isclicked, Color.DarkGray, Color.LightGray))
            e.Graphics.DrawRectangle(Pens.Black, 0, 0, Width - 1, Height - 1)
            e.Graphics.DrawString(myname, Font, Brushes.Black, 5, 12)
        End Sub

        Public Function printMe() As String Implements Itcs_Control.printMe
            Return myname & ": " & toolTip1.GetToolTip(Me)
        End Function
    End Class
End Class
