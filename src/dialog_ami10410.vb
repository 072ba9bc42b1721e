''' <summary>
''' AMI10410 window: the same settings as the AMI11400 (AS address at byte 32).
''' </summary>
Public Class dialog_ami10410
    Inherits dialog_ami11400

    Public Shadows myowner As ami10410

    Protected Overrides ReadOnly Property modul As ami_modul
        Get
            Return myowner
        End Get
    End Property
End Class
