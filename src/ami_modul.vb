' Describes a serializable module device with the station address, grid position and size
' properties that ami_station reads when it places module icons. At this level each of those
' properties reads 99 and discards any value assigned to it.
Imports System.Windows.Forms

<Serializable()> Public Class ami_modul
    Inherits obdavio_device

    Public mybild As Image
    Public myBaseModul As Integer

    ''' <summary>
    ''' With the base value of 99, ami_station.show_me matches a module only to a station whose
    ''' as_address is also 99.
    ''' </summary>
    Public Overridable Property as_address() As Byte
        Get
            Return 99
        End Get
        Set(ByVal value As Byte)

        End Set

    End Property


    Public Overridable Property x_position As Byte
        Get
            Return 99
        End Get
        Set(ByVal value As Byte)

        End Set
    End Property

    Public Overridable Property y_position As Byte
        Get
            Return 99
        End Get
        Set(ByVal value As Byte)

        End Set
    End Property

    Public Overridable Property as_x_size As Byte
        Get
            Return 99
        End Get
        Set(ByVal value As Byte)

        End Set
    End Property

    Public Overridable Property as_y_size As Byte
        Get
            Return 99
        End Get
        Set(ByVal value As Byte)

        End Set
    End Property


    Public Sub New()
       myBaseModul = 0
    End Sub

    Public Overrides Function ToString() As String
        ' Joins the name and serial number with no separator, so "Modul" and "123" give
        ' "Modul123".
        Return Me.s_name + Me.serialnumber
    End Function

End Class
