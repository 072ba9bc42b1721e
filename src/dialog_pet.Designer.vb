<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_pet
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.tb_bemerkung = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.l_pes = New System.Windows.Forms.Label()
        Me.cbox_pet = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.b_progmod = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bezeichnung: "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(317, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Bemerkung: "
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(115, 38)
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(135, 20)
        Me.tb_bezeichnung.TabIndex = 2
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(390, 38)
        Me.tb_bemerkung.Multiline = True
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(142, 90)
        Me.tb_bemerkung.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(34, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Tastenanzahl wählen"
        '
        'l_pes
        '
        Me.l_pes.AutoSize = True
        Me.l_pes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_pes.Location = New System.Drawing.Point(34, 158)
        Me.l_pes.Name = "l_pes"
        Me.l_pes.Size = New System.Drawing.Size(584, 13)
        Me.l_pes.TabIndex = 15
        Me.l_pes.Text = "Zur Programmierung Klicken Sie auf die zu programmierende Taste!!. Zur Übernahme " &
    "mit der rechten Maustaste anklicken."
        Me.l_pes.Visible = False
        '
        'cbox_pet
        '
        Me.cbox_pet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_pet.FormattingEnabled = True
        Me.cbox_pet.Items.AddRange(New Object() {"12 Tasten", "14 Tasten", "16 Tasten", "18 Tasten", "20 Tasten", "22 Tasten", "24 Tasten", "26 Tasten", "28 Tasten"})
        Me.cbox_pet.Location = New System.Drawing.Point(216, 112)
        Me.cbox_pet.Name = "cbox_pet"
        Me.cbox_pet.Size = New System.Drawing.Size(100, 21)
        Me.cbox_pet.TabIndex = 13
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(37, 188)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 100)
        Me.Panel1.TabIndex = 21
        '
        'b_progmod
        '
        Me.b_progmod.Location = New System.Drawing.Point(348, 188)
        Me.b_progmod.Name = "b_progmod"
        Me.b_progmod.Size = New System.Drawing.Size(142, 34)
        Me.b_progmod.TabIndex = 22
        Me.b_progmod.Text = "Programmiermodus an"
        Me.b_progmod.UseVisualStyleBackColor = True
        '
        'dialog_pet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(615, 482)
        Me.Controls.Add(Me.cbox_pet)
        Me.Controls.Add(Me.b_progmod)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.l_pes)
        Me.Controls.Add(Me.tb_bemerkung)
        Me.Controls.Add(Me.tb_bezeichnung)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_pet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_pet"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents tb_bemerkung As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents l_pes As System.Windows.Forms.Label
    Friend WithEvents cbox_pet As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents b_progmod As System.Windows.Forms.Button
End Class
