<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_updateinfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.b_update = New System.Windows.Forms.Button
        Me.b_spaeter = New System.Windows.Forms.Button
        Me.l_IhreVersion = New System.Windows.Forms.Label
        Me.l_AktuelleVerison = New System.Windows.Forms.Label
        Me.l_instVersion = New System.Windows.Forms.Label
        Me.l_aktVersion = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(251, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Es gibt eine neuere Configo Version zum Download!"
        '
        'b_update
        '
        Me.b_update.Location = New System.Drawing.Point(33, 124)
        Me.b_update.Name = "b_update"
        Me.b_update.Size = New System.Drawing.Size(150, 23)
        Me.b_update.TabIndex = 1
        Me.b_update.Text = "Configo aktualisieren"
        Me.b_update.UseVisualStyleBackColor = True
        '
        'b_spaeter
        '
        Me.b_spaeter.Location = New System.Drawing.Point(212, 124)
        Me.b_spaeter.Name = "b_spaeter"
        Me.b_spaeter.Size = New System.Drawing.Size(150, 23)
        Me.b_spaeter.TabIndex = 2
        Me.b_spaeter.Text = "später aktualisieren"
        Me.b_spaeter.UseVisualStyleBackColor = True
        '
        'l_IhreVersion
        '
        Me.l_IhreVersion.AutoSize = True
        Me.l_IhreVersion.Location = New System.Drawing.Point(41, 65)
        Me.l_IhreVersion.Name = "l_IhreVersion"
        Me.l_IhreVersion.Size = New System.Drawing.Size(61, 13)
        Me.l_IhreVersion.TabIndex = 3
        Me.l_IhreVersion.Text = "Ihre Verion:"
        '
        'l_AktuelleVerison
        '
        Me.l_AktuelleVerison.AutoSize = True
        Me.l_AktuelleVerison.Location = New System.Drawing.Point(41, 89)
        Me.l_AktuelleVerison.Name = "l_AktuelleVerison"
        Me.l_AktuelleVerison.Size = New System.Drawing.Size(84, 13)
        Me.l_AktuelleVerison.TabIndex = 4
        Me.l_AktuelleVerison.Text = "Aktuelle  Verion:"
        '
        'l_instVersion
        '
        Me.l_instVersion.AutoSize = True
        Me.l_instVersion.Location = New System.Drawing.Point(166, 65)
        Me.l_instVersion.Name = "l_instVersion"
        Me.l_instVersion.Size = New System.Drawing.Size(55, 13)
        Me.l_instVersion.TabIndex = 5
        Me.l_instVersion.Text = "irgendwas"
        '
        'l_aktVersion
        '
        Me.l_aktVersion.AutoSize = True
        Me.l_aktVersion.Location = New System.Drawing.Point(166, 89)
        Me.l_aktVersion.Name = "l_aktVersion"
        Me.l_aktVersion.Size = New System.Drawing.Size(55, 13)
        Me.l_aktVersion.TabIndex = 6
        Me.l_aktVersion.Text = "irgendwas"
        '
        'dialog_updateinfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 173)
        Me.Controls.Add(Me.l_aktVersion)
        Me.Controls.Add(Me.l_instVersion)
        Me.Controls.Add(Me.l_AktuelleVerison)
        Me.Controls.Add(Me.l_IhreVersion)
        Me.Controls.Add(Me.b_spaeter)
        Me.Controls.Add(Me.b_update)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_updateinfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configo Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents b_update As System.Windows.Forms.Button
    Friend WithEvents b_spaeter As System.Windows.Forms.Button
    Friend WithEvents l_IhreVersion As System.Windows.Forms.Label
    Friend WithEvents l_AktuelleVerison As System.Windows.Forms.Label
    Friend WithEvents l_instVersion As System.Windows.Forms.Label
    Friend WithEvents l_aktVersion As System.Windows.Forms.Label

End Class
