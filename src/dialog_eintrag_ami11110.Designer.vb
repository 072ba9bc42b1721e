<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_eintrag_ami11110
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.b_uebernehmen = New System.Windows.Forms.Button()
        Me.AppartmentNumberBox = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tb_name = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbox_funktion2 = New System.Windows.Forms.ComboBox()
        Me.l_belegung2 = New System.Windows.Forms.Label()
        Me.SerialNumber2Label = New System.Windows.Forms.Label()
        Me.l_belegung1 = New System.Windows.Forms.Label()
        Me.cbox_funktion1 = New System.Windows.Forms.ComboBox()
        Me.SerialNumber1Label = New System.Windows.Forms.Label()
        Me.l_telnr = New System.Windows.Forms.Label()
        Me.PhoneNumberBox = New CymeLin.hexfield()
        Me.Steuerfunktion1 = New CymeLin.steuerfunktion()
        Me.SerialNumberBox2 = New CymeLin.seriennummer()
        Me.SerialNumberBox1 = New CymeLin.seriennummer()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(202, 254)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(83, 23)
        Me.Cancel_Button.TabIndex = 26
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Enabled = False
        Me.OK_Button.Location = New System.Drawing.Point(113, 254)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(83, 23)
        Me.OK_Button.TabIndex = 25
        Me.OK_Button.Text = "OK"
        '
        'b_uebernehmen
        '
        Me.b_uebernehmen.Enabled = False
        Me.b_uebernehmen.Location = New System.Drawing.Point(22, 254)
        Me.b_uebernehmen.Name = "b_uebernehmen"
        Me.b_uebernehmen.Size = New System.Drawing.Size(85, 23)
        Me.b_uebernehmen.TabIndex = 24
        Me.b_uebernehmen.Text = "Übernehmen"
        Me.b_uebernehmen.UseVisualStyleBackColor = True
        '
        'AppartmentNumberBox
        '
        Me.AppartmentNumberBox.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.AppartmentNumberBox.HidePromptOnLeave = True
        Me.AppartmentNumberBox.Location = New System.Drawing.Point(202, 175)
        Me.AppartmentNumberBox.Mask = "000000"
        Me.AppartmentNumberBox.Name = "AppartmentNumberBox"
        Me.AppartmentNumberBox.Size = New System.Drawing.Size(100, 20)
        Me.AppartmentNumberBox.TabIndex = 20
        Me.AppartmentNumberBox.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Appartmentnummer:"
        '
        'tb_name
        '
        Me.tb_name.Location = New System.Drawing.Point(202, 24)
        Me.tb_name.MaxLength = 24
        Me.tb_name.Name = "tb_name"
        Me.tb_name.Size = New System.Drawing.Size(186, 20)
        Me.tb_name.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Name:"
        '
        'cbox_funktion2
        '
        Me.cbox_funktion2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_funktion2.FormattingEnabled = True
        Me.cbox_funktion2.Items.AddRange(New Object() {"keine Funktion", "Türruf"})
        Me.cbox_funktion2.Location = New System.Drawing.Point(202, 116)
        Me.cbox_funktion2.Name = "cbox_funktion2"
        Me.cbox_funktion2.Size = New System.Drawing.Size(121, 21)
        Me.cbox_funktion2.TabIndex = 54
        '
        'l_belegung2
        '
        Me.l_belegung2.AutoSize = True
        Me.l_belegung2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_belegung2.Location = New System.Drawing.Point(21, 119)
        Me.l_belegung2.Name = "l_belegung2"
        Me.l_belegung2.Size = New System.Drawing.Size(64, 13)
        Me.l_belegung2.TabIndex = 53
        Me.l_belegung2.Text = "Belegung 2:"
        '
        'SerialNumber2Label
        '
        Me.SerialNumber2Label.AutoSize = True
        Me.SerialNumber2Label.Location = New System.Drawing.Point(21, 149)
        Me.SerialNumber2Label.Name = "SerialNumber2Label"
        Me.SerialNumber2Label.Size = New System.Drawing.Size(86, 13)
        Me.SerialNumber2Label.TabIndex = 50
        Me.SerialNumber2Label.Text = "Seriennummer 2:"
        Me.SerialNumber2Label.Visible = False
        '
        'l_belegung1
        '
        Me.l_belegung1.AutoSize = True
        Me.l_belegung1.Location = New System.Drawing.Point(21, 57)
        Me.l_belegung1.Name = "l_belegung1"
        Me.l_belegung1.Size = New System.Drawing.Size(64, 13)
        Me.l_belegung1.TabIndex = 48
        Me.l_belegung1.Text = "Belegung 1:"
        '
        'cbox_funktion1
        '
        Me.cbox_funktion1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_funktion1.FormattingEnabled = True
        Me.cbox_funktion1.Items.AddRange(New Object() {"keine Funktion", "Türruf", "Licht", "Steuerfunktion", "Türruffunktion"})
        Me.cbox_funktion1.Location = New System.Drawing.Point(202, 54)
        Me.cbox_funktion1.Name = "cbox_funktion1"
        Me.cbox_funktion1.Size = New System.Drawing.Size(121, 21)
        Me.cbox_funktion1.TabIndex = 47
        '
        'SerialNumber1Label
        '
        Me.SerialNumber1Label.AutoSize = True
        Me.SerialNumber1Label.Location = New System.Drawing.Point(21, 87)
        Me.SerialNumber1Label.Name = "SerialNumber1Label"
        Me.SerialNumber1Label.Size = New System.Drawing.Size(86, 13)
        Me.SerialNumber1Label.TabIndex = 46
        Me.SerialNumber1Label.Text = "Seriennummer 1:"
        '
        'l_telnr
        '
        Me.l_telnr.AutoSize = True
        Me.l_telnr.Location = New System.Drawing.Point(24, 210)
        Me.l_telnr.Name = "l_telnr"
        Me.l_telnr.Size = New System.Drawing.Size(83, 13)
        Me.l_telnr.TabIndex = 56
        Me.l_telnr.Text = "Telefonnummer:"
        '
        'PhoneNumberBox
        '
        Me.PhoneNumberBox.Location = New System.Drawing.Point(204, 207)
        Me.PhoneNumberBox.MaxLength = 10
        Me.PhoneNumberBox.Name = "PhoneNumberBox"
        Me.PhoneNumberBox.Size = New System.Drawing.Size(100, 20)
        Me.PhoneNumberBox.TabIndex = 55
        '
        'Steuerfunktion1
        '
        Me.Steuerfunktion1.Location = New System.Drawing.Point(202, 84)
        Me.Steuerfunktion1.MaxLength = 3
        Me.Steuerfunktion1.Name = "Steuerfunktion1"
        Me.Steuerfunktion1.Size = New System.Drawing.Size(64, 20)
        Me.Steuerfunktion1.TabIndex = 52
        '
        'SerialNumberBox2
        '
        Me.SerialNumberBox2.AllowDrop = True
        Me.SerialNumberBox2.Location = New System.Drawing.Point(202, 146)
        Me.SerialNumberBox2.MaxLength = 7
        Me.SerialNumberBox2.Name = "SerialNumberBox2"
        Me.SerialNumberBox2.Size = New System.Drawing.Size(121, 20)
        Me.SerialNumberBox2.TabIndex = 51
        Me.SerialNumberBox2.Visible = False
        '
        'SerialNumberBox1
        '
        Me.SerialNumberBox1.AllowDrop = True
        Me.SerialNumberBox1.Location = New System.Drawing.Point(202, 84)
        Me.SerialNumberBox1.MaxLength = 7
        Me.SerialNumberBox1.Name = "SerialNumberBox1"
        Me.SerialNumberBox1.Size = New System.Drawing.Size(121, 20)
        Me.SerialNumberBox1.TabIndex = 49
        '
        'dialog_eintrag_ami11110
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 289)
        Me.Controls.Add(Me.PhoneNumberBox)
        Me.Controls.Add(Me.l_telnr)
        Me.Controls.Add(Me.cbox_funktion2)
        Me.Controls.Add(Me.l_belegung2)
        Me.Controls.Add(Me.Steuerfunktion1)
        Me.Controls.Add(Me.SerialNumberBox2)
        Me.Controls.Add(Me.SerialNumber2Label)
        Me.Controls.Add(Me.SerialNumberBox1)
        Me.Controls.Add(Me.l_belegung1)
        Me.Controls.Add(Me.cbox_funktion1)
        Me.Controls.Add(Me.SerialNumber1Label)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.b_uebernehmen)
        Me.Controls.Add(Me.AppartmentNumberBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tb_name)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_eintrag_ami11110"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_eintrag_ami11110"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents b_uebernehmen As System.Windows.Forms.Button
    Friend WithEvents AppartmentNumberBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb_name As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbox_funktion2 As System.Windows.Forms.ComboBox
    Friend WithEvents l_belegung2 As System.Windows.Forms.Label
    Friend WithEvents Steuerfunktion1 As CymeLin.steuerfunktion
    Friend WithEvents SerialNumberBox2 As CymeLin.seriennummer
    Friend WithEvents SerialNumber2Label As System.Windows.Forms.Label
    Friend WithEvents SerialNumberBox1 As CymeLin.seriennummer
    Friend WithEvents l_belegung1 As System.Windows.Forms.Label
    Friend WithEvents cbox_funktion1 As System.Windows.Forms.ComboBox
    Friend WithEvents SerialNumber1Label As System.Windows.Forms.Label
    Friend WithEvents PhoneNumberBox As CymeLin.hexfield
    Friend WithEvents l_telnr As System.Windows.Forms.Label
End Class
