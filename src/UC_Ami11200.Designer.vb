<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_Ami11200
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
        Me.cb_f = New System.Windows.Forms.ComboBox()
        Me.labelCode = New System.Windows.Forms.Label()
        Me.cb_relais = New System.Windows.Forms.CheckBox()
        Me.code = New CymeLin.seriennummer()
        Me.SuspendLayout()
        '
        'cb_f
        '
        Me.cb_f.FormattingEnabled = True
        Me.cb_f.Location = New System.Drawing.Point(69, 6)
        Me.cb_f.Name = "cb_f"
        Me.cb_f.Size = New System.Drawing.Size(459, 21)
        Me.cb_f.TabIndex = 261
        Me.cb_f.Tag = "0"
        '
        'labelCode
        '
        Me.labelCode.AutoSize = True
        Me.labelCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.labelCode.Location = New System.Drawing.Point(3, 9)
        Me.labelCode.Name = "labelCode"
        Me.labelCode.Size = New System.Drawing.Size(47, 13)
        Me.labelCode.TabIndex = 260
        Me.labelCode.Text = "Code 1: "
        '
        'cb_relais
        '
        Me.cb_relais.AutoSize = True
        Me.cb_relais.Location = New System.Drawing.Point(679, 9)
        Me.cb_relais.Name = "cb_relais"
        Me.cb_relais.Size = New System.Drawing.Size(15, 14)
        Me.cb_relais.TabIndex = 263
        Me.cb_relais.UseVisualStyleBackColor = True
        '
        'code
        '
        Me.code.AllowDrop = True
        Me.code.Location = New System.Drawing.Point(548, 6)
        Me.code.MaxLength = 8
        Me.code.Name = "code"
        Me.code.Size = New System.Drawing.Size(64, 20)
        Me.code.TabIndex = 262
        Me.code.Tag = "0"
        Me.code.Text = "0"
        '
        'UC_Ami11200
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cb_relais)
        Me.Controls.Add(Me.code)
        Me.Controls.Add(Me.cb_f)
        Me.Controls.Add(Me.labelCode)
        Me.Name = "UC_Ami11200"
        Me.Size = New System.Drawing.Size(739, 35)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents code As CymeLin.seriennummer
    Friend WithEvents cb_f As System.Windows.Forms.ComboBox
    Friend WithEvents labelCode As System.Windows.Forms.Label
    Friend WithEvents cb_relais As System.Windows.Forms.CheckBox

End Class
