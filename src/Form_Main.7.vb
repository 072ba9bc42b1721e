Partial Public Class form_main
    Inherits System.Windows.Forms.Form

    Public Class protocolWithDate
        Public Property text As String
        ''' <summary>
        ''' Nothing here yields DateTime.MinValue, not null, because DateTime is a value type;
        ''' compare against that value to detect an unset time.
        ''' </summary>
        Public Property time As DateTime = Nothing
    End Class

    ''' <summary>
    ''' Any Sub taking one String can be bound to this delegate, for example to hand monitor text to
    ''' Control.Invoke from a non-UI thread.
    ''' </summary>
    Public Delegate Sub MonitorTextCallback(ByVal protokoll As String)

    ''' <summary>Tree group of a device (obdavio_device.i_treenode).</summary>
    Public Enum TreeView_Controller As Short
        app_FBI6119 = 2
    End Enum

    ''' <summary>Picture of a device in ImageList1 (obdavio_device.icon).</summary>
    Public Enum Icon_Controller As Short
        FBI61xx = 4
    End Enum

    ''' <summary>Which setting shows a device in the tree (obdavio_device.hersteller).</summary>
    Public Enum Hersteller As Integer
        OBDAVIO = 1
    End Enum

End Class
