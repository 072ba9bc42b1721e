''' <summary>
''' Wraps an existing obdavio_device as this device type, copying its fields and fixing its class,
''' maker, icon and a storage length of 128. show_me opens the dialog only if storage is already
''' selected or loads from the device, and standard sets the key count from the name before loading
''' default storage.
''' </summary>
<Serializable()>
Public Class BelsavexAsDevice
    Inherits obdavio_device
    Public tasten As Short = 0
    Public myklingeltastenbezeichnungen As New Collection
    Public DeviceType As Integer 'verschiedene Typen:siehe BELSAVEX_create_device
    Sub New(ByVal olddevice As obdavio_device, ByVal l_name As String, ByVal l_typ As Short)
        s_class = "2"
        hersteller = 2 'Hersteller
        Me.s_label = olddevice.s_label
        olddevice.copyfields(Me)
        ' A colon is appended, so "AS" becomes "AS:".
        s_name = l_name + ":"
        i_treenode = 1
        DeviceType = l_typ
        Me.icon = 14
        Me.o_stoarage.lenght1 = 128
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim d As New dialog_belsavex_as
        d.myowner = Me
        set_mdi_client(d)

        If o_stoarage.selected = False Then
            ' On a failed load the dialog is disposed and myfenster is left unchanged.
            If o_stoarage.load_from_device() = False Then
                d.Dispose()
                Return False
            End If
        End If
        d.Show()
        myfenster = d
        Return True
    End Function

    Public Overrides Sub standard()
        ' A name such as "AS 2-8" gives 2 keys; any other name gives 1.
        If Me.s_name.Contains("28") Or Me.s_name.Contains("2-8") Then
            Me.tasten = 2
        Else
            Me.tasten = 1
        End If
        Me.o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\BELSAVEX_AS\belsavex_as.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        'Jetzt den Klingeltasteneinsatz Version 2 anpassen
        If Me.tasten = 2 Then
            Me.o_stoarage.set_byte(0, "7", 1, False)
        End If
        ' Cell "7" of row 0 is locked for both key counts, after any change made for 2 keys.
        Me.o_stoarage.set_cell_unchangeable(0, "7")
    End Sub
End Class
