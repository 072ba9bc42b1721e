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

End Class
