<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_light_protocol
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.r_etagenruf = New System.Windows.Forms.RadioButton()
        Me.ControlFunctionInput = New CymeLin.steuerfunktion()
        Me.ControlFunctionCaption = New System.Windows.Forms.Label()
        Me.AddressSelector = New CymeLin.as_combobox()
        Me.AddressCaption = New System.Windows.Forms.Label()
        Me.SerialNumberInput = New CymeLin.seriennummer()
        Me.SerialNumberCaption = New System.Windows.Forms.Label()
        Me.r_steuer = New System.Windows.Forms.RadioButton()
        Me.r_licht = New System.Windows.Forms.RadioButton()
        Me.DoorOpenerShortRadio = New System.Windows.Forms.RadioButton()
        Me.r_tueroeffner_lang = New System.Windows.Forms.RadioButton()
        Me.r_internruf = New System.Windows.Forms.RadioButton()
        Me.r_tuerruf = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(230, 192)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 14
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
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
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'r_etagenruf
        '
        Me.r_etagenruf.AutoSize = True
        Me.r_etagenruf.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.r_etagenruf.Location = New System.Drawing.Point(22, 46)
        Me.r_etagenruf.Name = "r_etagenruf"
        Me.r_etagenruf.Size = New System.Drawing.Size(71, 17)
        Me.r_etagenruf.TabIndex = 27
        Me.r_etagenruf.TabStop = True
        Me.r_etagenruf.Text = "Etagenruf"
        Me.r_etagenruf.UseVisualStyleBackColor = True
        '
        'ControlFunctionInput
        '
        Me.ControlFunctionInput.Location = New System.Drawing.Point(230, 138)
        Me.ControlFunctionInput.MaxLength = 3
        Me.ControlFunctionInput.Name = "ControlFunctionInput"
        Me.ControlFunctionInput.Size = New System.Drawing.Size(49, 20)
        Me.ControlFunctionInput.TabIndex = 26
        Me.ControlFunctionInput.Visible = False
        Me.ControlFunctionInput.WordWrap = False
        '
        'ControlFunctionCaption
        '
        Me.ControlFunctionCaption.AutoSize = True
        Me.ControlFunctionCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ControlFunctionCaption.Location = New System.Drawing.Point(230, 119)
        Me.ControlFunctionCaption.Name = "ControlFunctionCaption"
        Me.ControlFunctionCaption.Size = New System.Drawing.Size(76, 13)
        Me.ControlFunctionCaption.TabIndex = 25
        Me.ControlFunctionCaption.Text = "Steuerfunktion"
        Me.ControlFunctionCaption.Visible = False
        '
        'AddressSelector
        '
        Me.AddressSelector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AddressSelector.FormattingEnabled = True
        Me.AddressSelector.Location = New System.Drawing.Point(230, 89)
        Me.AddressSelector.Name = "AddressSelector"
        Me.AddressSelector.Size = New System.Drawing.Size(103, 21)
        Me.AddressSelector.TabIndex = 24
        Me.AddressSelector.Visible = False
        '
        'AddressCaption
        '
        Me.AddressCaption.AutoSize = True
        Me.AddressCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AddressCaption.Location = New System.Drawing.Point(230, 69)
        Me.AddressCaption.Name = "AddressCaption"
        Me.AddressCaption.Size = New System.Drawing.Size(62, 13)
        Me.AddressCaption.TabIndex = 23
        Me.AddressCaption.Text = "AS-Adresse"
        Me.AddressCaption.Visible = False
        '
        'SerialNumberInput
        '
        Me.SerialNumberInput.AllowDrop = True
        Me.SerialNumberInput.Location = New System.Drawing.Point(233, 43)
        Me.SerialNumberInput.MaxLength = 7
        Me.SerialNumberInput.Name = "SerialNumberInput"
        Me.SerialNumberInput.Size = New System.Drawing.Size(100, 20)
        Me.SerialNumberInput.TabIndex = 22
        Me.SerialNumberInput.Text = "0"
        Me.SerialNumberInput.Visible = False
        Me.SerialNumberInput.WordWrap = False
        '
        'SerialNumberCaption
        '
        Me.SerialNumberCaption.AutoSize = True
        Me.SerialNumberCaption.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SerialNumberCaption.Location = New System.Drawing.Point(230, 23)
        Me.SerialNumberCaption.Name = "SerialNumberCaption"
        Me.SerialNumberCaption.Size = New System.Drawing.Size(74, 13)
        Me.SerialNumberCaption.TabIndex = 21
        Me.SerialNumberCaption.Text = "Seriennummer"
        Me.SerialNumberCaption.Visible = False
        '
        'r_steuer
        '
        Me.r_steuer.AutoSize = True
        Me.r_steuer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.r_steuer.Location = New System.Drawing.Point(22, 161)
        Me.r_steuer.Name = "r_steuer"
        Me.r_steuer.Size = New System.Drawing.Size(94, 17)
        Me.r_steuer.TabIndex = 20
        Me.r_steuer.TabStop = True
        Me.r_steuer.Text = "Steuerfunktion"
        Me.r_steuer.UseVisualStyleBackColor = True
        '
        'r_licht
        '
        Me.r_licht.AutoSize = True
        Me.r_licht.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.r_licht.Location = New System.Drawing.Point(22, 138)
        Me.r_licht.Name = "r_licht"
        Me.r_licht.Size = New System.Drawing.Size(86, 17)
        Me.r_licht.TabIndex = 19
        Me.r_licht.TabStop = True
        Me.r_licht.Text = "Lichtfunktion"
        Me.r_licht.UseVisualStyleBackColor = True
        '
        'DoorOpenerShortRadio
        '
        Me.DoorOpenerShortRadio.AutoSize = True
        Me.DoorOpenerShortRadio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DoorOpenerShortRadio.Location = New System.Drawing.Point(22, 115)
        Me.DoorOpenerShortRadio.Name = "DoorOpenerShortRadio"
        Me.DoorOpenerShortRadio.Size = New System.Drawing.Size(129, 17)
        Me.DoorOpenerShortRadio.TabIndex = 18
        Me.DoorOpenerShortRadio.TabStop = True
        Me.DoorOpenerShortRadio.Text = "Türöffnerfunktion kurz"
        Me.DoorOpenerShortRadio.UseVisualStyleBackColor = True
        '
        'r_tueroeffner_lang
        '
        Me.r_tueroeffner_lang.AutoSize = True
        Me.r_tueroeffner_lang.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.r_tueroeffner_lang.Location = New System.Drawing.Point(22, 92)
        Me.r_tueroeffner_lang.Name = "r_tueroeffner_lang"
        Me.r_tueroeffner_lang.Size = New System.Drawing.Size(129, 17)
        Me.r_tueroeffner_lang.TabIndex = 17
        Me.r_tueroeffner_lang.TabStop = True
        Me.r_tueroeffner_lang.Text = "Türöffnerfunktion lang"
        Me.r_tueroeffner_lang.UseVisualStyleBackColor = True
        '
        'r_internruf
        '
        Me.r_internruf.AutoSize = True
        Me.r_internruf.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.r_internruf.Location = New System.Drawing.Point(22, 69)
        Me.r_internruf.Name = "r_internruf"
        Me.r_internruf.Size = New System.Drawing.Size(64, 17)
        Me.r_internruf.TabIndex = 16
        Me.r_internruf.TabStop = True
        Me.r_internruf.Text = "Internruf"
        Me.r_internruf.UseVisualStyleBackColor = True
        '
        'r_tuerruf
        '
        Me.r_tuerruf.AutoSize = True
        Me.r_tuerruf.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.r_tuerruf.Location = New System.Drawing.Point(22, 23)
        Me.r_tuerruf.Name = "r_tuerruf"
        Me.r_tuerruf.Size = New System.Drawing.Size(53, 17)
        Me.r_tuerruf.TabIndex = 15
        Me.r_tuerruf.TabStop = True
        Me.r_tuerruf.Text = "Türruf"
        Me.r_tuerruf.UseVisualStyleBackColor = True
        '
        'dialog_light_protocol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 242)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.r_etagenruf)
        Me.Controls.Add(Me.ControlFunctionInput)
        Me.Controls.Add(Me.ControlFunctionCaption)
        Me.Controls.Add(Me.AddressSelector)
        Me.Controls.Add(Me.AddressCaption)
        Me.Controls.Add(Me.SerialNumberInput)
        Me.Controls.Add(Me.SerialNumberCaption)
        Me.Controls.Add(Me.r_steuer)
        Me.Controls.Add(Me.r_licht)
        Me.Controls.Add(Me.DoorOpenerShortRadio)
        Me.Controls.Add(Me.r_tueroeffner_lang)
        Me.Controls.Add(Me.r_internruf)
        Me.Controls.Add(Me.r_tuerruf)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_light_protocol"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_light_protocol"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents r_etagenruf As System.Windows.Forms.RadioButton
    Friend WithEvents ControlFunctionInput As CymeLin.steuerfunktion
    Friend WithEvents ControlFunctionCaption As System.Windows.Forms.Label
    Friend WithEvents AddressSelector As CymeLin.as_combobox
    Friend WithEvents AddressCaption As System.Windows.Forms.Label
    Friend WithEvents SerialNumberInput As CymeLin.seriennummer
    Friend WithEvents SerialNumberCaption As System.Windows.Forms.Label
    Friend WithEvents r_steuer As System.Windows.Forms.RadioButton
    Friend WithEvents r_licht As System.Windows.Forms.RadioButton
    Friend WithEvents DoorOpenerShortRadio As System.Windows.Forms.RadioButton
    Friend WithEvents r_tueroeffner_lang As System.Windows.Forms.RadioButton
    Friend WithEvents r_internruf As System.Windows.Forms.RadioButton
    Friend WithEvents r_tuerruf As System.Windows.Forms.RadioButton
End Class
