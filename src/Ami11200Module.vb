''' <summary>
''' Maps a module's settings onto a storage object: bytes 192–196 of side 0 hold its address, sizes
''' and position, and the address setter also syncs an open dialog. The constructor copies fields
''' from an existing device and sets up the storage. show_me opens the editing dialog and loads from
''' the device first unless storage is already selected. standard loads a default image and writes
''' serial-derived bytes 24–27.
''' </summary>
<Serializable()> Public Class Ami11200Module
    Inherits ami_modul

    Public Overrides Property as_address() As Byte
        Get
            Return Me.o_stoarage.get_byte(0, 192)
        End Get
        Set(ByVal value As Byte)
            Me.o_stoarage.set_byte(0, 192, value, True)
            ' With a dialog open, the new address becomes the combo box index; otherwise byte 1
            ' receives a copy of it.
            If Not Me.myfenster Is Nothing Then
                DirectCast(Me.myfenster, dialog_ami11200).cbox_as.SelectedIndex = value
            Else
                Me.o_stoarage.set_byte(0, 1, value, True)
            End If
        End Set
    End Property

    Public Overrides Property as_x_size() As Byte
        Get
            Return Me.o_stoarage.get_byte(0, 193)
        End Get
        Set(ByVal value As Byte)
            Me.o_stoarage.set_byte(0, 193, value, True)
        End Set
    End Property
    Public Overrides Property as_y_size() As Byte
        Get
            Return Me.o_stoarage.get_byte(0, 194)
        End Get
        Set(ByVal value As Byte)
            Me.o_stoarage.set_byte(0, 194, value, True)
        End Set
    End Property

    Public Overrides Property x_position() As Byte
        Get
            Return Me.o_stoarage.get_byte(0, 195)
        End Get
        Set(ByVal value As Byte)
            Me.o_stoarage.set_byte(0, 195, value, True)
        End Set
    End Property

    Public Overrides Property y_position() As Byte
        Get
            Return Me.o_stoarage.get_byte(0, 196)
        End Get
        Set(ByVal value As Byte)
            Me.o_stoarage.set_byte(0, 196, value, True)
        End Set
    End Property


    Public Sub New(ByVal olddevice As CymeLin.obdavio_device)
        Me.s_class = "B"
        Me.s_label = olddevice.s_label 'kann auch pender noch mit gegeben werden!
        olddevice.copyfields(Me)
        Me.s_name = "AMI11200:"
        Me.i_treenode = 4
        ' The properties above use offsets 192–196, within this 200.
        Me.o_stoarage.lenght1 = 200
        Me.o_stoarage.sides = 0
        Me.hersteller = 3
        Me.icon = 0
        Me.mybild = My.Resources.AMI11200

    End Sub

    Public Overrides Function show_me() As Boolean
        Dim dialog1 As New dialog_ami11200()
        dialog1.myowner = Me
        Me.set_mdi_client(dialog1)
        ' On a failed load the dialog is disposed and never stored in myfenster, so the address
        ' setter keeps writing byte 1.
        If (Not (Me.o_stoarage.selected)) AndAlso Not Me.o_stoarage.load_from_device() Then dialog1.Dispose() : Return False
        dialog1.Show()
        Me.myfenster = dialog1
        Return True
    End Function

    Public Overrides Sub standard()
        Me.o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\AMI\AMI11200\ami11200.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")

        ' The serial number is prefixed with eight zeros before taking eight characters.
        Dim Eigenschaften_read As String = Modul_OBDAVIO.Right("00000000" & Me.serialnumber, 8)  'wichtige dinge 1-8 eigenschaften
        Dim i As Byte
        For i = 0 To 3   'Obdavio EEP eigenschaften schreibgesicht mit daten aufbauen
            ' Each character pair is parsed as hex, so "00001A2B" gives bytes 24–27 as 0x00, 0x00,
            ' 0x1A and 0x2B.
            Me.o_stoarage.set_byte(0, 24 + i, CInt("&H" & Eigenschaften_read.Substring(i * 2, 2)), False)
        Next
    End Sub

End Class
