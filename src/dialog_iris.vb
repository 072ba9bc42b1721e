''' <summary>
''' Window of the IRIS outdoor stations CAE1001-1003 (audio) and CAE2001-2003 (video): the TCU3
''' window for this owner, with the station's picture and its camera preset window.
''' </summary>
Public Class dialog_iris
    Inherits dialog_tcu3

    Public Shadows myowner As iris

    Protected Overrides ReadOnly Property station As obdavio_device
        Get
            Return myowner
        End Get
    End Property

    ''' <summary>A station read from the bus does not tell its modules (no children are built then).</summary>
    Protected Overrides ReadOnly Property ausgelesen As Boolean
        Get
            Return False
        End Get
    End Property

    Protected Overrides Sub module_festlegen(ByVal anzahl As Short)
        myowner.childs_anzahl_festlegen(anzahl)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub dialog_iris_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        b_preset.Text = set_string(2403, "Kamera / Preset")
        ' CAE2xxx are the video stations; the picture also shows the number of bell buttons.
        Dim art As String = If(myowner.s_name.StartsWith("CAE2"), "Video", "Audio")
        PictureBox1.Image = My.Resources.ResourceManager.GetObject("Iris_" & art & "_EV1_" & myowner.tasten & "T_1a")
    End Sub

    Private Sub b_preset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles b_preset.Click
        Using preset As New dialog_iris_preset With {.myowner = myowner}
            preset.ShowDialog(Me)
        End Using
    End Sub
End Class
