Option Compare Text

''' <summary>
''' One step of an FVU1401 camera order: the step number and the camera inputs by name (master
''' and up to 15 slaves, four inputs each, named on the first tab). The chosen input number is the
''' byte at side/address of the FVU1401's image; the last entry is an empty step (FF).
''' </summary>
Public Class CameraSelector
    Inherits System.Windows.Forms.UserControl
    Implements Itcs_Control

    Friend WithEvents l_position As New Label
    Friend WithEvents cb_kamera As New ComboBox
    Private myowner As FvuUnit
    Private myaddress, myside As Integer
    Private isloaded As Boolean = False

    Public Sub New()
        Size = New Size(320, 40)
        l_position.SetBounds(0, 6, 40, 20)
        cb_kamera.SetBounds(45, 3, 260, 21)
        cb_kamera.DropDownStyle = ComboBoxStyle.DropDownList
        Controls.Add(l_position)
        Controls.Add(cb_kamera)
    End Sub

    ''' <summary>Position 9999 is the fallback channel, which has no step number.</summary>
    Public Sub Setup(ByVal position As Integer, ByVal owner As FvuUnit, ByVal address As Integer, ByVal side As Integer)
        myowner = owner
        myaddress = address
        myside = side
        l_position.Text = If(position = 9999, "", position & ".")
        reset()
    End Sub

    ''' <summary>Takes over the camera names as they are now and selects the stored input.</summary>
    Public Sub reset()
        isloaded = False
        cb_kamera.BeginUpdate()
        cb_kamera.Items.Clear()
        For i As Integer = 0 To 63
            cb_kamera.Items.Add(If(myowner.kameranames(i, 1), ""))
        Next
        cb_kamera.Items.Add(set_string(2404, "keine Kamera"))
        cb_kamera.SelectedIndex = Math.Min(CInt(myowner.o_stoarage.get_byte(myside, myaddress)), 64)
        cb_kamera.EndUpdate()
        isloaded = True
    End Sub

    Private Sub cb_kamera_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_kamera.SelectedIndexChanged
        If isloaded Then
            myowner.o_stoarage.set_byte(myside, myaddress, If(cb_kamera.SelectedIndex = 64, &HFF, cb_kamera.SelectedIndex), True)
        End If
    End Sub

    Public Function printMe() As String Implements Itcs_Control.printMe
        Return If(Tag Is Nothing, l_position.Text, Tag.ToString & ":") & " " & cb_kamera.Text
    End Function
End Class
