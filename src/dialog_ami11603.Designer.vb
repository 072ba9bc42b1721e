<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_ami11603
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabAllg = New System.Windows.Forms.TabPage()
        Me.TabEintraege = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_bemerkung = New System.Windows.Forms.TextBox()
        Me.l_as = New System.Windows.Forms.Label()
        Me.cbox_as = New CymeLin.as_combobox()
        Me.cb_startbild = New System.Windows.Forms.CheckBox()
        Me.b_startbild = New System.Windows.Forms.Button()
        Me.cb_fbo1100 = New System.Windows.Forms.CheckBox()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_software = New System.Windows.Forms.Label()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.gridview_display = New System.Windows.Forms.DataGridView()
        Me.b_hinzufuegen = New System.Windows.Forms.Button()
        Me.b_bearbeiten = New System.Windows.Forms.Button()
        Me.b_Loeschen = New System.Windows.Forms.Button()
        Me.b_AlleLoeschen = New System.Windows.Forms.Button()
        Me.Spalte0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Spalte1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Spalte2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Spalte3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Spalte4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Spalte5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gridview_display, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabAllg)
        Me.TabControl1.Controls.Add(Me.TabEintraege)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Size = New System.Drawing.Size(1000, 570)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 0
        '
        'TabAllg
        '
        Me.TabAllg.Controls.Add(Me.Label1)
        Me.TabAllg.Controls.Add(Me.tb_bezeichnung)
        Me.TabAllg.Controls.Add(Me.Label2)
        Me.TabAllg.Controls.Add(Me.tb_bemerkung)
        Me.TabAllg.Controls.Add(Me.l_as)
        Me.TabAllg.Controls.Add(Me.cbox_as)
        Me.TabAllg.Controls.Add(Me.cb_startbild)
        Me.TabAllg.Controls.Add(Me.b_startbild)
        Me.TabAllg.Controls.Add(Me.cb_fbo1100)
        Me.TabAllg.Controls.Add(Me.gb_version)
        Me.TabAllg.Text = "Allgemein"
        Me.TabAllg.Name = "TabAllg"
        Me.TabAllg.TabIndex = 1
        '
        'TabEintraege
        '
        Me.TabEintraege.Controls.Add(Me.gridview_display)
        Me.TabEintraege.Controls.Add(Me.b_hinzufuegen)
        Me.TabEintraege.Controls.Add(Me.b_bearbeiten)
        Me.TabEintraege.Controls.Add(Me.b_Loeschen)
        Me.TabEintraege.Controls.Add(Me.b_AlleLoeschen)
        Me.TabEintraege.Text = "Einträge"
        Me.TabEintraege.Name = "TabEintraege"
        Me.TabEintraege.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Bezeichnung:"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 3
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(130, 20)
        Me.tb_bezeichnung.Size = New System.Drawing.Size(150, 20)
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 53)
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Bemerkung:"
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 5
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(130, 50)
        Me.tb_bemerkung.Size = New System.Drawing.Size(150, 70)
        Me.tb_bemerkung.Multiline = True
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.TabIndex = 6
        '
        'l_as
        '
        Me.l_as.Location = New System.Drawing.Point(20, 143)
        Me.l_as.AutoSize = True
        Me.l_as.Text = "AS-Adresse"
        Me.l_as.Name = "l_as"
        Me.l_as.TabIndex = 7
        '
        'cbox_as
        '
        Me.cbox_as.Location = New System.Drawing.Point(130, 140)
        Me.cbox_as.Size = New System.Drawing.Size(70, 21)
        Me.cbox_as.Name = "cbox_as"
        Me.cbox_as.TabIndex = 8
        '
        'cb_startbild
        '
        Me.cb_startbild.Location = New System.Drawing.Point(20, 180)
        Me.cb_startbild.AutoSize = True
        Me.cb_startbild.Text = "Startbildschirm anzeigen"
        Me.cb_startbild.Name = "cb_startbild"
        Me.cb_startbild.TabIndex = 9
        '
        'b_startbild
        '
        Me.b_startbild.Location = New System.Drawing.Point(250, 176)
        Me.b_startbild.Size = New System.Drawing.Size(150, 23)
        Me.b_startbild.Text = "Startbildschirm"
        Me.b_startbild.Name = "b_startbild"
        Me.b_startbild.TabIndex = 10
        '
        'cb_fbo1100
        '
        Me.cb_fbo1100.Location = New System.Drawing.Point(20, 215)
        Me.cb_fbo1100.AutoSize = True
        Me.cb_fbo1100.Text = "FBO1100"
        Me.cb_fbo1100.Name = "cb_fbo1100"
        Me.cb_fbo1100.TabIndex = 11
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Location = New System.Drawing.Point(430, 20)
        Me.gb_version.Size = New System.Drawing.Size(160, 56)
        Me.gb_version.Text = "Version"
        Me.gb_version.Name = "gb_version"
        Me.gb_version.TabIndex = 12
        '
        'l_software
        '
        Me.l_software.Location = New System.Drawing.Point(6, 16)
        Me.l_software.AutoSize = True
        Me.l_software.Name = "l_software"
        Me.l_software.TabIndex = 13
        '
        'l_hardware
        '
        Me.l_hardware.Location = New System.Drawing.Point(6, 34)
        Me.l_hardware.AutoSize = True
        Me.l_hardware.Name = "l_hardware"
        Me.l_hardware.TabIndex = 14
        '
        'gridview_display
        '
        Me.gridview_display.AllowUserToAddRows = False
        Me.gridview_display.AllowUserToDeleteRows = False
        Me.gridview_display.ReadOnly = True
        Me.gridview_display.RowHeadersVisible = False
        Me.gridview_display.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridview_display.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridview_display.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Spalte0, Me.Spalte1, Me.Spalte2, Me.Spalte3, Me.Spalte4, Me.Spalte5})
        Me.gridview_display.Location = New System.Drawing.Point(10, 10)
        Me.gridview_display.Size = New System.Drawing.Size(800, 500)
        Me.gridview_display.Name = "gridview_display"
        Me.gridview_display.TabIndex = 15
        '
        'b_hinzufuegen
        '
        Me.b_hinzufuegen.Location = New System.Drawing.Point(820, 10)
        Me.b_hinzufuegen.Size = New System.Drawing.Size(160, 23)
        Me.b_hinzufuegen.Text = "hinzufügen"
        Me.b_hinzufuegen.Name = "b_hinzufuegen"
        Me.b_hinzufuegen.TabIndex = 16
        '
        'b_bearbeiten
        '
        Me.b_bearbeiten.Location = New System.Drawing.Point(820, 40)
        Me.b_bearbeiten.Size = New System.Drawing.Size(160, 23)
        Me.b_bearbeiten.Text = "Bearbeiten"
        Me.b_bearbeiten.Name = "b_bearbeiten"
        Me.b_bearbeiten.TabIndex = 17
        '
        'b_Loeschen
        '
        Me.b_Loeschen.Location = New System.Drawing.Point(820, 70)
        Me.b_Loeschen.Size = New System.Drawing.Size(160, 23)
        Me.b_Loeschen.Text = "Löschen"
        Me.b_Loeschen.Name = "b_Loeschen"
        Me.b_Loeschen.TabIndex = 18
        '
        'b_AlleLoeschen
        '
        Me.b_AlleLoeschen.Location = New System.Drawing.Point(820, 100)
        Me.b_AlleLoeschen.Size = New System.Drawing.Size(160, 23)
        Me.b_AlleLoeschen.Text = "Alle löschen"
        Me.b_AlleLoeschen.Name = "b_AlleLoeschen"
        Me.b_AlleLoeschen.TabIndex = 19
        '
        'Spalte0
        '
        Me.Spalte0.HeaderText = "Name"
        Me.Spalte0.Name = "Spalte0"
        Me.Spalte0.ReadOnly = True
        Me.Spalte0.Width = 160
        '
        'Spalte1
        '
        Me.Spalte1.HeaderText = "SN1"
        Me.Spalte1.Name = "Spalte1"
        Me.Spalte1.ReadOnly = True
        Me.Spalte1.Width = 100
        '
        'Spalte2
        '
        Me.Spalte2.HeaderText = "SN2"
        Me.Spalte2.Name = "Spalte2"
        Me.Spalte2.ReadOnly = True
        Me.Spalte2.Width = 100
        '
        'Spalte3
        '
        Me.Spalte3.HeaderText = "TelNr"
        Me.Spalte3.Name = "Spalte3"
        Me.Spalte3.ReadOnly = True
        Me.Spalte3.Width = 100
        '
        'Spalte4
        '
        Me.Spalte4.HeaderText = "Appartment"
        Me.Spalte4.Name = "Spalte4"
        Me.Spalte4.ReadOnly = True
        Me.Spalte4.Width = 100
        '
        'Spalte5
        '
        Me.Spalte5.HeaderText = "Platz"
        Me.Spalte5.Name = "Spalte5"
        Me.Spalte5.ReadOnly = True
        Me.Spalte5.Width = 100
        Me.Spalte5.Visible = False
        '
        'dialog_ami11603
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1030, 600)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "dialog_ami11603"
        Me.ShowInTaskbar = False
        Me.Text = "dialog_ami11603"
        CType(Me.gridview_display, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabAllg As System.Windows.Forms.TabPage
    Friend WithEvents TabEintraege As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb_bemerkung As System.Windows.Forms.TextBox
    Friend WithEvents l_as As System.Windows.Forms.Label
    Friend WithEvents cbox_as As CymeLin.as_combobox
    Friend WithEvents cb_startbild As System.Windows.Forms.CheckBox
    Friend WithEvents b_startbild As System.Windows.Forms.Button
    Friend WithEvents cb_fbo1100 As System.Windows.Forms.CheckBox
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_software As System.Windows.Forms.Label
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents gridview_display As System.Windows.Forms.DataGridView
    Friend WithEvents b_hinzufuegen As System.Windows.Forms.Button
    Friend WithEvents b_bearbeiten As System.Windows.Forms.Button
    Friend WithEvents b_Loeschen As System.Windows.Forms.Button
    Friend WithEvents b_AlleLoeschen As System.Windows.Forms.Button
    Friend WithEvents Spalte0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Spalte1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Spalte2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Spalte3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Spalte4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Spalte5 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
