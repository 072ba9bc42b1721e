Option Compare Text

''' <summary>
''' Window of a TCU3 outdoor station (ASI11000, TKEBMA216, AMI11100, ASI11010): the number of its
''' TCKE3 (ASI21000) bell-button modules and the button test mode. The buttons themselves are
''' edited in the modules' windows (dialog_tcke3). dialog_tcu4 and dialog_iris build on this window.
''' </summary>
Public Class dialog_tcu3

    Public myowner As TcuDevice
    Dim isloaded As Boolean = False

    ''' <summary>The station shown; the windows built on this one return their own owner.</summary>
    Protected Overridable ReadOnly Property station As obdavio_device
        Get
            Return myowner
        End Get
    End Property

    ''' <summary>True when the station was read from the bus, which tells its module count itself.</summary>
    Protected Overridable ReadOnly Property ausgelesen As Boolean
        Get
            Return myowner.ausgelesen
        End Get
    End Property

    Protected Overridable Sub module_festlegen(ByVal anzahl As Short)
        myowner.childs_anzahl_festlegen(anzahl)
    End Sub

    Public Sub New()
        ' Dieser Aufruf ist für den Designer notwendig.
        InitializeComponent()
    End Sub

    Private Sub dialog_tcu3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = set_string(761, "Bezeichnung: ")
        Label2.Text = set_string(717, "Bemerkung: ")
        l_module.Text = set_string(2402, "Anzahl Erweiterungsmodule (ASI21000)")
        cbox_module.Tag = l_module.Text
        Testmodus.Text = set_string(857, "Tastenprüfmodus starten")
        Label9.Text = set_string(943, "ermöglicht die Bestimmung: an welchen Klemmpunkten ist die Klingeltaste angeschlossen?")
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(station.sw_version) Then
            l_software.Text = set_string(1298, "nicht ausgelesen")
            l_hardware.Text = ""
        Else
            l_software.Text = "Software: " & station.sw_version
            l_hardware.Text = "Hardware: " & station.hw_version
        End If
        tb_bezeichnung.Text = station.bezeichung
        tb_bemerkung.Text = station.bemerkung

        For i As Integer = 0 To 6
            cbox_module.Items.Add(i)
        Next
        cbox_module.SelectedIndex = station.childs.Count
        cbox_module.Enabled = Not ausgelesen
        isloaded = True
    End Sub

    Private Sub dialog_tcu3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        station.is_visible = False
    End Sub

    Private Sub tb_bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_bemerkung.TextChanged
        station.bemerkung = tb_bemerkung.Text
    End Sub

    Private Sub tb_bezeichnung_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_bezeichnung.Leave
        station.bezeichung = tb_bezeichnung.Text
        form_main.UpdateTree(False)
    End Sub

    Private Sub cbox_module_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_module.SelectedIndexChanged
        If Not isloaded Then Exit Sub
        module_festlegen(cbox_module.SelectedIndex)
        form_main.UpdateTree(False)
    End Sub

    ''' <summary>
    ''' Only possible online. The bus port is released first, because the test dialog opens the
    ''' same port name itself; afterwards the program goes online again.
    ''' </summary>
    Public Sub testmodus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Testmodus.Click
        If Not form_main.SP_Bus.IsOpen Then
            MessageBox.Show(set_string(1053, "Der Tastenprüfmodus ist nur im Online-Modus möglich"))
            Exit Sub
        End If
        Dim portname As String = form_main.SP_Bus.PortName
        form_main.offline()
        Dim pruefmodus As New dialog_tastenpruefmodus
        pruefmodus.myowner = station
        pruefmodus.SP_Testing.PortName = portname
        pruefmodus.SP_Testing.Open()
        Empfang_starten(pruefmodus.SP_Testing)
        Dim ergebnis As DialogResult = pruefmodus.ShowDialog(Me)
        pruefmodus.SP_Testing.Close()
        System.Threading.Thread.Sleep(600)
        form_main.online(True)
        If ergebnis = DialogResult.OK Then
            ShowTastenDialog(pruefmodus.tastenprotokoll)
        End If
    End Sub

    ''' <summary>
    ''' Opens the editor of the pressed button. The protocol is the station's serial (5 hex
    ''' digits) and the button index (2 hex digits) counted over all modules, 32 a module: index
    ''' 37 is module 2, row 1, column F.
    ''' </summary>
    Public Sub ShowTastenDialog(ByVal tastenprotokoll As String)
        If CInt("&h" & tastenprotokoll.Substring(0, 5)) <> CInt(station.serialnumber) Then Exit Sub
        Dim index As Integer = CInt("&h" & tastenprotokoll.Substring(5, 2))
        Dim modul As Integer = index \ 32 + 1
        If modul > station.childs.Count Then
            MessageBox.Show(set_string(1054, "Bitte Gerät zunächst erneut auslesen"), set_string(1055, "Taste nicht vorhanden"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim child As tcke3 = station.childs(modul)
        child.display(station.myprojekt)
        Dim taste As klingeltaste_tcu = CType(child.myfenster, dialog_tcke3).klingeltasten(CStr((index Mod 32) \ 8) & CStr(index Mod 8))
        taste.opendialog()
    End Sub

    ''' <summary>
    ''' Bell button of a 4 x 8 matrix (row i, column j), drawn at the window's scale f. Base of
    ''' the buttons of dialog_tcke3 and dialog_asi31000, which place it and set its storage.
    ''' </summary>
    Public Class klingeltaste_tcu
        Inherits klingeltaste

        Public i, j As Int16
        Public f As Single
        Public mygraphics As Graphics

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>Each kind of button (TCKE3, ASI31000) opens its own editor.</summary>
        Public Overridable Sub opendialog()
        End Sub

        Protected Sub myClick(ByVal sender As Object, ByVal e As System.EventArgs)
            opendialog()
        End Sub

        ''' <summary>The selected button is drawn yellow until its editor closes.</summary>
        Protected Overridable Sub drawme(ByVal sender As Object, ByVal e As PaintEventArgs)
            e.Graphics.FillEllipse(If(isclicked, Brushes.Yellow, Brushes.DarkGray), 0, 0, f * 14, f * 14)
            e.Graphics.FillPie(Brushes.Gray, 0, 0, f * 14, f * 14, -45, 200)
        End Sub
    End Class

End Class
