' Wraps an existing device as an outdoor station that edits a storage image and owns a list of
' tcke3 children. The constructor copies the old device's fields and sizes the storage. show_me
' makes sure the storage holds data before it opens the dialog, and it keeps that window in
' myfenster so EnterDsgvoMode can close it later.
Imports System.Threading.Thread
Imports System.ComponentModel
Imports System.Net.Sockets
Imports System.Management
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports Microsoft.Win32

<Serializable()>
Public Class Tcu4OutdoorStation
    Inherits obdavio_device
    Implements Itcs_OutdoorStation
    Implements Itcs_dsgvo
    Public tasten As Short = 0
    Public video As Boolean = False
    Public myklingeltastenbezeichnungen As New Collection
    Public isami As Boolean
    Public ausgelesen As Boolean
    Public Sub New(ByVal olddevice As obdavio_device, ByVal l_ausgelesen As Boolean)
        MyBase.New()
        s_class = "2"
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        s_name = "ASI12000:"

        icon = 2
        Me.ausgelesen = l_ausgelesen
        i_treenode = 1 'hier wichtig notwendig für automatisches Einlesen, neben childs_anzahl_feslegen
        o_stoarage.lenght1 = 128
        o_stoarage.lenght2 = 192
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim df As New dialog_tcu4
        df.myowner = Me
        set_mdi_client(df)
        ' If the storage is not selected, it is read from the device. When that read fails, the
        ' dialog is disposed and False is returned, so no window opens.
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device Then
                df.Dispose()
                Return False
            End If
        End If
        df.Show()
        myfenster = df

        Return True
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\TCU4\TCU4.eep", Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCKE3.eep", Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCKE3.eep", Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCKE3.eep", Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCKE3.eep", Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCKE3.eep", Application.StartupPath & "\OBDAVIO Geraete\TCU3\TCKE3.eep", "leer", "leer", "leer")
    End Sub
    Sub childs_anzahl_festlegen(ByVal anzahl As Short)

        ' Collection is 1-based, so childs.Count indexes the last item. Shrinking from 5 to 3
        ' removes items 5 and then 4.
        While (anzahl < childs.Count)
            childs.Remove(childs.Count)
        End While

        While (anzahl > childs.Count)

            ' Each new child gets the next 1-based position, so with 2 children present the new
            ' one is numbered 3.
            Dim j As Short = CShort(1 + childs.Count)
            Dim dummy_objekt As tcke3 = New tcke3(Me, j)
            childs.Add(dummy_objekt)

        End While
        o_stoarage.sides = anzahl
    End Sub
    ReadOnly Property AS_Address() As Integer Implements Itcs_OutdoorStation.AS_Address
        Get
            ' If the storage is not selected, the getter returns 0, the Integer default.
            If Me.o_stoarage.b_selected Then
                AS_Address = Modul_OBDAVIO.Bin2Dec(Me.o_stoarage.get_bits(0, "0", 6, 7))
            End If
        End Get
    End Property
    Public Sub dsgvoOff() Implements Itcs_dsgvo.dsgvoOff

    End Sub

    Public Sub EnterDsgvoMode() Implements Itcs_dsgvo.EnterDsgvoMode
        ' The bit is set only when it is clear, so repeated calls leave an open window untouched.
        If o_stoarage.get_bit(0, CStr(4), 5) = False Then
            o_stoarage.set_bit(0, CStr(4), 5, True)
            If Me.is_visible Then myfenster.Close()
        End If
    End Sub
End Class
