''' <summary>
''' AMI50/AMI1010x window: the same settings as the AMI11400 (AS address at byte 32).
''' </summary>
Public Class dialog_ami1010x
    Inherits dialog_ami11400

    Public Shadows myowner As ami1010x

    Protected Overrides ReadOnly Property modul As ami_modul
        Get
            Return myowner
        End Get
    End Property
End Class
