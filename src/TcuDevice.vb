''' <summary>
''' Models an outdoor station device with its own storage and a variable number of tcke3 expansion
''' sides. The constructor builds it from an existing obdavio_device and picks its type string and
''' icon from My.Settings.version. show_me opens dialog_tcu3 once storage data is present, and
''' standard loads the default images. childs_anzahl_festlegen keeps the child list and
''' o_stoarage.sides in step, while AS_Address and EnterDsgvoMode read and write bits of that same
''' storage.
''' </summary>
<Serializable()>
Public Class TcuDevice
    Inherits ami_modul
    Implements Itcs_OutdoorStation, Itcs_dsgvo

#Region "Variablen"
    Public tasten As Int16 = 0
    Public video As Boolean = False 'true wenn besitzt
    Public myklingeltastenbezeichnungen As New Collection
    Public ausgelesen As Boolean
    Public isami As Boolean
#End Region

#Region "Konstruktoren"

    Public Sub New(ByVal olddevice As obdavio_device, l_ausgelesen As Boolean, Optional ByVal l_isami As Boolean = False)
        MyBase.New()
        s_class = "2"
        s_label = olddevice.s_label
        ' Fields assigned after copyfields take precedence over anything it copied.
        olddevice.copyfields(Me)
        isami = l_isami
        If My.Settings.version = 2 Then
            s_name = "TKEBMA216:"
            icon = 14
        Else
            If l_isami Then
                s_name = "AMI11100:"
                mybild = My.Resources.AMI11100
            Else
                s_name = "ASI11000:"
            End If

            icon = 2
        End If
        hersteller = 3
        i_treenode = 1
        o_stoarage.lenght1 = 128
        ' 192 matches the highest key offset used by dialog_tcke3, 186, plus the six bytes written
        ' per key, which covers bytes 0 to 191.
        o_stoarage.lenght2 = 192
        ausgelesen = l_ausgelesen
    End Sub

#End Region

#Region "Funktionen"

    Public Overrides Function show_me() As Boolean
        Dim mydialog As New dialog_tcu3
        mydialog.myowner = Me
        set_mdi_client(mydialog)
        If Not o_stoarage.selected Then
            ' Reads from the device only when no data is selected yet; on failure the dialog is
            ' disposed before being shown and False is returned, so myfenster keeps its old value.
            If Not o_stoarage.load_from_device() Then
                mydialog.Dispose()
                Return False
            End If
        End If
        mydialog.Show()
        myfenster = mydialog
        Return True
    End Function

    Public Overrides Sub standard()
        'Tcu3:TCU3.eep;TCKE3.eep

        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCU3.eep",
                                 Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCKE3.eep",
                                 Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCKE3.eep",
                                 Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCKE3.eep",
                                 Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCKE3.eep",
                                 Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCKE3.eep",
                                 Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCKE3.eep",
                                 "leer",
                                 "leer",
                                 "leer")
    End Sub

    Public Sub childs_anzahl_festlegen(anzahl As Int16)
        ' Removes the item at index Count until the count equals anzahl, or adds tcke3 children
        ' numbered Count + 1 onward; going from 1 child to anzahl 3 adds sides 2 and 3.
        While anzahl < childs.Count
            childs.Remove(childs.Count)
        End While
        While anzahl > childs.Count
            Dim newside As Int16 = 1 + childs.Count
            Dim mytcke As New tcke3(Me, newside)
            childs.Add(mytcke)
        End While
        o_stoarage.sides = anzahl

    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property AS_Address As Integer Implements Itcs_OutdoorStation.AS_Address
        Get
            If o_stoarage.b_selected Then
                Return Modul_OBDAVIO.Bin2Dec(o_stoarage.get_bits(0, "0", 6, 7))
            End If
            ' Return Nothing on an Integer yields 0 when no storage data is selected.
            Return Nothing
        End Get
    End Property

    Public Sub dsgvoOff() Implements Itcs_dsgvo.dsgvoOff
        ' Muss hier nichts machen
    End Sub
    Public Sub EnterDsgvoMode() Implements Itcs_dsgvo.EnterDsgvoMode
        ' Acts only while the bit is clear, so repeated calls do nothing; an open window is closed
        ' after the bit is set.
        If Not o_stoarage.get_bit(0, "4", 5) Then
            o_stoarage.set_bit(0, "4", 5, True)
            If is_visible Then
                myfenster.Close()
            End If
        End If

    End Sub

#End Region

End Class
