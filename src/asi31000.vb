''' <summary>
''' ASI31000 bell-key matrix of an AMI11110. It shares the AMI11110's storage; adressen holds,
''' for each of its 32 keys, the page and byte of the key's 16-byte slot there.
''' </summary>
<Serializable()> Public Class asi31000
    Inherits obdavio_erweiterung

    Public adressen(31, 1) As Short

    Public Sub New(ByVal l_myowner As obdavio_device, ByVal l_sn As String)
        MyBase.New(l_myowner)
        s_serialnumber = l_sn
        o_stoarage = myowner.o_stoarage
        s_name = "ASI31000:"
        haseeprom = True
        hersteller = 1
        i_treenode = 1
        icon = 2
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_asi31000
        fenster.myowner = Me
        set_mdi_client(fenster)
        fenster.Show()
        myfenster = fenster
        Return True
    End Function
End Class
