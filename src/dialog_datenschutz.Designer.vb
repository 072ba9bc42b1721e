<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_datenschutz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dialog_datenschutz))
        Me.l_top = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.l_S2 = New System.Windows.Forms.Label()
        Me.l_S1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.l_vInnen = New System.Windows.Forms.Label()
        Me.b_ein = New System.Windows.Forms.Button()
        Me.l_S1Text = New System.Windows.Forms.Label()
        Me.l_S2Text = New System.Windows.Forms.Label()
        Me.l_S3Text = New System.Windows.Forms.Label()
        Me.l_S3 = New System.Windows.Forms.Label()
        Me.l_bottom = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'l_top
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.l_top, 2)
        Me.l_top.Dock = System.Windows.Forms.DockStyle.Fill
        Me.l_top.Location = New System.Drawing.Point(13, 10)
        Me.l_top.Name = "l_top"
        Me.l_top.Size = New System.Drawing.Size(753, 63)
        Me.l_top.TabIndex = 0
        Me.l_top.Text = resources.GetString("l_top.Text")
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.72048!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 77.27952!))
        Me.TableLayoutPanel1.Controls.Add(Me.l_S2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.l_S1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.l_vInnen, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.l_top, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.b_ein, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.l_S1Text, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.l_S2Text, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.l_S3Text, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.l_S3, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.l_bottom, 0, 6)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(10)
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(779, 312)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'l_S2
        '
        Me.l_S2.AutoSize = True
        Me.l_S2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.l_S2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_S2.Location = New System.Drawing.Point(13, 119)
        Me.l_S2.Name = "l_S2"
        Me.l_S2.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.l_S2.Size = New System.Drawing.Size(166, 53)
        Me.l_S2.TabIndex = 12
        Me.l_S2.Text = "Schritt 2:"
        '
        'l_S1
        '
        Me.l_S1.AutoSize = True
        Me.l_S1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.l_S1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_S1.Location = New System.Drawing.Point(13, 86)
        Me.l_S1.Name = "l_S1"
        Me.l_S1.Padding = New System.Windows.Forms.Padding(0, 20, 0, 0)
        Me.l_S1.Size = New System.Drawing.Size(166, 33)
        Me.l_S1.TabIndex = 10
        Me.l_S1.Text = "Schritt 1:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(185, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(581, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "IVW5110-0140, IVW51111-0140, IVW5211-0140, IVW2221-01xx"
        '
        'l_vInnen
        '
        Me.l_vInnen.AutoSize = True
        Me.l_vInnen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.l_vInnen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_vInnen.Location = New System.Drawing.Point(13, 73)
        Me.l_vInnen.Name = "l_vInnen"
        Me.l_vInnen.Size = New System.Drawing.Size(166, 13)
        Me.l_vInnen.TabIndex = 6
        Me.l_vInnen.Text = "Video-Innenstationen:"
        '
        'b_ein
        '
        Me.b_ein.Location = New System.Drawing.Point(185, 175)
        Me.b_ein.Name = "b_ein"
        Me.b_ein.Size = New System.Drawing.Size(128, 23)
        Me.b_ein.TabIndex = 4
        Me.b_ein.Text = "zentral EIN"
        Me.b_ein.UseVisualStyleBackColor = True
        '
        'l_S1Text
        '
        Me.l_S1Text.AutoSize = True
        Me.l_S1Text.Dock = System.Windows.Forms.DockStyle.Fill
        Me.l_S1Text.Location = New System.Drawing.Point(185, 86)
        Me.l_S1Text.Name = "l_S1Text"
        Me.l_S1Text.Padding = New System.Windows.Forms.Padding(0, 20, 0, 0)
        Me.l_S1Text.Size = New System.Drawing.Size(581, 33)
        Me.l_S1Text.TabIndex = 13
        Me.l_S1Text.Text = "Lesen Sie den EEPROM der Video-Außenstation aus."
        '
        'l_S2Text
        '
        Me.l_S2Text.Dock = System.Windows.Forms.DockStyle.Top
        Me.l_S2Text.Location = New System.Drawing.Point(185, 119)
        Me.l_S2Text.Name = "l_S2Text"
        Me.l_S2Text.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.l_S2Text.Size = New System.Drawing.Size(581, 53)
        Me.l_S2Text.TabIndex = 14
        Me.l_S2Text.Text = resources.GetString("l_S2Text.Text")
        '
        'l_S3Text
        '
        Me.l_S3Text.AutoSize = True
        Me.l_S3Text.Dock = System.Windows.Forms.DockStyle.Fill
        Me.l_S3Text.Location = New System.Drawing.Point(185, 201)
        Me.l_S3Text.Name = "l_S3Text"
        Me.l_S3Text.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.l_S3Text.Size = New System.Drawing.Size(581, 36)
        Me.l_S3Text.TabIndex = 9
        Me.l_S3Text.Text = "Aktualisieren Sie den EEPROM der Video-Außenstation. Das Videobild der Video-Außen" & _
            "station kann ohne aktive Sprechverbindung nicht mehr aufgeschaltet werden."
        '
        'l_S3
        '
        Me.l_S3.AutoSize = True
        Me.l_S3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.l_S3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_S3.Location = New System.Drawing.Point(13, 201)
        Me.l_S3.Name = "l_S3"
        Me.l_S3.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.l_S3.Size = New System.Drawing.Size(166, 36)
        Me.l_S3.TabIndex = 15
        Me.l_S3.Text = "Schritt 3:"
        '
        'l_bottom
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.l_bottom, 2)
        Me.l_bottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.l_bottom.Location = New System.Drawing.Point(13, 237)
        Me.l_bottom.Name = "l_bottom"
        Me.l_bottom.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.l_bottom.Size = New System.Drawing.Size(753, 76)
        Me.l_bottom.TabIndex = 16
        Me.l_bottom.Text = resources.GetString("l_bottom.Text")
        '
        'dialog_datenschutz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(779, 312)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_datenschutz"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_datenschutz"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents l_top As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents l_S2 As System.Windows.Forms.Label
    Friend WithEvents l_S1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents l_vInnen As System.Windows.Forms.Label
    Friend WithEvents b_ein As System.Windows.Forms.Button
    Friend WithEvents l_S1Text As System.Windows.Forms.Label
    Friend WithEvents l_S2Text As System.Windows.Forms.Label
    Friend WithEvents l_S3Text As System.Windows.Forms.Label
    Friend WithEvents l_S3 As System.Windows.Forms.Label
    Friend WithEvents l_bottom As System.Windows.Forms.Label
End Class
