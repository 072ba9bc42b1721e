''' <summary>
''' Window of a BELSAVEX floor station audio (tkasi): the buttons of dialog_belsavex_as.
''' </summary>
Public Class dialog_tkasi
    Inherits dialog_belsavex_as

    Public Shadows myowner As tkasi
End Class
