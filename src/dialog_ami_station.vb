Option Compare Text

''' <summary>
''' Window of an AMI station: its spalten x zeilen grid with one icon per AMI module placed at the
''' station's AS address. (Nothing in the program creates an ami_station yet.)
''' </summary>
Public Class dialog_ami_station

    Public myowner As ami_station
    Private Const raster As Integer = 40

    Private Sub dialog_ami_station_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Panel1.Size = New Size(myowner.spalten * raster + 1, myowner.zeilen * raster + 1)
        ' The icons were made for the window the station had when it built them.
        For Each icon As amimodulicon In myowner.mymodule
            icon.BackgroundImage = icon.myamimodul.mybild
            Panel1.Controls.Add(icon)
        Next
    End Sub

    Private Sub dialog_ami_station_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myowner.is_visible = False
    End Sub

    ' The station keeps its icons for the next window; taken off here, they are not disposed with this one.
    Private Sub dialog_ami_station_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Panel1.Controls.Clear()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        For x As Integer = 0 To myowner.spalten
            e.Graphics.DrawLine(Pens.Gray, x * raster, 0, x * raster, myowner.zeilen * raster)
        Next
        For y As Integer = 0 To myowner.zeilen
            e.Graphics.DrawLine(Pens.Gray, 0, y * raster, myowner.spalten * raster, y * raster)
        Next
    End Sub

    ''' <summary>A module at grid place i, j (counted from 1); its name is the tooltip.</summary>
    Public Class amimodulicon
        Inherits Panel
        Public myamimodul As ami_modul
        Public i, j As Integer
        Private toolTip1 As New ToolTip

        Public Sub New(ByVal l_name As String, ByVal x As Integer, ByVal y As Integer, ByVal size As Integer, ByVal window As dialog_ami_station)
            i = x
            j = y
            SetBounds((x - 1) * size, (y - 1) * size, size, size)
            BackgroundImageLayout = ImageLayout.Zoom
            toolTip1.SetToolTip(Me, l_name)
            window.Panel1.Controls.Add(Me)
        End Sub
    End Class
End Class
