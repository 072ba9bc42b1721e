''' <summary>
''' Holds a pet2 extension's layout data: button count, button units and a grid of ring-button
''' addresses that dialog_pet2 decodes into storage side and byte. It shares the owning device's
''' storage, and show_me opens that dialog bound to this object.
''' </summary>
<Serializable()> _
Public Class pet2
    Inherits obdavio_erweiterung


    Public ringButtonAddresses(4, 20) As Integer
    Public buttons As Integer = 0
    Public buttonUnits As Integer = 8
    Public assemblyType As Integer
    Public Sub New(ByVal l_myowner As obdavio_device, ByVal mySN As String)
        MyBase.New(l_myowner)
        noNumber = True
        Me.s_name = "AEA:" & mySN
        s_serialnumber = mySN
        o_stoarage = myowner.o_stoarage
    End Sub
    Public Overrides Function show_me() As Boolean
        Dim my_dialog As New CymeLin.dialog_pet2
        my_dialog.myowner = Me
        set_mdi_client(my_dialog)
        my_dialog.Show()
        myfenster = my_dialog
        Return True


    End Function
End Class
