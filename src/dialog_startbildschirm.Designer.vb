<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_startbildschirm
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
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox_alt = New System.Windows.Forms.PictureBox()
        Me.PictureBox_neu = New System.Windows.Forms.PictureBox()
        Me.b_transform = New System.Windows.Forms.Button()
        Me.b_bildAuswahlen = New System.Windows.Forms.Button()
        Me.tb_schwelle = New System.Windows.Forms.TrackBar()
        Me.l_helligkeit = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox_alt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_neu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb_schwelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(345, 154)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'PictureBox_alt
        '
        Me.PictureBox_alt.BackColor = System.Drawing.Color.White
        Me.PictureBox_alt.Location = New System.Drawing.Point(12, 49)
        Me.PictureBox_alt.Name = "PictureBox_alt"
        Me.PictureBox_alt.Size = New System.Drawing.Size(160, 78)
        Me.PictureBox_alt.TabIndex = 1
        Me.PictureBox_alt.TabStop = False
        '
        'PictureBox_neu
        '
        Me.PictureBox_neu.BackColor = System.Drawing.Color.White
        Me.PictureBox_neu.Location = New System.Drawing.Point(331, 49)
        Me.PictureBox_neu.Name = "PictureBox_neu"
        Me.PictureBox_neu.Size = New System.Drawing.Size(160, 78)
        Me.PictureBox_neu.TabIndex = 2
        Me.PictureBox_neu.TabStop = False
        '
        'b_transform
        '
        Me.b_transform.Location = New System.Drawing.Point(202, 49)
        Me.b_transform.Name = "b_transform"
        Me.b_transform.Size = New System.Drawing.Size(104, 23)
        Me.b_transform.TabIndex = 3
        Me.b_transform.Text = "Transformieren"
        Me.b_transform.UseVisualStyleBackColor = True
        '
        'b_bildAuswahlen
        '
        Me.b_bildAuswahlen.Location = New System.Drawing.Point(12, 154)
        Me.b_bildAuswahlen.Name = "b_bildAuswahlen"
        Me.b_bildAuswahlen.Size = New System.Drawing.Size(223, 26)
        Me.b_bildAuswahlen.TabIndex = 4
        Me.b_bildAuswahlen.Text = "Bild auswählen"
        Me.b_bildAuswahlen.UseVisualStyleBackColor = True
        '
        'tb_schwelle
        '
        Me.tb_schwelle.Location = New System.Drawing.Point(202, 100)
        Me.tb_schwelle.Maximum = 60
        Me.tb_schwelle.Name = "tb_schwelle"
        Me.tb_schwelle.Size = New System.Drawing.Size(104, 45)
        Me.tb_schwelle.TabIndex = 5
        Me.tb_schwelle.Value = 30
        '
        'l_helligkeit
        '
        Me.l_helligkeit.AutoSize = True
        Me.l_helligkeit.Location = New System.Drawing.Point(231, 81)
        Me.l_helligkeit.Name = "l_helligkeit"
        Me.l_helligkeit.Size = New System.Drawing.Size(53, 13)
        Me.l_helligkeit.TabIndex = 103
        Me.l_helligkeit.Text = "Helligkeit:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(199, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "+"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(297, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 105
        Me.Label2.Text = "-"
        '
        'dialog_startbildschirm
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(512, 234)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.l_helligkeit)
        Me.Controls.Add(Me.tb_schwelle)
        Me.Controls.Add(Me.b_bildAuswahlen)
        Me.Controls.Add(Me.b_transform)
        Me.Controls.Add(Me.PictureBox_neu)
        Me.Controls.Add(Me.PictureBox_alt)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_startbildschirm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_startbildschirm"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox_alt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_neu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb_schwelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox_alt As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_neu As System.Windows.Forms.PictureBox
    Friend WithEvents b_transform As System.Windows.Forms.Button
    Friend WithEvents b_bildAuswahlen As System.Windows.Forms.Button
    Friend WithEvents tb_schwelle As System.Windows.Forms.TrackBar
    Friend WithEvents l_helligkeit As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
