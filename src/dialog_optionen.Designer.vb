<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_optionen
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
        Me.cb_obdavio = New System.Windows.Forms.CheckBox()
        Me.cb_belsavex = New System.Windows.Forms.CheckBox()
        Me.cb_showAmiModul = New System.Windows.Forms.CheckBox()
        Me.cb_erwtkisv = New System.Windows.Forms.CheckBox()
        Me.cb_update = New System.Windows.Forms.CheckBox()
        Me.cb_suppressReadWriteProtocol = New System.Windows.Forms.CheckBox()
        Me.l_comport = New System.Windows.Forms.Label()
        Me.cbox_comport = New System.Windows.Forms.ComboBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cb_obdavio
        '
        Me.cb_obdavio.AutoSize = True
        Me.cb_obdavio.Location = New System.Drawing.Point(15, 15)
        Me.cb_obdavio.Name = "cb_obdavio"
        Me.cb_obdavio.TabIndex = 0
        '
        'cb_belsavex
        '
        Me.cb_belsavex.AutoSize = True
        Me.cb_belsavex.Location = New System.Drawing.Point(15, 40)
        Me.cb_belsavex.Name = "cb_belsavex"
        Me.cb_belsavex.TabIndex = 1
        '
        'cb_showAmiModul
        '
        Me.cb_showAmiModul.AutoSize = True
        Me.cb_showAmiModul.Location = New System.Drawing.Point(15, 65)
        Me.cb_showAmiModul.Name = "cb_showAmiModul"
        Me.cb_showAmiModul.TabIndex = 2
        '
        'cb_erwtkisv
        '
        Me.cb_erwtkisv.AutoSize = True
        Me.cb_erwtkisv.Location = New System.Drawing.Point(15, 90)
        Me.cb_erwtkisv.Name = "cb_erwtkisv"
        Me.cb_erwtkisv.TabIndex = 3
        '
        'cb_update
        '
        Me.cb_update.AutoSize = True
        Me.cb_update.Location = New System.Drawing.Point(15, 115)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.TabIndex = 4
        '
        'cb_suppressReadWriteProtocol
        '
        Me.cb_suppressReadWriteProtocol.AutoSize = True
        Me.cb_suppressReadWriteProtocol.Location = New System.Drawing.Point(15, 140)
        Me.cb_suppressReadWriteProtocol.Name = "cb_suppressReadWriteProtocol"
        Me.cb_suppressReadWriteProtocol.TabIndex = 5
        '
        'l_comport
        '
        Me.l_comport.AutoSize = True
        Me.l_comport.Location = New System.Drawing.Point(15, 173)
        Me.l_comport.Name = "l_comport"
        Me.l_comport.TabIndex = 6
        '
        'cbox_comport
        '
        Me.cbox_comport.Location = New System.Drawing.Point(120, 170)
        Me.cbox_comport.Size = New System.Drawing.Size(200, 21)
        Me.cbox_comport.Name = "cbox_comport"
        Me.cbox_comport.TabIndex = 7
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(164, 210)
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.TabIndex = 8
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(245, 210)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.TabIndex = 9
        '
        'dialog_optionen
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(340, 248)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.cbox_comport)
        Me.Controls.Add(Me.l_comport)
        Me.Controls.Add(Me.cb_suppressReadWriteProtocol)
        Me.Controls.Add(Me.cb_update)
        Me.Controls.Add(Me.cb_erwtkisv)
        Me.Controls.Add(Me.cb_showAmiModul)
        Me.Controls.Add(Me.cb_belsavex)
        Me.Controls.Add(Me.cb_obdavio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_optionen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cb_obdavio As System.Windows.Forms.CheckBox
    Friend WithEvents cb_belsavex As System.Windows.Forms.CheckBox
    Friend WithEvents cb_showAmiModul As System.Windows.Forms.CheckBox
    Friend WithEvents cb_erwtkisv As System.Windows.Forms.CheckBox
    Friend WithEvents cb_update As System.Windows.Forms.CheckBox
    Friend WithEvents cb_suppressReadWriteProtocol As System.Windows.Forms.CheckBox
    Friend WithEvents l_comport As System.Windows.Forms.Label
    Friend WithEvents cbox_comport As System.Windows.Forms.ComboBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
