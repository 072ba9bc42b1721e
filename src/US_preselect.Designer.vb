<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class US_preselect
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.b_einstellen = New System.Windows.Forms.Button
        Me.Steuerfunktion1 = New CymeLin.steuerfunktion
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(14, 5)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'b_einstellen
        '
        Me.b_einstellen.Location = New System.Drawing.Point(216, 4)
        Me.b_einstellen.Name = "b_einstellen"
        Me.b_einstellen.Size = New System.Drawing.Size(75, 19)
        Me.b_einstellen.TabIndex = 2
        Me.b_einstellen.Text = "einstellen"
        Me.b_einstellen.UseVisualStyleBackColor = True
        '
        'Steuerfunktion1
        '
        Me.Steuerfunktion1.Enabled = False
        Me.Steuerfunktion1.Location = New System.Drawing.Point(101, 3)
        Me.Steuerfunktion1.MaxLength = 3
        Me.Steuerfunktion1.Name = "Steuerfunktion1"
        Me.Steuerfunktion1.Size = New System.Drawing.Size(100, 20)
        Me.Steuerfunktion1.TabIndex = 1
        Me.Steuerfunktion1.Text = "0"
        '
        'US_preselect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.b_einstellen)
        Me.Controls.Add(Me.Steuerfunktion1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Name = "US_preselect"
        Me.Size = New System.Drawing.Size(303, 29)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Steuerfunktion1 As CymeLin.steuerfunktion
    Friend WithEvents b_einstellen As System.Windows.Forms.Button

End Class
