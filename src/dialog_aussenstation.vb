Option Compare Text
''' <summary>
''' The window the outdoor stations with bell buttons share (PES, PDS, PAK, PUK, ASX, BELSAVEX AS,
''' TKASI, AFP10000): Bezeichnung/Bemerkung, version box, button count, AS address, programming
''' mode, and the housing on Panel1 with one klingeltaste per button. Each station's window
''' inherits it, declares its own typed Public myowner, fills the count list and says how many
''' buttons there are and where their slots start.
''' </summary>
Public Class dialog_aussenstation
    Private progmod As Boolean = False
    ''' <summary>
    ''' False while Load fills the controls, so their change handlers write nothing then.
    ''' </summary>
    Private geladen As Boolean = False
    Protected klingeltasten As New Collection
    ''' <summary>Buttons per row, 1 or 2.</summary>
    Protected spalten As Integer = 1
    Protected mitkamera As Boolean = False

    ''' <summary>
    ''' The station: the Public myowner that each subclass declares with its own device type.
    ''' </summary>
    Protected ReadOnly Property geraet As obdavio_device
        Get
            Return CObj(Me).myowner
        End Get
    End Property

    ''' <summary>Fills cbox_tasten (left empty when the count is fixed), spalten and mitkamera.</summary>
    Protected Overridable Sub einrichten()
    End Sub

    ''' <summary>
    ''' By default list entry i is i + 1 buttons (none without a list), as for PAK and PUK.
    ''' </summary>
    Protected Overridable Function tastenanzahl() As Integer
        Return cbox_tasten.SelectedIndex + 1
    End Function

    ''' <summary>First byte of the 6-byte slot of button n (from 1), as klingeltaste reads it.</summary>
    Protected Overridable Function startbyte(ByVal taste As Integer) As Short
        Return 6 * taste
    End Function

    ''' <summary>
    ''' Writes the count chosen in cbox_tasten into the station. By default its tasten is the list
    ''' index and byte 124 the number of buttons, which PAK and PUK read back less one.
    ''' </summary>
    Protected Overridable Sub tasten_gewaehlt()
        CObj(geraet).tasten = cbox_tasten.SelectedIndex
        tastenmodus_schreiben(cbox_tasten.SelectedIndex + 1)
    End Sub

    ''' <summary>
    ''' Byte 124 with the marker 170/85 in bytes 126/127, which the stations' show_me read back.
    ''' </summary>
    Protected Sub tastenmodus_schreiben(ByVal wert As Byte)
        geraet.o_stoarage.set_byte(0, 124, wert, True)
        geraet.o_stoarage.set_byte(0, 126, 170, True)
        geraet.o_stoarage.set_byte(0, 127, 85, True)
    End Sub

    ''' <summary>
    ''' The PES modes, as OutdoorStation.standard writes them: byte 124 = number of buttons,
    ''' (tasten + 2) * 2, with the marker; for 20 buttons (8) no marker, which show_me and a PDS's
    ''' show_me read as 8 (button 20's slot then reaches byte 125).
    ''' </summary>
    Protected Sub pes_modus_schreiben(ByVal tasten As Integer)
        If tasten = 8 Then
            geraet.o_stoarage.set_byte(0, 126, 0, True)
            geraet.o_stoarage.set_byte(0, 127, 0, True)
        Else
            tastenmodus_schreiben((tasten + 2) * 2)
        End If
    End Sub

    Protected Shared Function tastentext(ByVal anzahl As Integer) As String
        Select Case anzahl
            Case 1 : Return set_string(2200, "1 Taste")
            Case 2 : Return set_string(2201, "2 Tasten")
            Case 3 : Return set_string(2202, "3 Tasten")
            Case 4 : Return set_string(184, "4 Tasten")
            Case 5 : Return set_string(185, "5 Tasten")
            Case 6 : Return set_string(186, "6 Tasten")
            Case 7 : Return set_string(187, "7 Tasten")
            Case 8 : Return set_string(188, "8 Tasten")
            Case 9 : Return set_string(216, "9 Tasten")
            Case 10 : Return set_string(205, "10 Tasten")
            Case 12 : Return set_string(206, "12 Tasten")
            Case 14 : Return set_string(207, "14 Tasten")
            Case 16 : Return set_string(208, "16 Tasten")
            Case 18 : Return set_string(209, "18 Tasten")
            Case Else : Return set_string(210, "20 Tasten")
        End Select
    End Function

    Private Sub dialog_aussenstation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        b_progmod.Text = set_string(713, "Programmiermodus an")
        l_pes.Text = set_string(180, "Zur Programmierung Klicken Sie auf die zu programmierende Taste!!. Zur Übernahme mit der rechten Maustaste anklicken.")
        Label1.Text = set_string(718, "Bezeichnung: ")
        Label2.Text = set_string(717, "Bemerkung: ")
        Label5.Text = set_string(179, "Tastenanzahl wählen")
        l_as.Text = set_string(225, "AS-Adresse")
        gb_version.Text = set_string(4, "Version")
        cbox_tasten.Tag = Label5.Text
        cbox_as.Tag = l_as.Text

        Dim status As Char = geraet.o_stoarage.Status
        geraet.o_stoarage.resistent = True
        einrichten()
        Label5.Visible = cbox_tasten.Items.Count > 0
        cbox_tasten.Visible = Label5.Visible
        ' Only the stations the monitor buttons call by AS address (Itcs_OutdoorStation) have one:
        ' 7 bits from bit 6 of byte 0. They are also the ones the programming mode is for.
        Dim aussenstation As Boolean = TypeOf geraet Is Itcs_OutdoorStation
        l_as.Visible = aussenstation
        cbox_as.Visible = aussenstation
        b_progmod.Visible = aussenstation
        If aussenstation Then
            For i As Integer = 0 To 127
                cbox_as.Items.Add(i)
            Next
            cbox_as.SelectedIndex = Bin2Dec(geraet.o_stoarage.get_bits(0, 0, 6, 7))
        End If
        tasten_setzen()
        geraet.o_stoarage.Status = status
        geraet.o_stoarage.resistent = False
        geladen = True

        tb_bemerkung.Text = geraet.bemerkung
        tb_bezeichnung.Text = geraet.bezeichung
        If String.IsNullOrEmpty(geraet.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & geraet.sw_version
            l_hardware.Text = "Hardware: " & geraet.hw_version
        End If
    End Sub

    ''' <summary>
    ''' Replaces the buttons by tastenanzahl() new ones: rows 34 pixels apart below the speaker,
    ''' one column on the right or two on both sides.
    ''' </summary>
    Protected Sub tasten_setzen()
        For Each taste As klingeltaste In klingeltasten
            taste.Dispose()
        Next
        klingeltasten.Clear()
        Dim anzahl As Integer = tastenanzahl()
        For n As Integer = 1 To anzahl
            Dim x As Integer = If(spalten = 1, 120, 12 + ((n - 1) Mod spalten) * 112)
            Dim taste As New klingeltaste(x, 70 + ((n - 1) \ spalten) * 34, startbyte(n), Me)
            taste.myname = set_string(387, "Klingeltaste Nr. ") & n
            klingeltasten.Add(taste)
        Next
        Panel1.Visible = anzahl > 0
        l_pes.Visible = Panel1.Visible
        Panel1.Height = 86 + ((anzahl + spalten - 1) \ spalten) * 34
        Panel1.Invalidate()
    End Sub

    ''' <summary>
    ''' The housing: speaker slots, the camera of the video stations, and a name plate beside each
    ''' button (the buttons themselves are transparent).
    ''' </summary>
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        Dim g As Graphics = e.Graphics
        g.Clear(Color.Silver)
        g.DrawRectangle(Pens.Gray, 0, 0, Panel1.Width - 1, Panel1.Height - 1)
        For i As Integer = 0 To 4
            g.DrawLine(Pens.DimGray, 55, 10 + i * 6, 105, 10 + i * 6)
        Next
        If mitkamera Then
            g.FillEllipse(Brushes.Black, 70, 42, 20, 20)
        End If
        For Each taste As klingeltaste In klingeltasten
            Dim schild As Rectangle
            If spalten = 1 Then
                schild = New Rectangle(16, taste.Top, 96, taste.Height)
            ElseIf taste.Left < Panel1.Width \ 2 Then
                schild = New Rectangle(taste.Right + 6, taste.Top, 34, taste.Height)
            Else
                schild = New Rectangle(taste.Left - 40, taste.Top, 34, taste.Height)
            End If
            g.FillRectangle(Brushes.White, schild)
            g.DrawRectangle(Pens.Gray, schild)
            g.FillEllipse(Brushes.DarkGray, taste.Bounds)
            g.DrawEllipse(Pens.DimGray, taste.Bounds)
        Next
    End Sub

    Private Sub cbox_tasten_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_tasten.SelectedIndexChanged
        If Not geladen Then Exit Sub
        tasten_gewaehlt()
        tasten_setzen()
    End Sub

    Private Sub cbox_as_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_as.SelectedIndexChanged
        If geladen Then geraet.o_stoarage.set_bits(0, 0, 6, Dec2Bin(cbox_as.SelectedIndex), 7)
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        geraet.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        geraet.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub dialog_aussenstation_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        geraet.is_visible = False
    End Sub

    Private Sub b_progmod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_progmod.Click
        If Not form_main.SP_Bus.IsOpen Then
            MessageBox.Show(set_string(799, "Funktion nur im Online Modus möglich!"))
            Exit Sub
        End If
        progmod = Not progmod
        If progmod Then
            b_progmod.Text = set_string(804, "Programmiermodus aus")
            SerialPort_senden(" 5041")
        Else
            b_progmod.Text = set_string(713, "Programmiermodus an")
            SerialPort_senden(" 5040")
        End If
    End Sub

    Private Sub dialog_aussenstation_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave, MyBase.FormClosing
        ' Leaving or closing with programming mode on switches it off through the click handler.
        If form_main.SP_Bus.IsOpen And progmod Then
            b_progmod_Click(sender, e)
        End If
    End Sub

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub
End Class
