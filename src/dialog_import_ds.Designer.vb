<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_import_ds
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.b_all_ds_add = New System.Windows.Forms.Button()
        Me.b_schliessen = New System.Windows.Forms.Button()
        Me.b_select_ds_add = New System.Windows.Forms.Button()
        Me.b_laden = New System.Windows.Forms.Button()
        Me.cbox_ami11110 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.s_index = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ApartmentColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PhoneColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialNumber2Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Function2Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialNumber1Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Function1Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.s_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gridview_display = New System.Windows.Forms.DataGridView()
        CType(Me.gridview_display, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'b_all_ds_add
        '
        Me.b_all_ds_add.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.b_all_ds_add.Location = New System.Drawing.Point(41, 363)
        Me.b_all_ds_add.Name = "b_all_ds_add"
        Me.b_all_ds_add.Size = New System.Drawing.Size(218, 23)
        Me.b_all_ds_add.TabIndex = 0
        Me.b_all_ds_add.Text = "Alle Datensätze importieren"
        '
        'b_schliessen
        '
        Me.b_schliessen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.b_schliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.b_schliessen.Location = New System.Drawing.Point(489, 363)
        Me.b_schliessen.Name = "b_schliessen"
        Me.b_schliessen.Size = New System.Drawing.Size(218, 23)
        Me.b_schliessen.TabIndex = 1
        Me.b_schliessen.Text = "Schließen"
        '
        'b_select_ds_add
        '
        Me.b_select_ds_add.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.b_select_ds_add.Location = New System.Drawing.Point(265, 363)
        Me.b_select_ds_add.Name = "b_select_ds_add"
        Me.b_select_ds_add.Size = New System.Drawing.Size(218, 23)
        Me.b_select_ds_add.TabIndex = 155
        Me.b_select_ds_add.Text = "Markierte Datensätze importieren"
        '
        'b_laden
        '
        Me.b_laden.Location = New System.Drawing.Point(294, 39)
        Me.b_laden.Name = "b_laden"
        Me.b_laden.Size = New System.Drawing.Size(164, 23)
        Me.b_laden.TabIndex = 156
        Me.b_laden.Text = "Datensätze laden"
        Me.b_laden.UseVisualStyleBackColor = True
        '
        'cbox_ami11110
        '
        Me.cbox_ami11110.FormattingEnabled = True
        Me.cbox_ami11110.Location = New System.Drawing.Point(112, 41)
        Me.cbox_ami11110.Name = "cbox_ami11110"
        Me.cbox_ami11110.Size = New System.Drawing.Size(138, 21)
        Me.cbox_ami11110.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "AMI11110:"
        '
        's_index
        '
        Me.s_index.HeaderText = "Index"
        Me.s_index.Name = "s_index"
        Me.s_index.ReadOnly = True
        Me.s_index.Visible = False
        '
        'ApartmentColumn
        '
        Me.ApartmentColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ApartmentColumn.HeaderText = "Apartmentnummer"
        Me.ApartmentColumn.Name = "ApartmentColumn"
        Me.ApartmentColumn.ReadOnly = True
        Me.ApartmentColumn.Width = 117
        '
        'PhoneColumn
        '
        Me.PhoneColumn.HeaderText = "Telefonnummer"
        Me.PhoneColumn.Name = "PhoneColumn"
        Me.PhoneColumn.ReadOnly = True
        Me.PhoneColumn.Visible = False
        '
        'SerialNumber2Column
        '
        Me.SerialNumber2Column.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.SerialNumber2Column.HeaderText = "2. Seriennummer"
        Me.SerialNumber2Column.Name = "SerialNumber2Column"
        Me.SerialNumber2Column.ReadOnly = True
        Me.SerialNumber2Column.Width = 111
        '
        'Function2Column
        '
        Me.Function2Column.HeaderText = "2. Funktion"
        Me.Function2Column.Name = "Function2Column"
        Me.Function2Column.ReadOnly = True
        Me.Function2Column.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'SerialNumber1Column
        '
        Me.SerialNumber1Column.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SerialNumber1Column.DefaultCellStyle = DataGridViewCellStyle1
        Me.SerialNumber1Column.HeaderText = "1. Seriennummer"
        Me.SerialNumber1Column.Name = "SerialNumber1Column"
        Me.SerialNumber1Column.ReadOnly = True
        Me.SerialNumber1Column.Width = 111
        '
        'Function1Column
        '
        Me.Function1Column.HeaderText = "1. Funktion"
        Me.Function1Column.Name = "Function1Column"
        Me.Function1Column.ReadOnly = True
        Me.Function1Column.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        's_Name
        '
        Me.s_Name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.s_Name.HeaderText = "Name"
        Me.s_Name.Name = "s_Name"
        Me.s_Name.ReadOnly = True
        Me.s_Name.Width = 60
        '
        'gridview_display
        '
        Me.gridview_display.AllowUserToAddRows = False
        Me.gridview_display.AllowUserToDeleteRows = False
        Me.gridview_display.AllowUserToOrderColumns = True
        Me.gridview_display.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridview_display.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridview_display.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridview_display.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.s_Name, Me.Function1Column, Me.SerialNumber1Column, Me.Function2Column, Me.SerialNumber2Column, Me.PhoneColumn, Me.ApartmentColumn, Me.s_index})
        Me.gridview_display.Location = New System.Drawing.Point(41, 93)
        Me.gridview_display.Name = "gridview_display"
        Me.gridview_display.ReadOnly = True
        Me.gridview_display.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridview_display.Size = New System.Drawing.Size(666, 241)
        Me.gridview_display.TabIndex = 154
        '
        'dialog_import_ds
        '
        Me.AcceptButton = Me.b_all_ds_add
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.b_schliessen
        Me.ClientSize = New System.Drawing.Size(766, 420)
        Me.Controls.Add(Me.b_laden)
        Me.Controls.Add(Me.b_select_ds_add)
        Me.Controls.Add(Me.b_schliessen)
        Me.Controls.Add(Me.b_all_ds_add)
        Me.Controls.Add(Me.gridview_display)
        Me.Controls.Add(Me.cbox_ami11110)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_import_ds"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_import_ds"
        CType(Me.gridview_display, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents b_all_ds_add As System.Windows.Forms.Button
    Friend WithEvents b_schliessen As System.Windows.Forms.Button
    Friend WithEvents b_select_ds_add As System.Windows.Forms.Button
    Friend WithEvents b_laden As System.Windows.Forms.Button
    Friend WithEvents cbox_ami11110 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents s_index As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ApartmentColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhoneColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNumber2Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Function2Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNumber1Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Function1Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents s_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gridview_display As System.Windows.Forms.DataGridView
End Class
