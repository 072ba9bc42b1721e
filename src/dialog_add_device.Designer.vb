<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_add_device
    Inherits System.Windows.Forms.Form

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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.lb_projekt = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.rb_Innenstation = New System.Windows.Forms.RadioButton
        Me.rb_aussenstation = New System.Windows.Forms.RadioButton
        Me.rb_senakt = New System.Windows.Forms.RadioButton
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.rb_bus = New System.Windows.Forms.RadioButton
        Me.rb_zutritt = New System.Windows.Forms.RadioButton
        Me.Seriennummer1 = New CymeLin.seriennummer
        Me.rb_ip = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Enabled = False
        Me.OK_Button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OK_Button.Location = New System.Drawing.Point(406, 213)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Cancel_Button.Location = New System.Drawing.Point(479, 213)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'lb_projekt
        '
        Me.lb_projekt.FormattingEnabled = True
        Me.lb_projekt.Location = New System.Drawing.Point(12, 34)
        Me.lb_projekt.Name = "lb_projekt"
        Me.lb_projekt.Size = New System.Drawing.Size(149, 108)
        Me.lb_projekt.Sorted = True
        Me.lb_projekt.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Projekt wählen:"
        '
        'rb_Innenstation
        '
        Me.rb_Innenstation.AutoSize = True
        Me.rb_Innenstation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_Innenstation.Location = New System.Drawing.Point(180, 34)
        Me.rb_Innenstation.Name = "rb_Innenstation"
        Me.rb_Innenstation.Size = New System.Drawing.Size(83, 17)
        Me.rb_Innenstation.TabIndex = 3
        Me.rb_Innenstation.TabStop = True
        Me.rb_Innenstation.Text = "Innenstation"
        Me.rb_Innenstation.UseVisualStyleBackColor = True
        '
        'rb_aussenstation
        '
        Me.rb_aussenstation.AutoSize = True
        Me.rb_aussenstation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_aussenstation.Location = New System.Drawing.Point(180, 57)
        Me.rb_aussenstation.Name = "rb_aussenstation"
        Me.rb_aussenstation.Size = New System.Drawing.Size(87, 17)
        Me.rb_aussenstation.TabIndex = 4
        Me.rb_aussenstation.TabStop = True
        Me.rb_aussenstation.Text = "Außenstation"
        Me.rb_aussenstation.UseVisualStyleBackColor = True
        '
        'rb_senakt
        '
        Me.rb_senakt.AutoSize = True
        Me.rb_senakt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_senakt.Location = New System.Drawing.Point(180, 80)
        Me.rb_senakt.Name = "rb_senakt"
        Me.rb_senakt.Size = New System.Drawing.Size(138, 17)
        Me.rb_senakt.TabIndex = 5
        Me.rb_senakt.TabStop = True
        Me.rb_senakt.Text = "Funktionserweiterungen"
        Me.rb_senakt.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(342, 34)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(208, 108)
        Me.ListBox2.Sorted = True
        Me.ListBox2.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(339, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Gerät wählen:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(15, 218)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Seriennummer:"
        '
        'rb_bus
        '
        Me.rb_bus.AutoSize = True
        Me.rb_bus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_bus.Location = New System.Drawing.Point(180, 103)
        Me.rb_bus.Name = "rb_bus"
        Me.rb_bus.Size = New System.Drawing.Size(77, 17)
        Me.rb_bus.TabIndex = 10
        Me.rb_bus.TabStop = True
        Me.rb_bus.Text = "Netzgeräte"
        Me.rb_bus.UseVisualStyleBackColor = True
        '
        'rb_zutritt
        '
        Me.rb_zutritt.AutoSize = True
        Me.rb_zutritt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_zutritt.Location = New System.Drawing.Point(180, 126)
        Me.rb_zutritt.Name = "rb_zutritt"
        Me.rb_zutritt.Size = New System.Drawing.Size(97, 17)
        Me.rb_zutritt.TabIndex = 11
        Me.rb_zutritt.TabStop = True
        Me.rb_zutritt.Text = "Zutrittskontrolle"
        Me.rb_zutritt.UseVisualStyleBackColor = True
        '
        'Seriennummer1
        '
        Me.Seriennummer1.AllowDrop = True
        Me.Seriennummer1.Location = New System.Drawing.Point(115, 213)
        Me.Seriennummer1.MaxLength = 7
        Me.Seriennummer1.Name = "Seriennummer1"
        Me.Seriennummer1.Size = New System.Drawing.Size(100, 20)
        Me.Seriennummer1.TabIndex = 9
        '
        'rb_ip
        '
        Me.rb_ip.AutoSize = True
        Me.rb_ip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rb_ip.Location = New System.Drawing.Point(180, 149)
        Me.rb_ip.Name = "rb_ip"
        Me.rb_ip.Size = New System.Drawing.Size(35, 17)
        Me.rb_ip.TabIndex = 12
        Me.rb_ip.TabStop = True
        Me.rb_ip.Text = "IP"
        Me.rb_ip.UseVisualStyleBackColor = True
        '
        'dialog_add_device
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(600, 249)
        Me.Controls.Add(Me.rb_ip)
        Me.Controls.Add(Me.rb_zutritt)
        Me.Controls.Add(Me.rb_bus)
        Me.Controls.Add(Me.Seriennummer1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.rb_senakt)
        Me.Controls.Add(Me.rb_aussenstation)
        Me.Controls.Add(Me.rb_Innenstation)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lb_projekt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_add_device"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gerät hinzufügen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lb_projekt As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rb_Innenstation As System.Windows.Forms.RadioButton
    Friend WithEvents rb_aussenstation As System.Windows.Forms.RadioButton
    Friend WithEvents rb_senakt As System.Windows.Forms.RadioButton
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Seriennummer1 As CymeLin.seriennummer
    Friend WithEvents rb_bus As System.Windows.Forms.RadioButton
    Friend WithEvents rb_zutritt As System.Windows.Forms.RadioButton
    Friend WithEvents rb_ip As System.Windows.Forms.RadioButton

End Class
