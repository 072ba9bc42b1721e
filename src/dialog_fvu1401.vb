<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dialog_fvu1401
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' This field is public and not set here, so its value is whatever a caller assigned. Code
    ''' inside the form cannot assume it was set before use.
    ''' </summary>
    Public myowner As FvuUnit
End Class
