<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_iris_preset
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
        Me.components = New System.ComponentModel.Container()
        Me.tb_ip1 = New CymeLin.steuerfunktion()
        Me.B_fbi6110 = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.b_zoomout = New System.Windows.Forms.Button()
        Me.b_zoomin = New System.Windows.Forms.Button()
        Me.b_ab = New System.Windows.Forms.Button()
        Me.b_rechts = New System.Windows.Forms.Button()
        Me.l_IP = New System.Windows.Forms.Label()
        Me.tb_port = New CymeLin.seriennummer_long()
        Me.tb_ip4 = New CymeLin.steuerfunktion()
        Me.tb_ip3 = New CymeLin.steuerfunktion()
        Me.b_links = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.b_videostreamer_laden = New System.Windows.Forms.Button()
        Me.b_auf = New System.Windows.Forms.Button()
        Me.l_Port = New System.Windows.Forms.Label()
        Me.tb_ip2 = New CymeLin.steuerfunktion()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tb_ip1
        '
        Me.tb_ip1.Location = New System.Drawing.Point(37, 262)
        Me.tb_ip1.MaxLength = 3
        Me.tb_ip1.Name = "tb_ip1"
        Me.tb_ip1.Size = New System.Drawing.Size(43, 20)
        Me.tb_ip1.TabIndex = 2
        Me.tb_ip1.Text = "0"
        '
        'B_fbi6110
        '
        Me.B_fbi6110.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.B_fbi6110.Location = New System.Drawing.Point(295, 27)
        Me.B_fbi6110.Name = "B_fbi6110"
        Me.B_fbi6110.Size = New System.Drawing.Size(89, 23)
        Me.B_fbi6110.TabIndex = 19
        Me.B_fbi6110.Text = "IP Gateway -->"
        Me.B_fbi6110.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(297, 280)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 23)
        Me.Cancel_Button.TabIndex = 11
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(202, 280)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(89, 23)
        Me.OK_Button.TabIndex = 9
        Me.OK_Button.Text = "Übernehmen"
        '
        'b_zoomout
        '
        Me.b_zoomout.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.b_zoomout.Location = New System.Drawing.Point(151, 144)
        Me.b_zoomout.Name = "b_zoomout"
        Me.b_zoomout.Size = New System.Drawing.Size(75, 23)
        Me.b_zoomout.TabIndex = 16
        Me.b_zoomout.Text = "Zoom -"
        Me.b_zoomout.UseVisualStyleBackColor = True
        '
        'b_zoomin
        '
        Me.b_zoomin.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.b_zoomin.Location = New System.Drawing.Point(151, 115)
        Me.b_zoomin.Name = "b_zoomin"
        Me.b_zoomin.Size = New System.Drawing.Size(75, 23)
        Me.b_zoomin.TabIndex = 15
        Me.b_zoomin.Text = "Zoom +"
        Me.b_zoomin.UseVisualStyleBackColor = True
        '
        'b_ab
        '
        Me.b_ab.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.b_ab.Location = New System.Drawing.Point(151, 174)
        Me.b_ab.Name = "b_ab"
        Me.b_ab.Size = New System.Drawing.Size(75, 53)
        Me.b_ab.TabIndex = 14
        Me.b_ab.Text = "Ab"
        Me.b_ab.UseVisualStyleBackColor = True
        '
        'b_rechts
        '
        Me.b_rechts.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.b_rechts.Location = New System.Drawing.Point(229, 115)
        Me.b_rechts.Name = "b_rechts"
        Me.b_rechts.Size = New System.Drawing.Size(75, 53)
        Me.b_rechts.TabIndex = 13
        Me.b_rechts.Text = "Rechts"
        Me.b_rechts.UseVisualStyleBackColor = True
        '
        'l_IP
        '
        Me.l_IP.AutoSize = True
        Me.l_IP.Location = New System.Drawing.Point(14, 265)
        Me.l_IP.Name = "l_IP"
        Me.l_IP.Size = New System.Drawing.Size(17, 13)
        Me.l_IP.TabIndex = 1
        Me.l_IP.Text = "IP"
        '
        'tb_port
        '
        Me.tb_port.AllowDrop = True
        Me.tb_port.Location = New System.Drawing.Point(287, 262)
        Me.tb_port.MaxLength = 5
        Me.tb_port.Name = "tb_port"
        Me.tb_port.Size = New System.Drawing.Size(69, 20)
        Me.tb_port.TabIndex = 8
        '
        'tb_ip4
        '
        Me.tb_ip4.Location = New System.Drawing.Point(184, 262)
        Me.tb_ip4.MaxLength = 3
        Me.tb_ip4.Name = "tb_ip4"
        Me.tb_ip4.Size = New System.Drawing.Size(43, 20)
        Me.tb_ip4.TabIndex = 5
        Me.tb_ip4.Text = "0"
        '
        'tb_ip3
        '
        Me.tb_ip3.Location = New System.Drawing.Point(135, 262)
        Me.tb_ip3.MaxLength = 3
        Me.tb_ip3.Name = "tb_ip3"
        Me.tb_ip3.Size = New System.Drawing.Size(43, 20)
        Me.tb_ip3.TabIndex = 4
        Me.tb_ip3.Text = "0"
        '
        'b_links
        '
        Me.b_links.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.b_links.Location = New System.Drawing.Point(71, 115)
        Me.b_links.Name = "b_links"
        Me.b_links.Size = New System.Drawing.Size(75, 53)
        Me.b_links.TabIndex = 12
        Me.b_links.Text = "Links"
        Me.b_links.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(36, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(320, 240)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'b_videostreamer_laden
        '
        Me.b_videostreamer_laden.Location = New System.Drawing.Point(152, 293)
        Me.b_videostreamer_laden.Name = "b_videostreamer_laden"
        Me.b_videostreamer_laden.Size = New System.Drawing.Size(75, 23)
        Me.b_videostreamer_laden.TabIndex = 9
        Me.b_videostreamer_laden.Text = "Laden"
        Me.b_videostreamer_laden.UseVisualStyleBackColor = True
        '
        'b_auf
        '
        Me.b_auf.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.b_auf.Location = New System.Drawing.Point(151, 56)
        Me.b_auf.Name = "b_auf"
        Me.b_auf.Size = New System.Drawing.Size(75, 53)
        Me.b_auf.TabIndex = 10
        Me.b_auf.Text = "Auf"
        Me.b_auf.UseVisualStyleBackColor = True
        '
        'l_Port
        '
        Me.l_Port.AutoSize = True
        Me.l_Port.Location = New System.Drawing.Point(253, 265)
        Me.l_Port.Name = "l_Port"
        Me.l_Port.Size = New System.Drawing.Size(26, 13)
        Me.l_Port.TabIndex = 7
        Me.l_Port.Text = "Port"
        '
        'tb_ip2
        '
        Me.tb_ip2.Location = New System.Drawing.Point(86, 262)
        Me.tb_ip2.MaxLength = 3
        Me.tb_ip2.Name = "tb_ip2"
        Me.tb_ip2.Size = New System.Drawing.Size(43, 20)
        Me.tb_ip2.TabIndex = 3
        Me.tb_ip2.Text = "0"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.B_fbi6110)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Cancel_Button)
        Me.SplitContainer1.Panel1.Controls.Add(Me.OK_Button)
        Me.SplitContainer1.Panel1.Controls.Add(Me.b_zoomout)
        Me.SplitContainer1.Panel1.Controls.Add(Me.b_zoomin)
        Me.SplitContainer1.Panel1.Controls.Add(Me.b_ab)
        Me.SplitContainer1.Panel1.Controls.Add(Me.b_rechts)
        Me.SplitContainer1.Panel1.Controls.Add(Me.b_links)
        Me.SplitContainer1.Panel1.Controls.Add(Me.b_auf)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PictureBox1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.b_videostreamer_laden)
        Me.SplitContainer1.Panel2.Controls.Add(Me.l_Port)
        Me.SplitContainer1.Panel2.Controls.Add(Me.l_IP)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tb_port)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tb_ip4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tb_ip3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tb_ip2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tb_ip1)
        Me.SplitContainer1.Size = New System.Drawing.Size(785, 352)
        Me.SplitContainer1.SplitterDistance = 400
        Me.SplitContainer1.TabIndex = 1
        '
        'Timer1
        '
        '
        'dialog_iris_preset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(785, 352)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_iris_preset"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_iris_preset"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tb_ip1 As CymeLin.steuerfunktion
    Friend WithEvents B_fbi6110 As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents b_zoomout As System.Windows.Forms.Button
    Friend WithEvents b_zoomin As System.Windows.Forms.Button
    Friend WithEvents b_ab As System.Windows.Forms.Button
    Friend WithEvents b_rechts As System.Windows.Forms.Button
    Friend WithEvents l_IP As System.Windows.Forms.Label
    Friend WithEvents tb_port As CymeLin.seriennummer_long
    Friend WithEvents tb_ip4 As CymeLin.steuerfunktion
    Friend WithEvents tb_ip3 As CymeLin.steuerfunktion
    Friend WithEvents b_links As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents b_videostreamer_laden As System.Windows.Forms.Button
    Friend WithEvents b_auf As System.Windows.Forms.Button
    Friend WithEvents l_Port As System.Windows.Forms.Label
    Friend WithEvents tb_ip2 As CymeLin.steuerfunktion
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
