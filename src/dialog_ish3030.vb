Option Compare Text

''' <summary>
''' ISH3030 family (Ish3030Device.modell 0 to 7): ring tones, and teaching a radio sensor through
''' dialog_FunksensorPruefmode, which needs the bus.
''' </summary>
Public Class dialog_ish3030
    Public myowner As Ish3030Device
    Private mypen As New Pen(Brushes.Gray, 1)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub dialog_ish3030_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim oldstatus As Char = myowner.o_stoarage.Status
        myowner.o_stoarage.resistent = True
        cbox_asruf.initish3030()
        cbox_as2ruf.initish3030()
        cbox_intruf.initish3030()
        cbox_ertruf.initish3030()
        innenstation_laden(myowner)
        Testmodus.Text = set_string(2804, "Funksensor anlernen")
        draw_ish3030()
        myowner.o_stoarage.Status = oldstatus
        myowner.o_stoarage.resistent = False
        form_main.UpdateTree(False)
    End Sub

    ''' <summary>The housing with its loudspeaker grille, 90 by 210 units at scale 1.5.</summary>
    Private Sub draw_ish3030()
        Dim f As Single = 1.5
        Panel1.Size = New Size(150, 330)
        Dim g As Graphics = Panel1.CreateGraphics
        g.Clear(BackColor)
        g.FillRectangle(Brushes.White, 0, 0, f * 90, f * 210)
        g.DrawRectangle(mypen, 0, 0, f * 90, f * 210)
        For i As Short = 0 To 4
            For j As Short = 0 To 4
                g.FillEllipse(Brushes.Gray, f * (29 + j * 8), f * (30 + i * 8), f * 3, f * 3)
            Next
        Next
        g.Dispose()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Panel1.Paint
        draw_ish3030()
    End Sub

    Private Sub dialog_ish3030_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    Private Sub Testmodus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Testmodus.Click
        ' As in dialog_asi31000: the bus port is released so that the sensor dialog can open the
        ' same port, and taken back afterwards.
        If form_main.SP_Bus.IsOpen Then
            Dim portname As String = form_main.SP_Bus.PortName
            form_main.offline()
            dialog_FunksensorPruefmode.SP_Testing.PortName = portname
            dialog_FunksensorPruefmode.myowner = Me
            dialog_FunksensorPruefmode.SP_Testing.Open()
            Empfang_starten(dialog_FunksensorPruefmode.SP_Testing)
            Dim ergebnis As DialogResult = dialog_FunksensorPruefmode.ShowDialog(Me)
            System.Threading.Thread.Sleep(100)
            Do Until dialog_FunksensorPruefmode.SP_Testing.IsOpen = False
                Try
                    dialog_FunksensorPruefmode.SP_Testing.Close()
                Catch ex As Exception
                    System.Threading.Thread.Sleep(50)
                End Try
            Loop
            System.Threading.Thread.Sleep(600)
            For i = 0 To 20
                System.Threading.Thread.Sleep(100)
                form_main.online(True)
                If form_main.SP_Bus.IsOpen Then Exit For
            Next
            ' Where the device keeps the learned sensor is not known, so its protocol is shown.
            If ergebnis = DialogResult.OK Then l_funksensor.Text = set_string(2805, "Funksensor:") & " " & dialog_FunksensorPruefmode.funkfingerprotokoll
        Else
            MessageBox.Show(set_string(1326, "Diese Funktion ist nur im Online-Modus möglich"))
        End If
    End Sub
End Class
