<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_fbc2000
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.l_Bezeichnung = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.l_Bemerkung = New System.Windows.Forms.Label()
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox()
        Me.l_blocknummer = New System.Windows.Forms.Label()
        Me.l_tueroeffnerzeit = New System.Windows.Forms.Label()
        Me.comb_tueroeffnerzeit = New System.Windows.Forms.ComboBox()
        Me.comb_blocknummer = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'l_Bezeichnung
        '
        Me.l_Bezeichnung.AutoSize = True
        Me.l_Bezeichnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Bezeichnung.Location = New System.Drawing.Point(26, 28)
        Me.l_Bezeichnung.Name = "l_Bezeichnung"
        Me.l_Bezeichnung.Size = New System.Drawing.Size(72, 13)
        Me.l_Bezeichnung.TabIndex = 69
        Me.l_Bezeichnung.Text = "Bezeichnung:"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(111, 25)
        Me.tb_bezeichnung.MaxLength = 50
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(161, 20)
        Me.tb_bezeichnung.TabIndex = 70
        '
        'l_Bemerkung
        '
        Me.l_Bemerkung.AutoSize = True
        Me.l_Bemerkung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Bemerkung.Location = New System.Drawing.Point(26, 76)
        Me.l_Bemerkung.Name = "l_Bemerkung"
        Me.l_Bemerkung.Size = New System.Drawing.Size(64, 13)
        Me.l_Bemerkung.TabIndex = 71
        Me.l_Bemerkung.Text = "Bemerkung:"
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(29, 103)
        Me.tb_bemerkung.MaxLength = 1000
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(173, 96)
        Me.tb_bemerkung.TabIndex = 72
        Me.tb_bemerkung.Text = ""
        '
        'l_blocknummer
        '
        Me.l_blocknummer.AutoSize = True
        Me.l_blocknummer.Location = New System.Drawing.Point(26, 228)
        Me.l_blocknummer.Name = "l_blocknummer"
        Me.l_blocknummer.Size = New System.Drawing.Size(71, 13)
        Me.l_blocknummer.TabIndex = 73
        Me.l_blocknummer.Text = "Blocknummer"
        '
        'l_tueroeffnerzeit
        '
        Me.l_tueroeffnerzeit.AutoSize = True
        Me.l_tueroeffnerzeit.Location = New System.Drawing.Point(26, 259)
        Me.l_tueroeffnerzeit.Name = "l_tueroeffnerzeit"
        Me.l_tueroeffnerzeit.Size = New System.Drawing.Size(66, 13)
        Me.l_tueroeffnerzeit.TabIndex = 74
        Me.l_tueroeffnerzeit.Text = "Türöffnerzeit"
        '
        'comb_tueroeffnerzeit
        '
        Me.comb_tueroeffnerzeit.FormattingEnabled = True
        Me.comb_tueroeffnerzeit.Location = New System.Drawing.Point(135, 256)
        Me.comb_tueroeffnerzeit.Name = "comb_tueroeffnerzeit"
        Me.comb_tueroeffnerzeit.Size = New System.Drawing.Size(96, 21)
        Me.comb_tueroeffnerzeit.TabIndex = 75
        '
        'comb_blocknummer
        '
        Me.comb_blocknummer.FormattingEnabled = True
        Me.comb_blocknummer.Location = New System.Drawing.Point(135, 225)
        Me.comb_blocknummer.Name = "comb_blocknummer"
        Me.comb_blocknummer.Size = New System.Drawing.Size(96, 21)
        Me.comb_blocknummer.TabIndex = 76
        '
        'dialog_fbc2000
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 315)
        Me.Controls.Add(Me.comb_blocknummer)
        Me.Controls.Add(Me.comb_tueroeffnerzeit)
        Me.Controls.Add(Me.l_tueroeffnerzeit)
        Me.Controls.Add(Me.l_blocknummer)
        Me.Controls.Add(Me.l_Bezeichnung)
        Me.Controls.Add(Me.tb_bezeichnung)
        Me.Controls.Add(Me.l_Bemerkung)
        Me.Controls.Add(Me.tb_bemerkung)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_fbc2000"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_fbc2000"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents l_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents l_Bemerkung As System.Windows.Forms.Label
    Friend WithEvents tb_bemerkung As System.Windows.Forms.RichTextBox
    Friend WithEvents l_blocknummer As System.Windows.Forms.Label
    Friend WithEvents l_tueroeffnerzeit As System.Windows.Forms.Label
    Friend WithEvents comb_tueroeffnerzeit As System.Windows.Forms.ComboBox
    Friend WithEvents comb_blocknummer As System.Windows.Forms.ComboBox
End Class
