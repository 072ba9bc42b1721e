<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_register_info
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.l_info = New System.Windows.Forms.Label()
        Me.b_demo = New System.Windows.Forms.Button()
        Me.b_register = New System.Windows.Forms.Button()
        Me.b_abbrechen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'l_info
        '
        Me.l_info.Location = New System.Drawing.Point(15, 15)
        Me.l_info.Name = "l_info"
        Me.l_info.Size = New System.Drawing.Size(420, 75)
        Me.l_info.TabIndex = 0
        '
        'b_demo
        '
        Me.b_demo.Location = New System.Drawing.Point(15, 100)
        Me.b_demo.Name = "b_demo"
        Me.b_demo.Size = New System.Drawing.Size(135, 35)
        Me.b_demo.TabIndex = 1
        Me.b_demo.Text = "Demoversion starten"
        '
        'b_register
        '
        Me.b_register.Location = New System.Drawing.Point(157, 100)
        Me.b_register.Name = "b_register"
        Me.b_register.Size = New System.Drawing.Size(165, 35)
        Me.b_register.TabIndex = 2
        Me.b_register.Text = "Freischaltcode per E-Mail anfordern"
        '
        'b_abbrechen
        '
        Me.b_abbrechen.Location = New System.Drawing.Point(330, 100)
        Me.b_abbrechen.Name = "b_abbrechen"
        Me.b_abbrechen.Size = New System.Drawing.Size(105, 35)
        Me.b_abbrechen.TabIndex = 3
        Me.b_abbrechen.Text = "Abbrechen"
        '
        'dialog_register_info
        '
        Me.AcceptButton = Me.b_demo
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.b_abbrechen
        Me.ClientSize = New System.Drawing.Size(450, 150)
        Me.Controls.Add(Me.b_abbrechen)
        Me.Controls.Add(Me.b_register)
        Me.Controls.Add(Me.b_demo)
        Me.Controls.Add(Me.l_info)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_register_info"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents l_info As System.Windows.Forms.Label
    Friend WithEvents b_demo As System.Windows.Forms.Button
    Friend WithEvents b_register As System.Windows.Forms.Button
    Friend WithEvents b_abbrechen As System.Windows.Forms.Button

End Class
