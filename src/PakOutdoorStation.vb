' Wraps an existing obdavio_device, whose fields are copied in, as a PAK station, or as a VPAK
' when the version is 3, which also sets the storage length to 128. show_me loads storage from the
' device when storage is not selected, then derives the button count before showing the dialog and
' keeping it in myfenster. standard loads a default image chosen by version, and AS_Address and
' EnterDsgvoMode read or set bits in block 0.
Imports System.Windows.Forms
<System.Serializable()> _
Public Class PakOutdoorStation
    Inherits obdavio_device
    Implements Itcs_OutdoorStation
    Implements Itcs_dsgvo

    Public tasten As Short = 0 'startwert!!
    Public pakversion As Short = 1
    Public myklingeltastenbezeichnungen As New Collection

    Public Sub New(ByVal olddevice As obdavio_device, Optional ByVal l_version As Short = 1)
        MyBase.New()
        s_class = "2"
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        If l_version = 3 Then
            s_name = "AVC11, VPAK:"
        Else
            s_name = "PAK:"
        End If
        i_treenode = 1
        icon = 2
        pakversion = l_version
        If pakversion = 3 Then
            o_stoarage.lenght1 = 128
        End If
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim newdialog As New dialog_pak


        newdialog.myowner = Me
        set_mdi_client(newdialog)
        If o_stoarage.selected = False Then
            ' If loading fails, the unshown dialog is disposed and False is returned, so no window
            ' is opened.
            If o_stoarage.load_from_device() = False Then newdialog.Dispose() : Return False
        End If
        ' Byte 124 is used only when bytes 126 and 127 hold &HAA and &H55, e.g. byte 124 = 5 gives
        ' tasten = 4.
        If o_stoarage.get_byte(0, 126) = &HAA And o_stoarage.get_byte(0, 127) = &H55 Then
            tasten = o_stoarage.get_byte(0, 124) - 1S
        Else
            ' Without that marker, the fallback count is 2 for version 3 and 7 otherwise.
            If pakversion = 3 Then
                tasten = 2
            Else
                tasten = 7S
            End If
        End If
        newdialog.Show()
        myfenster = newdialog
        Return True
    End Function

    Public Overrides Sub standard()
        If pakversion = 3 Then
            o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\PAK\VPAK.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        Else
            o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\PAK\pak.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")

        End If
    End Sub


    Public ReadOnly Property AS_Address As Integer Implements Itcs_OutdoorStation.AS_Address
        Get
            ' When storage is not selected, the getter ends without Return and yields the Integer
            ' default 0.
            If o_stoarage.b_selected Then
                Return Bin2Dec(o_stoarage.get_bits(0, "0", 6, 7))
            End If
        End Get
    End Property

    Public Sub dsgvoOff() Implements Itcs_dsgvo.dsgvoOff

    End Sub

    Public Sub EnterDsgvoMode() Implements Itcs_dsgvo.EnterDsgvoMode
        ' The bit is set, and any open window closed, only on the first call, so repeated calls
        ' change nothing.
        If Not o_stoarage.get_bit(0, 4, 5) Then
            o_stoarage.set_bit(0, 4, 5, True)
            If is_visible Then
                myfenster.Close()
            End If
        End If

    End Sub
End Class
