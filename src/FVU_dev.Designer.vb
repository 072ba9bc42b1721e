<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVU_dev
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.As_combobox1 = New CymeLin.as_combobox()
        Me.InputLabel1 = New System.Windows.Forms.Label()
        Me.ModeLabel = New System.Windows.Forms.Label()
        Me.InputLabel3 = New System.Windows.Forms.Label()
        Me.As_combobox3 = New CymeLin.as_combobox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.InputLabel2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.As_combobox2 = New CymeLin.as_combobox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.InputLabel4 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.As_combobox4 = New CymeLin.as_combobox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Head1 = New System.Windows.Forms.Panel()
        Me.DeviceHeaderLabel = New System.Windows.Forms.Label()
        Me.Head2 = New System.Windows.Forms.Panel()
        Me.InputHeaderLabel = New System.Windows.Forms.Label()
        Me.HeaderPanel3 = New System.Windows.Forms.Panel()
        Me.AddressHeaderLabel = New System.Windows.Forms.Label()
        Me.HeaderPanel4 = New System.Windows.Forms.Panel()
        Me.NameHeaderLabel = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Head1.SuspendLayout()
        Me.Head2.SuspendLayout()
        Me.HeaderPanel3.SuspendLayout()
        Me.HeaderPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.DarkGray
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 139.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 167.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox1, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.As_combobox1, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.InputLabel1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ModeLabel, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.InputLabel3, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.As_combobox3, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel6, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox3, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Head1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Head2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.HeaderPanel3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.HeaderPanel4, 3, 0)
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(454, 210)
        Me.TableLayoutPanel1.TabIndex = 116
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox1.Location = New System.Drawing.Point(298, 60)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(145, 20)
        Me.TextBox1.TabIndex = 132
        '
        'As_combobox1
        '
        Me.As_combobox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.As_combobox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox1.FormattingEnabled = True
        Me.As_combobox1.Location = New System.Drawing.Point(167, 59)
        Me.As_combobox1.Name = "As_combobox1"
        Me.As_combobox1.Size = New System.Drawing.Size(100, 21)
        Me.As_combobox1.TabIndex = 136
        '
        'InputLabel1
        '
        Me.InputLabel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.InputLabel1.AutoSize = True
        Me.InputLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputLabel1.Location = New System.Drawing.Point(92, 58)
        Me.InputLabel1.Name = "InputLabel1"
        Me.InputLabel1.Size = New System.Drawing.Size(38, 24)
        Me.InputLabel1.TabIndex = 121
        Me.InputLabel1.Text = "IN1"
        '
        'ModeLabel
        '
        Me.ModeLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ModeLabel.AutoSize = True
        Me.ModeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModeLabel.Location = New System.Drawing.Point(24, 58)
        Me.ModeLabel.Name = "ModeLabel"
        Me.ModeLabel.Size = New System.Drawing.Size(26, 24)
        Me.ModeLabel.TabIndex = 120
        Me.ModeLabel.Text = "M"
        '
        'InputLabel3
        '
        Me.InputLabel3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.InputLabel3.AutoSize = True
        Me.InputLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputLabel3.Location = New System.Drawing.Point(92, 138)
        Me.InputLabel3.Name = "InputLabel3"
        Me.InputLabel3.Size = New System.Drawing.Size(38, 24)
        Me.InputLabel3.TabIndex = 123
        Me.InputLabel3.Text = "IN3"
        '
        'As_combobox3
        '
        Me.As_combobox3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.As_combobox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox3.FormattingEnabled = True
        Me.As_combobox3.Location = New System.Drawing.Point(167, 139)
        Me.As_combobox3.Name = "As_combobox3"
        Me.As_combobox3.Size = New System.Drawing.Size(100, 21)
        Me.As_combobox3.TabIndex = 127
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.InputLabel2)
        Me.Panel1.Location = New System.Drawing.Point(75, 90)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(73, 40)
        Me.Panel1.TabIndex = 133
        '
        'InputLabel2
        '
        Me.InputLabel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.InputLabel2.AutoSize = True
        Me.InputLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputLabel2.Location = New System.Drawing.Point(17, 8)
        Me.InputLabel2.Name = "InputLabel2"
        Me.InputLabel2.Size = New System.Drawing.Size(38, 24)
        Me.InputLabel2.TabIndex = 122
        Me.InputLabel2.Text = "IN2"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Controls.Add(Me.As_combobox2)
        Me.Panel3.Location = New System.Drawing.Point(148, 90)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(139, 40)
        Me.Panel3.TabIndex = 135
        '
        'As_combobox2
        '
        Me.As_combobox2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.As_combobox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox2.FormattingEnabled = True
        Me.As_combobox2.Location = New System.Drawing.Point(19, 10)
        Me.As_combobox2.Name = "As_combobox2"
        Me.As_combobox2.Size = New System.Drawing.Size(100, 21)
        Me.As_combobox2.TabIndex = 128
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Location = New System.Drawing.Point(287, 90)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(167, 40)
        Me.Panel2.TabIndex = 134
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox2.Location = New System.Drawing.Point(11, 8)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(145, 20)
        Me.TextBox2.TabIndex = 131
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Controls.Add(Me.InputLabel4)
        Me.Panel4.Location = New System.Drawing.Point(75, 170)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(73, 40)
        Me.Panel4.TabIndex = 137
        '
        'InputLabel4
        '
        Me.InputLabel4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.InputLabel4.AutoSize = True
        Me.InputLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputLabel4.Location = New System.Drawing.Point(17, 10)
        Me.InputLabel4.Name = "InputLabel4"
        Me.InputLabel4.Size = New System.Drawing.Size(38, 24)
        Me.InputLabel4.TabIndex = 122
        Me.InputLabel4.Text = "IN4"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightGray
        Me.Panel5.Controls.Add(Me.As_combobox4)
        Me.Panel5.Location = New System.Drawing.Point(148, 170)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(139, 40)
        Me.Panel5.TabIndex = 138
        '
        'As_combobox4
        '
        Me.As_combobox4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.As_combobox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_combobox4.FormattingEnabled = True
        Me.As_combobox4.Location = New System.Drawing.Point(19, 10)
        Me.As_combobox4.Name = "As_combobox4"
        Me.As_combobox4.Size = New System.Drawing.Size(100, 21)
        Me.As_combobox4.TabIndex = 128
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.LightGray
        Me.Panel6.Controls.Add(Me.TextBox4)
        Me.Panel6.Location = New System.Drawing.Point(287, 170)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(167, 40)
        Me.Panel6.TabIndex = 139
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox4.Location = New System.Drawing.Point(11, 10)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(145, 20)
        Me.TextBox4.TabIndex = 129
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox3.Location = New System.Drawing.Point(298, 140)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(145, 20)
        Me.TextBox3.TabIndex = 132
        '
        'Head1
        '
        Me.Head1.BackColor = System.Drawing.Color.DimGray
        Me.Head1.Controls.Add(Me.DeviceHeaderLabel)
        Me.Head1.Location = New System.Drawing.Point(0, 0)
        Me.Head1.Margin = New System.Windows.Forms.Padding(0)
        Me.Head1.Name = "Head1"
        Me.Head1.Size = New System.Drawing.Size(75, 50)
        Me.Head1.TabIndex = 142
        '
        'DeviceHeaderLabel
        '
        Me.DeviceHeaderLabel.AutoSize = True
        Me.DeviceHeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.DeviceHeaderLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DeviceHeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeviceHeaderLabel.ForeColor = System.Drawing.Color.White
        Me.DeviceHeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.DeviceHeaderLabel.Name = "DeviceHeaderLabel"
        Me.DeviceHeaderLabel.Size = New System.Drawing.Size(63, 45)
        Me.DeviceHeaderLabel.TabIndex = 131
        Me.DeviceHeaderLabel.Text = "Gerät" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "M=Master" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "S=Slave"
        '
        'Head2
        '
        Me.Head2.BackColor = System.Drawing.Color.DimGray
        Me.Head2.Controls.Add(Me.InputHeaderLabel)
        Me.Head2.Location = New System.Drawing.Point(75, 0)
        Me.Head2.Margin = New System.Windows.Forms.Padding(0)
        Me.Head2.Name = "Head2"
        Me.Head2.Size = New System.Drawing.Size(73, 50)
        Me.Head2.TabIndex = 143
        '
        'InputHeaderLabel
        '
        Me.InputHeaderLabel.AutoSize = True
        Me.InputHeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.InputHeaderLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InputHeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputHeaderLabel.ForeColor = System.Drawing.Color.White
        Me.InputHeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.InputHeaderLabel.Name = "InputHeaderLabel"
        Me.InputHeaderLabel.Size = New System.Drawing.Size(53, 30)
        Me.InputHeaderLabel.TabIndex = 142
        Me.InputHeaderLabel.Text = "Kamera" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eingang" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'HeaderPanel3
        '
        Me.HeaderPanel3.BackColor = System.Drawing.Color.DimGray
        Me.HeaderPanel3.Controls.Add(Me.AddressHeaderLabel)
        Me.HeaderPanel3.Location = New System.Drawing.Point(148, 0)
        Me.HeaderPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.HeaderPanel3.Name = "HeaderPanel3"
        Me.HeaderPanel3.Size = New System.Drawing.Size(139, 50)
        Me.HeaderPanel3.TabIndex = 144
        '
        'AddressHeaderLabel
        '
        Me.AddressHeaderLabel.AutoSize = True
        Me.AddressHeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.AddressHeaderLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AddressHeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddressHeaderLabel.ForeColor = System.Drawing.Color.White
        Me.AddressHeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.AddressHeaderLabel.Name = "AddressHeaderLabel"
        Me.AddressHeaderLabel.Size = New System.Drawing.Size(70, 30)
        Me.AddressHeaderLabel.TabIndex = 141
        Me.AddressHeaderLabel.Text = "Kamera" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "AS-Adresse"
        '
        'HeaderPanel4
        '
        Me.HeaderPanel4.BackColor = System.Drawing.Color.DimGray
        Me.HeaderPanel4.Controls.Add(Me.NameHeaderLabel)
        Me.HeaderPanel4.Location = New System.Drawing.Point(287, 0)
        Me.HeaderPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.HeaderPanel4.Name = "HeaderPanel4"
        Me.HeaderPanel4.Size = New System.Drawing.Size(167, 50)
        Me.HeaderPanel4.TabIndex = 145
        '
        'NameHeaderLabel
        '
        Me.NameHeaderLabel.AutoSize = True
        Me.NameHeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.NameHeaderLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NameHeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameHeaderLabel.ForeColor = System.Drawing.Color.White
        Me.NameHeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.NameHeaderLabel.Name = "NameHeaderLabel"
        Me.NameHeaderLabel.Size = New System.Drawing.Size(51, 30)
        Me.NameHeaderLabel.TabIndex = 124
        Me.NameHeaderLabel.Text = "Kamera" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Name"
        '
        'FVU_dev
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "FVU_dev"
        Me.Size = New System.Drawing.Size(460, 220)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Head1.ResumeLayout(False)
        Me.Head1.PerformLayout()
        Me.Head2.ResumeLayout(False)
        Me.Head2.PerformLayout()
        Me.HeaderPanel3.ResumeLayout(False)
        Me.HeaderPanel3.PerformLayout()
        Me.HeaderPanel4.ResumeLayout(False)
        Me.HeaderPanel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents InputLabel1 As System.Windows.Forms.Label
    Friend WithEvents ModeLabel As System.Windows.Forms.Label
    Friend WithEvents InputLabel3 As System.Windows.Forms.Label
    Friend WithEvents As_combobox3 As CymeLin.as_combobox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents As_combobox1 As CymeLin.as_combobox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents InputLabel2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents As_combobox2 As CymeLin.as_combobox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents InputLabel4 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents As_combobox4 As CymeLin.as_combobox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Head1 As System.Windows.Forms.Panel
    Friend WithEvents Head2 As System.Windows.Forms.Panel
    Friend WithEvents HeaderPanel3 As System.Windows.Forms.Panel
    Friend WithEvents HeaderPanel4 As System.Windows.Forms.Panel
    Friend WithEvents DeviceHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents InputHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents AddressHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents NameHeaderLabel As System.Windows.Forms.Label

End Class
