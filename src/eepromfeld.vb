''' <summary>
''' A two-character, 30-pixel text box for one storage byte, holding its byte index and side; it
''' accepts only hex digits and backspace, and an accepted key turns the text red.
''' </summary>
Public Class eepromfeld
    Inherits TextBox
    Public mybyte, myside As Short


    Public Sub New(ByVal l_byte As Short, ByVal l_side As Short)
        Me.MaxLength = 2
        Me.Width = 30

        mybyte = l_byte
        myside = l_side

    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 65 To 70, 97 To 102, 8
                Me.ForeColor = Drawing.Color.Red
            Case Else
                e.Handled = True
        End Select

    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'eepromfeld
        '
        Me.ResumeLayout(False)

    End Sub
End Class
