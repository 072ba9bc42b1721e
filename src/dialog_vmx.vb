''' <summary>
''' VMH/VML/VMF module: the window of dialog_tc40 on a vmx.
''' </summary>
Public Class dialog_vmx
    Inherits dialog_tc40

    Public Shadows myowner As vmx

    Protected Overrides ReadOnly Property geraet As obdavio_device
        Get
            Return myowner
        End Get
    End Property
End Class
