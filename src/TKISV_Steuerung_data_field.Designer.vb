<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TKISV_Steuerung_data_field
    Inherits System.Windows.Forms.UserControl

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TkisV_data_field1 = New CymeLin.TKISV_data_field()
        Me.Steuerfunktion1 = New CymeLin.steuerfunktion()
        Me.SuspendLayout()
        '
        'TkisV_data_field1
        '
        Me.TkisV_data_field1.Location = New System.Drawing.Point(-4, -3)
        Me.TkisV_data_field1.Name = "TkisV_data_field1"
        Me.TkisV_data_field1.Size = New System.Drawing.Size(297, 43)
        Me.TkisV_data_field1.TabIndex = 0
        '
        'Steuerfunktion1
        '
        Me.Steuerfunktion1.Location = New System.Drawing.Point(324, 2)
        Me.Steuerfunktion1.Name = "Steuerfunktion1"
        Me.Steuerfunktion1.Size = New System.Drawing.Size(100, 29)
        Me.Steuerfunktion1.TabIndex = 1
        Me.Steuerfunktion1.Font = New System.Drawing.Font("JUNG", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'TKISV_Steuerung_data_field
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Size = New System.Drawing.Size(431, 34)
        Me.Controls.Add(Me.TkisV_data_field1)
        Me.Controls.Add(Me.Steuerfunktion1)
        Me.Name = "TKISV_Steuerung_data_field"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TkisV_data_field1 As CymeLin.TKISV_data_field
    Friend WithEvents Steuerfunktion1 As CymeLin.steuerfunktion
End Class
