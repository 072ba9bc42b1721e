' Models an outdoor station device whose button count comes from its model label. The constructor
' takes over an older device's fields, standard loads default storage images and then writes the
' button count, and show_me opens the editing dialog, first loading storage from the device when
' none is selected. Child tcke3 modules are added or removed to match a requested count, and the
' station address is read from storage bits. Entering privacy mode sets a storage bit and closes
' any open window. Option Compare Text makes the model comparisons below case-insensitive.
Option Compare Text

<Serializable()> Public Class iris
    Inherits obdavio_device
    Implements Itcs_OutdoorStation
    Implements Itcs_dsgvo

    Public tasten As Short = 0
    Public myklingeltastenbezeichnungen As New Collection
    Public Sub New(olddevice As obdavio_device, bezeichnung As String)
        s_class = "2"
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        s_name = bezeichnung & ":"

        ' Labels other than the six listed leave tasten at 0; for example, "CAE2003" gives 3.
        Select Case bezeichnung
            Case "CAE1001", "CAE2001"
                tasten = 1
            Case "CAE1002", "CAE2002"
                tasten = 2
            Case "CAE1003", "CAE2003"
                tasten = 3
        End Select

        icon = 2
        hersteller = 3
        i_treenode = 1
        o_stoarage.lenght1 = 256
    End Sub
    Public Overrides Function show_me() As Boolean
        Dim myform As New dialog_iris With {.myowner = Me}
        set_mdi_client(myform)
        If Not o_stoarage.selected Then
            ' If loading fails, the dialog is disposed without being shown and False is returned.
            If Not o_stoarage.load_from_device() Then
                myform.Dispose()
                Return False
            End If
        End If
        myform.Show()
        myfenster = myform
        Return True
    End Function
    Public Overrides Sub standard()

        ' Pages 1 to 6 are the TCKE3 modules that childs_anzahl_festlegen adds, as for TcuDevice.
        Dim tcke3_eep As String = Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCKE3.eep"
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\Carus\IRIS\iris.eep", tcke3_eep, tcke3_eep, tcke3_eep, tcke3_eep, tcke3_eep, tcke3_eep, "leer", "leer", "leer")

        ' Stores the button count minus one, so CAE2003 writes 2 to byte 7 of page 0.
        o_stoarage.set_byte(0, 7, tasten - 1, False)
    End Sub
    Public Sub childs_anzahl_festlegen(ByVal anzahl As Short)
        ' Removes items from the end of the 1-based Collection until the count fits. Each new
        ' module gets the next position, so with 2 existing modules the new tcke3 is numbered 3.
        While anzahl < childs.Count
            childs.Remove(childs.Count)
        End While
        While anzahl > childs.Count
            Dim tcke As New tcke3(Me, 1 + childs.Count)
            childs.Add(tcke)
        End While
        o_stoarage.sides = anzahl
    End Sub
    Public ReadOnly Property AS_Address As Integer Implements Itcs_OutdoorStation.AS_Address
        Get
            ' When storage is not selected, the getter falls through and returns Integer's default
            ' of 0.
            If o_stoarage.b_selected Then
                Return Modul_OBDAVIO.Bin2Dec(o_stoarage.get_bits(0, "0", 6, 7))
            End If
        End Get
    End Property

    Public Sub dsgvoOff() Implements Itcs_dsgvo.dsgvoOff

    End Sub

    Public Sub EnterDsgvoMode() Implements Itcs_dsgvo.EnterDsgvoMode
        ' Acts only if the bit is not yet set, so repeated calls do nothing.
        If Not o_stoarage.get_bit(0, 4, 5) Then
            o_stoarage.set_bit(0, 4, 5, True)
            If is_visible Then
                myfenster.Close()
            End If
        End If
    End Sub
End Class
