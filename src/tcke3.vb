''' <summary>
''' Provides the editing window for one tcke3 expansion side: a panel drawn in Scale units with 32
''' clickable key controls in 4 rows by 8 columns. Each key control carries its byte offset in the
''' shared storage, taken from the table dialog_init fills, and opens dialog_pes_klingel on that
''' offset. The window also forwards test mode to the parent station's window and can copy key data
''' from a TCU2 EEPROM into this side. The tcke3 class at the end owns the window and shares the
''' station's storage.
''' </summary>
Public Class dialog_tcke3
    Dim progmod As Boolean = False
    ''' <summary>
    ''' Grid unit in pixels; every drawing and key position below is given in units and multiplied
    ''' by this value.
    ''' </summary>
    Public Shadows Scale As Single = 7.5
    Public mypen As New Pen(Brushes.Gray, 1)
    ''' <summary>
    ''' Only rows 1 to 4 and columns 5 to 12 are used, all filled by dialog_init.
    ''' </summary>
    Dim speicherklingel(4, 12) As Int16
    Public klingeltasten As New Collection
    Public myowner As tcke3

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        myowner.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        myowner.bezeichung = tb_bezeichnung.Text
        My.Forms.form_main.UpdateTree(False)
    End Sub

    Private Sub dialog_tcke3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        l_pes.Text = set_string(223, "Klicken Sie auf den zu programmierenden Matrixpunkt!")
        Label1.Text = set_string(761, "Bezeichnung: ")
        Label2.Text = set_string(717, "Bemerkung: ")
        Label9.Text = set_string(943, "ermöglicht die Bestimmung: an welchen Klemmpunkten ist die Klingeltaste angeschlossen?")
        Testmodus.Text = set_string(857, "Tastenprüfmodus starten")
        b_tcu2uebernehmen.Text = "TCU2 EEPROM " & set_string(1130, "Übernehmen")


        ' Status is saved before dialog_init and written back after it, with resistent True only
        ' for that span.
        Dim status = myowner.myowner.o_stoarage.Status
        myowner.myowner.o_stoarage.resistent = True
        Me.dialog_init()
        myowner.myowner.o_stoarage.Status = status
        myowner.myowner.o_stoarage.resistent = False
        If myowner.tcu4owner Then
            b_tcu2uebernehmen.Visible = False
        End If

        tb_bemerkung.Text = myowner.bemerkung
        tb_bezeichnung.Text = myowner.bezeichung
        ' dialog_init has already run by this point, which matters because draw_tcke3 reads
        ' speicherklingel when it creates the key controls.
        draw_tcke3()
    End Sub

    Private Sub dialog_tcke3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub draw_tcke3()
        Panel1.Height = Scale * 35
        Panel1.Width = Scale * 68
        ' Drawing goes straight to the panel's surface and is not kept, so Paint and Scroll call
        ' this method again to redraw.
        Dim mygraphics As Graphics = Panel1.CreateGraphics
        mygraphics.Clear(Color.White)
        mygraphics.FillRectangle(Brushes.DarkGray, 0, 0, Scale * 68, Scale * 35)
        mygraphics.FillRectangle(Brushes.LightGray, Scale * 1, Scale * 27, Scale * 40, Scale * 7)
        mygraphics.FillRectangle(Brushes.LightGray, Scale * 45, Scale * 27, Scale * 20, Scale * 7)
        Dim i As Int16
        Dim Buchstabe As String
        Dim mybrush As Brush
        For i = 0 To 11
            mybrush = Brushes.White
            ' Columns 0 to 7 get letters A to H at x = 2 + 5i; columns 8 to 11 get numbers 1 to 4
            ' shifted right by 4 units, e.g. i = 8 draws 1 at x = 46, inside the second light gray
            ' block starting at 45.
            If i > 7 Then
                mygraphics.DrawString(i - 7, Me.Font, mybrush, Scale * (6 + i * 5), Scale * 23)
                mypen.Color = Color.Gray
                mygraphics.DrawEllipse(mypen, Scale * (6 + i * 5), Scale * 29, Scale * 3, Scale * 3)
                mygraphics.DrawPie(mypen, Scale * (6 + i * 5), Scale * 29, Scale * 3, Scale * 3, -30, 180)
                mypen.Color = Color.White
                mygraphics.DrawRectangle(mypen, Scale * (5 + i * 5), Scale * 22, Scale * 5, Scale * 4)
            Else
                Buchstabe = Chr(65 + i)
                mygraphics.DrawString(Buchstabe, Me.Font, mybrush, Scale * (2 + i * 5), Scale * 23)
                mypen.Color = Color.Gray
                mygraphics.DrawEllipse(mypen, Scale * (2 + i * 5), Scale * 29, Scale * 3, Scale * 3)
                mygraphics.DrawPie(mypen, Scale * (2 + i * 5), Scale * 29, Scale * 3, Scale * 3, -30, 180)
                mypen.Color = Color.White
                mygraphics.DrawRectangle(mypen, Scale * (1 + i * 5), Scale * 22, Scale * 5, Scale * 4)
            End If
        Next i

        For i = 0 To 3
            mygraphics.DrawLine(mypen, Scale * (48 + i * 5), Scale * 18, Scale * (48 + i * 5), Scale * 21)
            mygraphics.DrawLine(mypen, Scale * 1, Scale * (i * 4 + 6), Scale * 48, Scale * (i * 4 + 6))
            mygraphics.DrawLine(mypen, Scale * (48 + i * 5), Scale * 18, Scale * 48, Scale * (18 - i * 4))

            Dim k As Int16
            For k = 0 To 7
                ' The guard creates the 32 key controls only on the first call, since this method
                ' runs on every repaint. Row i = 1, column k = 2 gives a key at x = 14, y = 11
                ' with offset speicherklingel(2, 7) = 54, a name ending in 2;C> and collection key
                ' "12".
                If klingeltasten.Count < 32 Then
                    Dim myklingeltaste As New klingeltaste_tcke3(4 + k * 5, 15 - i * 4, i, k, speicherklingel(i + 1, k + 5), set_string(403, "Taste <") & (i + 1) & ";" & Chr(65 + k) & ">", Me)
                    klingeltasten.Add(myklingeltaste, i & k)
                End If
            Next k
        Next i
        For i = 0 To 7
            mygraphics.DrawLine(mypen, Scale * (4 + i * 5), Scale * 1, Scale * (4 + i * 5), Scale * 21)
        Next
        mygraphics.Dispose()


    End Sub

    Private Sub dialog_init()
        ' The offset of row r and column c is 6 * (r - 1) + 24 * (c - 5); row 4, column 12 gives
        ' 18 + 168 = 186.
        speicherklingel(1, 5) = 0 'a0
        speicherklingel(1, 6) = 24  'a4
        speicherklingel(1, 7) = 48   'a8
        speicherklingel(1, 8) = 72    'a12
        speicherklingel(1, 9) = 96    'a16
        speicherklingel(1, 10) = 120    'a20
        speicherklingel(1, 11) = 144
        speicherklingel(1, 12) = 168

        speicherklingel(2, 5) = 6   'a1
        speicherklingel(2, 6) = 30   'a5
        speicherklingel(2, 7) = 54
        speicherklingel(2, 8) = 78
        speicherklingel(2, 9) = 102
        speicherklingel(2, 10) = 126
        speicherklingel(2, 11) = 150
        speicherklingel(2, 12) = 174

        speicherklingel(3, 5) = 12   'a2
        speicherklingel(3, 6) = 36   'a6
        speicherklingel(3, 7) = 60
        speicherklingel(3, 8) = 84
        speicherklingel(3, 9) = 108
        speicherklingel(3, 10) = 132
        speicherklingel(3, 11) = 156
        speicherklingel(3, 12) = 180


        speicherklingel(4, 5) = 18  'a3
        speicherklingel(4, 6) = 42  'a7
        speicherklingel(4, 7) = 66
        speicherklingel(4, 8) = 90
        speicherklingel(4, 9) = 114
        speicherklingel(4, 10) = 138
        speicherklingel(4, 11) = 162
        speicherklingel(4, 12) = 186


    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        draw_tcke3()
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer notwendig.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub dialog_tcke3_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll
        draw_tcke3()
    End Sub

    Private Sub Testmodus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Testmodus.Click
        ' Passes the click to the parent station's window, which must be the dialog_tcu4 or
        ' dialog_tcu3 matching tcu4owner, or the cast fails.
        If myowner.tcu4owner Then
            CType(myowner.myowner.myfenster, dialog_tcu4).testmodus_Click(sender, e)
        Else
            CType(myowner.myowner.myfenster, dialog_tcu3).testmodus_Click(sender, e)
        End If

    End Sub

    Public Class klingeltaste_tcke3
        Inherits dialog_tcu3.klingeltaste_tcu

        Dim mywindow As dialog_tcke3
        Public Sub New(ByVal l_x As Int16, ByVal l_y As Int16, ByVal l_i As Int16, ByVal l_j As Int16, ByVal l_i_byte As Int16, ByVal thename As String, ByVal l_mywindow As dialog_tcke3)
            i = l_i
            j = l_j

            Me.AllowDrop = True
            Me.Cursor = Cursors.Hand
            Me.BackColor = Color.White
            mywindow = l_mywindow
            f = mywindow.Scale
            ' All keys of the window share the owner's myklingeltastenbezeichnungen collection,
            ' created here if it is still Nothing.
            If mywindow.myowner.myklingeltastenbezeichnungen Is Nothing Then
                mywindow.myowner.myklingeltastenbezeichnungen = New Collection
            End If
            myklingeltastenbezeichnungen = mywindow.myowner.myklingeltastenbezeichnungen
            i_byte = l_i_byte
            theside = mywindow.myowner.myside
            ' Position and size are grid units times f, with one extra pixel on Left.
            Me.Left = f * (l_x) + 1
            Me.Top = f * (l_y)
            Me.Width = 4 * f
            Me.Height = 3 * f
            myeeprom = mywindow.myowner.o_stoarage
            myname = thename

            AddHandler Me.Click, AddressOf myClick
            AddHandler Me.Paint, AddressOf drawme
            ' This painting on a CreateGraphics surface is not kept; later repaints go through
            ' drawme.
            mygraphics = Me.CreateGraphics()
            mygraphics.FillEllipse(Brushes.DarkGray, 0, 0, f * 14, f * 14)
            mygraphics.FillPie(Brushes.Gray, 0, 0, f * 14, f * 14, -45, 200)
            ' Adding the control to Panel1 is what makes the key visible and clickable on the
            ' panel.
            mywindow.Panel1.Controls.Add(Me)

        End Sub
        Public Overrides Sub opendialog()
            ' tastendialog is checked and then set, so no second key dialog opens while the flag
            ' stays set.
            If Not My.Forms.form_main.tastendialog Then
                My.Forms.form_main.tastendialog = True
                isclicked = True
                Me.Refresh()
                Dim dialog_pes_klingel As New dialog_pes_klingel(Me)
                dialog_pes_klingel.dooropen = True
                dialog_pes_klingel.myside = theside
                dialog_pes_klingel.Text = myname
                dialog_pes_klingel.StartPosition = FormStartPosition.Manual
                dialog_pes_klingel.SetDesktopLocation(Me.Left, Me.Top)
                ' The dialog edits this side's part of the shared storage starting at the key's
                ' byte offset.
                dialog_pes_klingel.speicher = mywindow.myowner.o_stoarage
                dialog_pes_klingel.startbyte = i_byte
                dialog_pes_klingel.Show(mywindow)
            End If
        End Sub

    End Class

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_tcu2uebernehmen.Click
        Dim mydevice As New obdavio_device
        Dim eeprom As New eeprom(mydevice, 128)

        ' fbi1210direct is True only for the read from the device into a separate 128-byte eeprom
        ' object.
        form_main.fbi1210direct = True
        eeprom.load_from_device()
        form_main.fbi1210direct = False
        If eeprom.b_selected Then
            'Taste 1 - 32: 72, 75, 78, 81, 84, 87, 90, 93, 48, 51, 54, 57, 60, 63, 66, 69, 24, 27, 30, 33, 36, 39, 42, 45, 0, 3, 6, 9, 12, 15, 18, 21
            'TCKE3-Byte: 0, 24, 48, 72, 96, 120, 144, 168, 6, 30, 54, 78, 102, 126,150,174,12,36,60, 84, 108, 132, 156, 180, 18, 42, 66, 90, 114, 138, 162, 186
            Dim tasten() As Byte = {72, 75, 78, 81, 84, 87, 90, 93, 48, 51, 54, 57, 60, 63, 66, 69, 24, 27, 30, 33, 36, 39, 42, 45, 0, 3, 6, 9, 12, 15, 18, 21}
            Dim tcke3 As Byte() = {0, 24, 48, 72, 96, 120, 144, 168, 6, 30, 54, 78, 102, 126, 150, 174, 12, 36, 60, 84, 108, 132, 156, 180, 18, 42, 66, 90, 114, 138, 162, 186}
            ' For each of the 32 keys, three source bytes at tasten(i) go to offset tcke3(i) of
            ' this side and the next three bytes become 255; key 1 copies source bytes 72 to 74
            ' into bytes 0 to 2 and fills 3 to 5. Nothing is written when the read left no data
            ' selected.
            For i = 0 To 31
                For j = 0 To 2
                    myowner.o_stoarage.set_byte(myowner.myside, tcke3(i) + j, eeprom.get_byte(0, tasten(i) + j), True)
                Next
                For j = 3 To 5
                    myowner.o_stoarage.set_byte(myowner.myside, tcke3(i) + j, 255, True)
                Next
            Next
            For Each dtk As dialog_tcke3.klingeltaste_tcke3 In klingeltasten
                dtk.addtooltip()
            Next
        End If

    End Sub
End Class

''' <summary>
''' Stands for one expansion side and has no storage of its own: it uses its owner's o_stoarage and
''' addresses its part by myside.
''' </summary>
<Serializable()>
Public Class tcke3
    Inherits obdavio_erweiterung

    Public tasten As Int16 = 0
    Public myside As Integer
    Public tcu4owner As Boolean = False

    Public Sub New(ByVal l_myowner As obdavio_device, ByVal l_myside As Integer)
        MyBase.New(l_myowner)
        myside = l_myside
        If My.Settings.version = 2 Then
            s_name = "TKEBMTE32:"
        Else
            s_name = "ASI21000:"
        End If
        ' tcu4owner decides which parent window test mode is forwarded to and hides the TCU2 copy
        ' button.
        If TypeOf l_myowner Is Tcu4OutdoorStation Then
            tcu4owner = True
        End If
        o_stoarage = myowner.o_stoarage
    End Sub

    ''' <summary>
    ''' Unlike the station's show_me, this opens the window without loading anything from the
    ''' device.
    ''' </summary>
    Public Overrides Function show_me() As Boolean
        Dim mydialog As New dialog_tcke3
        mydialog.myowner = Me
        set_mdi_client(mydialog)
        mydialog.Show()
        myfenster = mydialog
        Return True
    End Function
End Class
