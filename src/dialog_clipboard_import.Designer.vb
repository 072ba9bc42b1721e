<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_clipboard_import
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.b_schliessen = New System.Windows.Forms.Button()
        Me.b_all_ds_add = New System.Windows.Forms.Button()
        Me.b_laden = New System.Windows.Forms.Button()
        Me.b_select_ds_add = New System.Windows.Forms.Button()
        Me.gridview_display = New System.Windows.Forms.DataGridView()
        Me.s_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.s_fkt1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.s_sn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.s_fkt2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.s_sn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.s_TelNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.s_anr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.s_index = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gridview_display, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'b_schliessen
        '
        Me.b_schliessen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.b_schliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.b_schliessen.Location = New System.Drawing.Point(470, 345)
        Me.b_schliessen.Name = "b_schliessen"
        Me.b_schliessen.Size = New System.Drawing.Size(218, 23)
        Me.b_schliessen.TabIndex = 158
        Me.b_schliessen.Text = "Schließen"
        '
        'b_all_ds_add
        '
        Me.b_all_ds_add.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.b_all_ds_add.Location = New System.Drawing.Point(22, 345)
        Me.b_all_ds_add.Name = "b_all_ds_add"
        Me.b_all_ds_add.Size = New System.Drawing.Size(218, 23)
        Me.b_all_ds_add.TabIndex = 157
        Me.b_all_ds_add.Text = "Alle Datensätze importieren"
        '
        'b_laden
        '
        Me.b_laden.Location = New System.Drawing.Point(22, 31)
        Me.b_laden.Name = "b_laden"
        Me.b_laden.Size = New System.Drawing.Size(330, 23)
        Me.b_laden.TabIndex = 163
        Me.b_laden.Text = "Datensätze aus Zwischenablage importieren"
        Me.b_laden.UseVisualStyleBackColor = True
        '
        'b_select_ds_add
        '
        Me.b_select_ds_add.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.b_select_ds_add.Location = New System.Drawing.Point(246, 345)
        Me.b_select_ds_add.Name = "b_select_ds_add"
        Me.b_select_ds_add.Size = New System.Drawing.Size(218, 23)
        Me.b_select_ds_add.TabIndex = 162
        Me.b_select_ds_add.Text = "Markierte Datensätze importieren"
        '
        'gridview_display
        '
        Me.gridview_display.AllowUserToAddRows = False
        Me.gridview_display.AllowUserToDeleteRows = False
        Me.gridview_display.AllowUserToOrderColumns = True
        Me.gridview_display.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridview_display.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridview_display.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridview_display.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.s_Name, Me.s_fkt1, Me.s_sn1, Me.s_fkt2, Me.s_sn2, Me.s_TelNr, Me.s_anr, Me.s_index})
        Me.gridview_display.Location = New System.Drawing.Point(26, 78)
        Me.gridview_display.Name = "gridview_display"
        Me.gridview_display.ReadOnly = True
        Me.gridview_display.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridview_display.Size = New System.Drawing.Size(666, 241)
        Me.gridview_display.TabIndex = 164
        '
        's_Name
        '
        Me.s_Name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.s_Name.HeaderText = "Name"
        Me.s_Name.Name = "s_Name"
        Me.s_Name.ReadOnly = True
        Me.s_Name.Width = 60
        '
        's_fkt1
        '
        Me.s_fkt1.HeaderText = "1. Funktion"
        Me.s_fkt1.Name = "s_fkt1"
        Me.s_fkt1.ReadOnly = True
        Me.s_fkt1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        's_sn1
        '
        Me.s_sn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.s_sn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.s_sn1.HeaderText = "1. Seriennummer"
        Me.s_sn1.Name = "s_sn1"
        Me.s_sn1.ReadOnly = True
        Me.s_sn1.Width = 111
        '
        's_fkt2
        '
        Me.s_fkt2.HeaderText = "2. Funktion"
        Me.s_fkt2.Name = "s_fkt2"
        Me.s_fkt2.ReadOnly = True
        Me.s_fkt2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        's_sn2
        '
        Me.s_sn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.s_sn2.HeaderText = "2. Seriennummer"
        Me.s_sn2.Name = "s_sn2"
        Me.s_sn2.ReadOnly = True
        Me.s_sn2.Width = 111
        '
        's_TelNr
        '
        Me.s_TelNr.HeaderText = "Telefonnummer"
        Me.s_TelNr.Name = "s_TelNr"
        Me.s_TelNr.ReadOnly = True
        Me.s_TelNr.Visible = False
        '
        's_anr
        '
        Me.s_anr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.s_anr.HeaderText = "Apartmentnummer"
        Me.s_anr.Name = "s_anr"
        Me.s_anr.ReadOnly = True
        Me.s_anr.Width = 117
        '
        's_index
        '
        Me.s_index.HeaderText = "Index"
        Me.s_index.Name = "s_index"
        Me.s_index.ReadOnly = True
        Me.s_index.Visible = False
        '
        'dialog_clipboard_import
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 396)
        Me.Controls.Add(Me.gridview_display)
        Me.Controls.Add(Me.b_schliessen)
        Me.Controls.Add(Me.b_all_ds_add)
        Me.Controls.Add(Me.b_laden)
        Me.Controls.Add(Me.b_select_ds_add)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_clipboard_import"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_clipboard_import"
        CType(Me.gridview_display, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents b_schliessen As System.Windows.Forms.Button
    Friend WithEvents b_all_ds_add As System.Windows.Forms.Button
    Friend WithEvents b_laden As System.Windows.Forms.Button
    Friend WithEvents b_select_ds_add As System.Windows.Forms.Button
    Friend WithEvents gridview_display As System.Windows.Forms.DataGridView
    Friend WithEvents s_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents s_fkt1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents s_sn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents s_fkt2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents s_sn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents s_TelNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents s_anr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents s_index As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
