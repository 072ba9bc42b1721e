''' <summary>
''' Turns an existing device into a class "6" device by copying its fields, appending a colon to the
''' given name and setting its storage and icon. show_me opens a dialog_bre window only when the
''' storage is already selected or loading from the device succeeds.
''' </summary>
<Serializable()> Public Class BreDevice : Inherits obdavio_device

    Public Sub New(ByVal olddevice As obdavio_device,ByVal l_name As String)
        s_class = "6"
        s_label=olddevice.s_label
        olddevice.copyfields(Me)

        s_name = l_name & ":"
        i_treenode = 2
        
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 64
        ' A name beginning with "TK" gets icon 16, any other name gets icon 4, and both set
        ' hersteller to 3.
        If s_name.StartsWith("TK") Then
            icon = 16
            hersteller = 3
            Exit Sub
        End If
        icon = 4
        hersteller = 3
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim dia As New dialog_bre
        dia.myowner = Me
        set_mdi_client(dia)

        ' When neither check passes, the dialog is disposed and False is returned, so myfenster
        ' keeps its old value.
        If Not o_stoarage.selected AndAlso Not o_stoarage.load_from_device Then dia.Dispose() : Return False
        dia.Show()
        myfenster = dia
        Return True
    End Function
    Public Overrides Sub standard()
        o_stoarage.load_standard(System.Windows.Forms.Application.StartupPath & "\OBDAVIO Geraete\BRE\BRE2.eep","leer","leer","leer","leer","leer","leer","leer","leer","leer")
    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        ' The storage is marked as changed only while b_selected is set.
        If Me.o_stoarage.b_selected Then o_stoarage.alles_geaendert(False)
    End Sub
End Class
