''' <summary>
''' Replaces an existing bus device with a serializable device variant named by a key count, and
''' opens its editing dialog. The constructor copies the old device's label and fields first, then
''' sets its own class, name and storage length; show_me refuses to open the dialog when storage is
''' neither selected nor loadable from the device.
''' </summary>
<Serializable()> _
Public Class asx1300x
    Inherits obdavio_device

    Public tasten As Int16 = 0
    Public Sub New(ByVal olddevice As obdavio_device, ByVal ltasten As Int16)
        MyBase.New()

        tasten = ltasten
        s_class = "2"
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        ' Counts outside 1 to 6 match no case, so s_name stays as it was after copyfields.
        Select Case tasten
            Case 1
                s_name = "ASX13001:"
            Case 2
                s_name = "ASX13002:"
            Case 3
                s_name = "ASX13003:"
            Case 4
                s_name = "ASX13004:"
            Case 5
                s_name = "ASX13005:"
            Case 6
                s_name = "ASX13006:"
        End Select

        i_treenode = 1
        icon = 2
        o_stoarage.lenght1 = 47
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim mydialog = New dialog_asx1300x
        mydialog.myowner = Me
        set_mdi_client(mydialog)
        If o_stoarage.selected <> True AndAlso Not o_stoarage.load_from_device Then
            mydialog.Dispose()
            Return False
        End If
        mydialog.Show()
        myfenster = mydialog
        Return True
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\PAK\pak.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    Public myklingeltastenbezeichnungen As New Collection

End Class
