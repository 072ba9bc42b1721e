''' <summary>
''' Tallies the devices reported during a device search and shows the counts on three labels.
''' increment_new and increment_all ignore serial numbers already in snList; otherwise they switch
''' to the UI thread when needed and call a setLabel method to raise a counter. A new device also
''' raises the total. The Shown handler zeroes the counters and empties the list.
''' </summary>
Public Class dialog_search_device
    ''' <summary>
    ''' These counters are Shared, so they carry across dialog instances until the Shown handler
    ''' resets them.
    ''' </summary>
    Private Shared allnewdevice As Integer
    Private Shared alldevice As Integer
    Private Shared allhidedevice As Integer
    Private snList As New List(Of Integer)
    Public Sub increment_new(ByVal sn As Integer)
        If snList.Contains(sn) = False Then
            snList.Add(sn)
            If l_new.InvokeRequired Then
                Dim d As New label_set(AddressOf setLabelNew)
                ' Invoke blocks the calling thread until the label update has run on the UI
                ' thread.
                Me.Invoke(d)
            Else
                setLabelNew()
            End If
        End If
    End Sub

    Public Sub increment_all(ByVal sn As Integer)
        ' The same snList is checked here as in increment_new, so a serial already counted as new
        ' is not counted again.
        If snList.Contains(sn) = False Then
            snList.Add(sn)
            If l_all.InvokeRequired Then
                Dim d As New label_set(AddressOf setLabelAll)
                Me.Invoke(d)
            Else
                setLabelAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' There is no duplicate check here, so every call raises the hidden count.
    ''' </summary>
    Public Sub increment_hide()
        If l_hide.InvokeRequired Then
            Dim d As New label_set(AddressOf setLabelHide)
            Me.Invoke(d)
        Else
            setLabelHide()
        End If
    End Sub

    Private Sub dialog_search_device_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        alldevice = 0
        allnewdevice = 0
        allhidedevice = 0
        l_all.Text = alldevice
        l_new.Text = allnewdevice
        l_hide.Text = allhidedevice
        snList.Clear()
        Button1.Focus()
    End Sub

    Public Sub setLabelAll()
        alldevice = alldevice + 1
        l_all.Text = alldevice
    End Sub

    Public Sub setLabelHide()
        allhidedevice = allhidedevice + 1
        l_hide.Text = allhidedevice
    End Sub

    Public Sub setLabelNew()
        ' After one new device and one other device, l_all shows 2 and l_new shows 1.
        alldevice = alldevice + 1
        l_all.Text = alldevice

        allnewdevice = allnewdevice + 1
        l_new.Text = allnewdevice
    End Sub

    Private Sub dialog_search_device_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = set_string(1549, "Gerätesuche läuft...")
        l_gefGer.Text = set_string(1550, "Gefundene Geräte")
        l_gesamt.Text = set_string(1551, "Gesamt:")
        l_neu.Text = set_string(1552, "Neu:")
        l_ausg.Text = set_string(1613, "ausgeblendet:")
    End Sub

    Delegate Sub label_set()

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
