''' <summary>
''' Turns an existing obdavio_device into an IVH model: the constructor copies the old device's
''' fields, then sets its name, class, storage length and icon according to myType. show_me opens a
''' dialog_ivh3222 window, standard loads the default storage image from a fixed .eep file, and
''' sn_aendern flags the storage as changed.
''' </summary>
<Serializable()> Public Class IvhDevice
    Inherits obdavio_device
    Public myType As Short = 0
    Public Sub New(ByVal olddevice As obdavio_device, Optional ByVal type As Short = 0)
        myType = type
        Me.hersteller = 1
        olddevice.copyfields(Me)
        Me.s_version = olddevice.version

        ' A myType other than 0 or 1 leaves s_name as copyfields set it.
        Select Case myType
            Case 0
                Me.s_name = "IVH3222:"
            Case 1
                Me.s_name = "IVH4222:"
        End Select
        Me.s_class = "0"
        Me.o_stoarage.lenght1 = 32
        With Me
            .i_treenode = 0
            .o_stoarage.sides = 0
            .icon = 8
        End With
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_ivh3222
        fenster.myowner = Me
        set_mdi_client(fenster)
        ' Without a selected storage the data must first load from the device; if that fails, the
        ' window is disposed and False is returned.
        If Not Me.o_stoarage.selected AndAlso Not Me.o_stoarage.load_from_device Then
            fenster.Dispose()
            Return False
        End If
        fenster.Show()
        ' myfenster is set only after the window was shown successfully.
        myfenster = fenster
        Return True
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\IVH3222\ivh3222.eep", _
        "leer", "leer", "leer", "leer", "leer", _
        "leer", "leer", "leer", "leer")
        ' Both models share the IVH3222 image; only IVH4222 then writes &H40 through set_byte(0,
        ' 19, ...).
        If myType = 1 Then
            o_stoarage.set_byte(0, 19, &H40, False)
        End If
    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        ' sn_neu is not used; the flag is set only when storage is selected.
        If o_stoarage.b_selected Then
            o_stoarage.alles_geaendert(False)
        End If
    End Sub
End Class

''' <summary>Model of an IvhDevice (IvhDevice.myType).</summary>
Public Enum EnumIVH3220_3222 As Short
    IVH3222 = 0
    IVH4222 = 1
End Enum
