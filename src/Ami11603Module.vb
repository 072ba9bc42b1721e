' Wraps an AMI11603 device as an ami_modul whose settings live in page 0 of o_stoarage. The
' constructor takes over an existing obdavio_device and sets the storage layout. standard loads
' the default images and locks a block of cells. show_me opens the editing dialog, first loading
' from the device if storage is not selected. The address, size and position properties each read
' and write one byte at cells 0x70 to 0x74.
Option Strict On

<Serializable()>
Public Class Ami11603Module
    Inherits ami_modul
    Public OBDAVIOBusBetrieb As Boolean = True
    Public Overrides Property as_address As Byte
        Get
            ' Cell keys are decimal strings, so CStr(&H70) passes "112", and the getter and setter
            ' use the same key.
            Return Me.o_stoarage.get_byte(0, CStr(&H70))
        End Get
        Set(ByVal value As Byte)
            Me.o_stoarage.set_byte(0, CStr(&H70), value, True)
            ' While a dialog is open, the combo box index follows the value; otherwise the value
            ' is also written as bits into cell 0.
            If myfenster Is Nothing = False Then
                CType(myfenster, dialog_ami1090x).cbox_as.SelectedIndex = CInt(value)
            Else
                Me.o_stoarage.set_bits(0, CStr(&H0), 6, Modul_OBDAVIO.Dec2Bin(value), 7)
            End If
        End Set
    End Property
    Public Overrides Property as_x_size As Byte
        Get
            Return Me.o_stoarage.get_byte(0, CStr(&H71))
        End Get
        Set(ByVal value As Byte)
            Me.o_stoarage.set_byte(0, CStr(&H71), value, True)
        End Set
    End Property
    Public Overrides Property as_y_size As Byte

        Get
            Return Me.o_stoarage.get_byte(0, CStr(&H72))
        End Get
        Set(ByVal value As Byte)
            Me.o_stoarage.set_byte(0, CStr(&H72), value, True)
        End Set
    End Property
    Public Overrides Property x_position As Byte

        Get
            Return Me.o_stoarage.get_byte(0, CStr(&H73))
        End Get
        Set(ByVal value As Byte)
            Me.o_stoarage.set_byte(0, CStr(&H73), value, True)
        End Set
    End Property
    Public Overrides Property y_position As Byte

        Get
            Return Me.o_stoarage.get_byte(0, CStr(&H74))
        End Get
        Set(ByVal value As Byte)
            Me.o_stoarage.set_byte(0, CStr(&H74), value, True)
        End Set

    End Property

    ''' <summary>
    ''' Label and fields come from olddevice first, so the name, tree node, icon and storage layout
    ''' assigned afterwards override any copied values.
    ''' </summary>
    Public Sub New(ByVal olddevice As obdavio_device)
        MyBase.New()
        Me.s_class = "2"
        Me.s_label = olddevice.s_label
        olddevice.copyfields(CType(Me, ami_modul))

        Me.s_name = "AMI11603:"
        Me.i_treenode = 1
        Me.o_stoarage.lenght1 = 256 : Me.o_stoarage.lenght2 = 256
        Me.o_stoarage.sides = 76
        Me.o_stoarage.initsides(76)
        Me.o_stoarage.sides_are_continual = False

        Me.o_stoarage.ssides = "00#01#02#03#04#05#06#07#08#09#0A#0B#0C#0D#0E#0F#10#11#12#13#14#15#16#17#18#19#1A#1B#1C#1D#1E#1F#20#21#46#47#48#49#4A#4B#4C#"
        Me.icon = 0
        Me.mybild = My.Resources.AMI11603
    End Sub
    Public Overrides Function show_me() As Boolean
        Dim tmp_dialog As dialog_ami11603 = New dialog_ami11603
        tmp_dialog.myowner = Me
        Me.set_mdi_client(tmp_dialog)
        ' If loading fails, the dialog is disposed and never stored in myfenster.
        If (Me.o_stoarage.selected = False AndAlso Me.o_stoarage.load_from_device() = False) Then tmp_dialog.Dispose() : Return False
        tmp_dialog.Show()
        Me.myfenster = tmp_dialog
        Return True
    End Function
    Public Overrides Sub standard()

        Me.o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\AMI\AMI11603\AMI11603.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
        Me.o_stoarage.load_standard_database(Application.StartupPath & "\OBDAVIO Geraete\AMI\AMI11603\AMI11603s2.eep", 1, 76)
        Dim ib As Byte
        ' Locks cells 16 through 111; cells 112 to 116, used by the properties above, stay outside
        ' this range.
        For ib = 16 To 111
            Me.o_stoarage.set_cell_unchangeable(0, CStr(ib))
        Next
        Me.o_stoarage.alles_unveraendert()

        Me.grundzustand = True
    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        ' A serial number change marks everything changed only when storage is selected and not in
        ' the default state that standard leaves.
        If (Me.o_stoarage.b_selected And Me.grundzustand = False) Then
            Me.o_stoarage.alles_geaendert(False)
        End If
    End Sub

End Class
