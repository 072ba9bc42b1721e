<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_fvm1000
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
        Me.tp_control = New System.Windows.Forms.TabControl()
        Me.tp_Allgemein = New System.Windows.Forms.TabPage()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.l_software = New System.Windows.Forms.Label()
        Me.cbox_mode = New System.Windows.Forms.ComboBox()
        Me.cbox_grenzas = New CymeLin.as_combobox()
        Me.cbox_pictureseries = New CymeLin.as_combobox()
        Me.cbox_picturetimeout = New CymeLin.as_combobox()
        Me.cbox_TimeBetweenPicture = New CymeLin.as_combobox()
        Me.cbox_ShowTimeout = New CymeLin.as_combobox()
        Me.tb_mastercode = New CymeLin.seriennummer()
        Me.cb_Encryption = New System.Windows.Forms.CheckBox()
        Me.cb_SummerWinterTime = New System.Windows.Forms.CheckBox()
        Me.cb_prog_ir = New System.Windows.Forms.CheckBox()
        Me.cb_SMS_Feature = New System.Windows.Forms.CheckBox()
        Me.cbox_SMS_Group = New CymeLin.as_combobox()
        Me.cbox_DateLayout = New CymeLin.as_combobox()
        Me.l_weitereBilder = New System.Windows.Forms.Label()
        Me.l_Kurzmitteilungsgruppe = New System.Windows.Forms.Label()
        Me.b_DatumZeit = New System.Windows.Forms.Button()
        Me.l_Datumsformat = New System.Windows.Forms.Label()
        Me.l_TimeoutBildwiedergabe = New System.Windows.Forms.Label()
        Me.l_Annahmeverzoegerung = New System.Windows.Forms.Label()
        Me.l_AnzahlBilder = New System.Windows.Forms.Label()
        Me.l_Betriebsmodus = New System.Windows.Forms.Label()
        Me.l_mastercode = New System.Windows.Forms.Label()
        Me.l_GrenzVideoAS = New System.Windows.Forms.Label()
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox()
        Me.l_Bemerkung = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.l_Bezeichnung = New System.Windows.Forms.Label()
        Me.tp_Seriennummern = New System.Windows.Forms.TabPage()
        Me.l_SN2 = New System.Windows.Forms.Label()
        Me.l_SN1 = New System.Windows.Forms.Label()
        Me.l_Bezeichnung_SN = New System.Windows.Forms.Label()
        Me.tp_control.SuspendLayout()
        Me.tp_Allgemein.SuspendLayout()
        Me.gb_version.SuspendLayout()
        Me.tp_Seriennummern.SuspendLayout()
        Me.SuspendLayout()
        '
        'tp_control
        '
        Me.tp_control.Controls.Add(Me.tp_Allgemein)
        Me.tp_control.Controls.Add(Me.tp_Seriennummern)
        Me.tp_control.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tp_control.Location = New System.Drawing.Point(0, 0)
        Me.tp_control.Name = "tp_control"
        Me.tp_control.SelectedIndex = 0
        Me.tp_control.Size = New System.Drawing.Size(899, 619)
        Me.tp_control.TabIndex = 1
        '
        'tp_Allgemein
        '
        Me.tp_Allgemein.BackColor = System.Drawing.SystemColors.Control
        Me.tp_Allgemein.Controls.Add(Me.gb_version)
        Me.tp_Allgemein.Controls.Add(Me.cbox_mode)
        Me.tp_Allgemein.Controls.Add(Me.cbox_grenzas)
        Me.tp_Allgemein.Controls.Add(Me.cbox_pictureseries)
        Me.tp_Allgemein.Controls.Add(Me.cbox_picturetimeout)
        Me.tp_Allgemein.Controls.Add(Me.cbox_TimeBetweenPicture)
        Me.tp_Allgemein.Controls.Add(Me.cbox_ShowTimeout)
        Me.tp_Allgemein.Controls.Add(Me.tb_mastercode)
        Me.tp_Allgemein.Controls.Add(Me.cb_Encryption)
        Me.tp_Allgemein.Controls.Add(Me.cb_SummerWinterTime)
        Me.tp_Allgemein.Controls.Add(Me.cb_prog_ir)
        Me.tp_Allgemein.Controls.Add(Me.cb_SMS_Feature)
        Me.tp_Allgemein.Controls.Add(Me.cbox_SMS_Group)
        Me.tp_Allgemein.Controls.Add(Me.cbox_DateLayout)
        Me.tp_Allgemein.Controls.Add(Me.l_weitereBilder)
        Me.tp_Allgemein.Controls.Add(Me.l_Kurzmitteilungsgruppe)
        Me.tp_Allgemein.Controls.Add(Me.b_DatumZeit)
        Me.tp_Allgemein.Controls.Add(Me.l_Datumsformat)
        Me.tp_Allgemein.Controls.Add(Me.l_TimeoutBildwiedergabe)
        Me.tp_Allgemein.Controls.Add(Me.l_Annahmeverzoegerung)
        Me.tp_Allgemein.Controls.Add(Me.l_AnzahlBilder)
        Me.tp_Allgemein.Controls.Add(Me.l_Betriebsmodus)
        Me.tp_Allgemein.Controls.Add(Me.l_mastercode)
        Me.tp_Allgemein.Controls.Add(Me.l_GrenzVideoAS)
        Me.tp_Allgemein.Controls.Add(Me.tb_bemerkung)
        Me.tp_Allgemein.Controls.Add(Me.l_Bemerkung)
        Me.tp_Allgemein.Controls.Add(Me.tb_bezeichnung)
        Me.tp_Allgemein.Controls.Add(Me.l_Bezeichnung)
        Me.tp_Allgemein.Location = New System.Drawing.Point(4, 22)
        Me.tp_Allgemein.Name = "tp_Allgemein"
        Me.tp_Allgemein.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Allgemein.Size = New System.Drawing.Size(891, 593)
        Me.tp_Allgemein.TabIndex = 0
        Me.tp_Allgemein.Text = "Allgemein"
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(634, 63)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(118, 56)
        Me.gb_version.TabIndex = 189
        Me.gb_version.TabStop = False
        Me.gb_version.Text = "Version"
        '
        'l_hardware
        '
        Me.l_hardware.AutoSize = True
        Me.l_hardware.Location = New System.Drawing.Point(6, 34)
        Me.l_hardware.Name = "l_hardware"
        Me.l_hardware.Size = New System.Drawing.Size(53, 13)
        Me.l_hardware.TabIndex = 1
        Me.l_hardware.Text = "Harware: "
        '
        'l_software
        '
        Me.l_software.AutoSize = True
        Me.l_software.Location = New System.Drawing.Point(6, 16)
        Me.l_software.Name = "l_software"
        Me.l_software.Size = New System.Drawing.Size(55, 13)
        Me.l_software.TabIndex = 0
        Me.l_software.Text = "Software: "
        '
        'cbox_mode
        '
        Me.cbox_mode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_mode.FormattingEnabled = True
        Me.cbox_mode.Items.AddRange(New Object() {"EFH", "BASIC", "COMFORT", "SIMPLE COMFORT"})
        Me.cbox_mode.Location = New System.Drawing.Point(230, 113)
        Me.cbox_mode.Name = "cbox_mode"
        Me.cbox_mode.Size = New System.Drawing.Size(121, 21)
        Me.cbox_mode.TabIndex = 176
        '
        'cbox_grenzas
        '
        Me.cbox_grenzas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_grenzas.FormattingEnabled = True
        Me.cbox_grenzas.Items.AddRange(New Object() {"0", "1"})
        Me.cbox_grenzas.Location = New System.Drawing.Point(251, 154)
        Me.cbox_grenzas.Name = "cbox_grenzas"
        Me.cbox_grenzas.Size = New System.Drawing.Size(100, 21)
        Me.cbox_grenzas.TabIndex = 169
        '
        'cbox_pictureseries
        '
        Me.cbox_pictureseries.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_pictureseries.FormattingEnabled = True
        Me.cbox_pictureseries.Location = New System.Drawing.Point(251, 192)
        Me.cbox_pictureseries.Name = "cbox_pictureseries"
        Me.cbox_pictureseries.Size = New System.Drawing.Size(100, 21)
        Me.cbox_pictureseries.TabIndex = 178
        '
        'cbox_picturetimeout
        '
        Me.cbox_picturetimeout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_picturetimeout.FormattingEnabled = True
        Me.cbox_picturetimeout.Location = New System.Drawing.Point(251, 226)
        Me.cbox_picturetimeout.Name = "cbox_picturetimeout"
        Me.cbox_picturetimeout.Size = New System.Drawing.Size(100, 21)
        Me.cbox_picturetimeout.TabIndex = 180
        '
        'cbox_TimeBetweenPicture
        '
        Me.cbox_TimeBetweenPicture.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_TimeBetweenPicture.FormattingEnabled = True
        Me.cbox_TimeBetweenPicture.Location = New System.Drawing.Point(251, 257)
        Me.cbox_TimeBetweenPicture.Name = "cbox_TimeBetweenPicture"
        Me.cbox_TimeBetweenPicture.Size = New System.Drawing.Size(100, 21)
        Me.cbox_TimeBetweenPicture.TabIndex = 193
        '
        'cbox_ShowTimeout
        '
        Me.cbox_ShowTimeout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_ShowTimeout.FormattingEnabled = True
        Me.cbox_ShowTimeout.Location = New System.Drawing.Point(251, 287)
        Me.cbox_ShowTimeout.Name = "cbox_ShowTimeout"
        Me.cbox_ShowTimeout.Size = New System.Drawing.Size(100, 21)
        Me.cbox_ShowTimeout.TabIndex = 182
        '
        'tb_mastercode
        '
        Me.tb_mastercode.AllowDrop = True
        Me.tb_mastercode.Location = New System.Drawing.Point(251, 335)
        Me.tb_mastercode.MaxLength = 7
        Me.tb_mastercode.Name = "tb_mastercode"
        Me.tb_mastercode.Size = New System.Drawing.Size(100, 20)
        Me.tb_mastercode.TabIndex = 172
        '
        'cb_Encryption
        '
        Me.cb_Encryption.AutoSize = True
        Me.cb_Encryption.Location = New System.Drawing.Point(400, 191)
        Me.cb_Encryption.Name = "cb_Encryption"
        Me.cb_Encryption.Size = New System.Drawing.Size(119, 17)
        Me.cb_Encryption.TabIndex = 173
        Me.cb_Encryption.Text = "Bildverschlüsselung"
        Me.cb_Encryption.UseVisualStyleBackColor = True
        '
        'cb_SummerWinterTime
        '
        Me.cb_SummerWinterTime.AutoSize = True
        Me.cb_SummerWinterTime.Location = New System.Drawing.Point(400, 214)
        Me.cb_SummerWinterTime.Name = "cb_SummerWinterTime"
        Me.cb_SummerWinterTime.Size = New System.Drawing.Size(140, 17)
        Me.cb_SummerWinterTime.TabIndex = 174
        Me.cb_SummerWinterTime.Text = "Sommerzeit automatisch"
        Me.cb_SummerWinterTime.UseVisualStyleBackColor = True
        '
        'cb_prog_ir
        '
        Me.cb_prog_ir.AutoSize = True
        Me.cb_prog_ir.Location = New System.Drawing.Point(400, 237)
        Me.cb_prog_ir.Name = "cb_prog_ir"
        Me.cb_prog_ir.Size = New System.Drawing.Size(206, 17)
        Me.cb_prog_ir.TabIndex = 191
        Me.cb_prog_ir.Text = "Programmierung mit IR-Fernbedienung"
        Me.cb_prog_ir.UseVisualStyleBackColor = True
        '
        'cb_SMS_Feature
        '
        Me.cb_SMS_Feature.AutoSize = True
        Me.cb_SMS_Feature.Location = New System.Drawing.Point(400, 260)
        Me.cb_SMS_Feature.Name = "cb_SMS_Feature"
        Me.cb_SMS_Feature.Size = New System.Drawing.Size(159, 17)
        Me.cb_SMS_Feature.TabIndex = 186
        Me.cb_SMS_Feature.Text = "Kurzmitteilungen empfangen"
        Me.cb_SMS_Feature.UseVisualStyleBackColor = True
        '
        'cbox_SMS_Group
        '
        Me.cbox_SMS_Group.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_SMS_Group.FormattingEnabled = True
        Me.cbox_SMS_Group.Location = New System.Drawing.Point(553, 284)
        Me.cbox_SMS_Group.Name = "cbox_SMS_Group"
        Me.cbox_SMS_Group.Size = New System.Drawing.Size(48, 21)
        Me.cbox_SMS_Group.TabIndex = 188
        '
        'cbox_DateLayout
        '
        Me.cbox_DateLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_DateLayout.FormattingEnabled = True
        Me.cbox_DateLayout.Items.AddRange(New Object() {"5s"})
        Me.cbox_DateLayout.Location = New System.Drawing.Point(498, 325)
        Me.cbox_DateLayout.Name = "cbox_DateLayout"
        Me.cbox_DateLayout.Size = New System.Drawing.Size(103, 21)
        Me.cbox_DateLayout.TabIndex = 184
        '
        'l_weitereBilder
        '
        Me.l_weitereBilder.AutoSize = True
        Me.l_weitereBilder.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_weitereBilder.Location = New System.Drawing.Point(36, 260)
        Me.l_weitereBilder.Name = "l_weitereBilder"
        Me.l_weitereBilder.Size = New System.Drawing.Size(136, 13)
        Me.l_weitereBilder.TabIndex = 192
        Me.l_weitereBilder.Text = "weitere Bilder speichern in: "
        '
        'l_Kurzmitteilungsgruppe
        '
        Me.l_Kurzmitteilungsgruppe.AutoSize = True
        Me.l_Kurzmitteilungsgruppe.Location = New System.Drawing.Point(397, 287)
        Me.l_Kurzmitteilungsgruppe.Name = "l_Kurzmitteilungsgruppe"
        Me.l_Kurzmitteilungsgruppe.Size = New System.Drawing.Size(113, 13)
        Me.l_Kurzmitteilungsgruppe.TabIndex = 187
        Me.l_Kurzmitteilungsgruppe.Text = "Kurzmitteilungsgruppe:"
        '
        'b_DatumZeit
        '
        Me.b_DatumZeit.Location = New System.Drawing.Point(394, 376)
        Me.b_DatumZeit.Name = "b_DatumZeit"
        Me.b_DatumZeit.Size = New System.Drawing.Size(207, 42)
        Me.b_DatumZeit.TabIndex = 185
        Me.b_DatumZeit.Text = "Datum / Uhrzeit stellen"
        Me.b_DatumZeit.UseVisualStyleBackColor = True
        '
        'l_Datumsformat
        '
        Me.l_Datumsformat.AutoSize = True
        Me.l_Datumsformat.Location = New System.Drawing.Point(397, 328)
        Me.l_Datumsformat.Name = "l_Datumsformat"
        Me.l_Datumsformat.Size = New System.Drawing.Size(75, 13)
        Me.l_Datumsformat.TabIndex = 183
        Me.l_Datumsformat.Text = "Datumsformat:"
        '
        'l_TimeoutBildwiedergabe
        '
        Me.l_TimeoutBildwiedergabe.AutoSize = True
        Me.l_TimeoutBildwiedergabe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_TimeoutBildwiedergabe.Location = New System.Drawing.Point(36, 290)
        Me.l_TimeoutBildwiedergabe.Name = "l_TimeoutBildwiedergabe"
        Me.l_TimeoutBildwiedergabe.Size = New System.Drawing.Size(123, 13)
        Me.l_TimeoutBildwiedergabe.TabIndex = 181
        Me.l_TimeoutBildwiedergabe.Text = "Timeout Bildwiedergabe:"
        '
        'l_Annahmeverzoegerung
        '
        Me.l_Annahmeverzoegerung.AutoSize = True
        Me.l_Annahmeverzoegerung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Annahmeverzoegerung.Location = New System.Drawing.Point(36, 229)
        Me.l_Annahmeverzoegerung.Name = "l_Annahmeverzoegerung"
        Me.l_Annahmeverzoegerung.Size = New System.Drawing.Size(117, 13)
        Me.l_Annahmeverzoegerung.TabIndex = 179
        Me.l_Annahmeverzoegerung.Text = "Aufnahmeverzögerung:"
        '
        'l_AnzahlBilder
        '
        Me.l_AnzahlBilder.AutoSize = True
        Me.l_AnzahlBilder.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_AnzahlBilder.Location = New System.Drawing.Point(36, 195)
        Me.l_AnzahlBilder.Name = "l_AnzahlBilder"
        Me.l_AnzahlBilder.Size = New System.Drawing.Size(120, 13)
        Me.l_AnzahlBilder.TabIndex = 177
        Me.l_AnzahlBilder.Text = "Anzahl Bilder pro Türruf:"
        '
        'l_Betriebsmodus
        '
        Me.l_Betriebsmodus.AutoSize = True
        Me.l_Betriebsmodus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Betriebsmodus.Location = New System.Drawing.Point(36, 116)
        Me.l_Betriebsmodus.Name = "l_Betriebsmodus"
        Me.l_Betriebsmodus.Size = New System.Drawing.Size(79, 13)
        Me.l_Betriebsmodus.TabIndex = 175
        Me.l_Betriebsmodus.Text = "Betriebsmodus:"
        '
        'l_mastercode
        '
        Me.l_mastercode.AutoSize = True
        Me.l_mastercode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_mastercode.Location = New System.Drawing.Point(36, 335)
        Me.l_mastercode.Name = "l_mastercode"
        Me.l_mastercode.Size = New System.Drawing.Size(63, 13)
        Me.l_mastercode.TabIndex = 171
        Me.l_mastercode.Text = "Mastercode"
        '
        'l_GrenzVideoAS
        '
        Me.l_GrenzVideoAS.AutoSize = True
        Me.l_GrenzVideoAS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_GrenzVideoAS.Location = New System.Drawing.Point(36, 157)
        Me.l_GrenzVideoAS.Name = "l_GrenzVideoAS"
        Me.l_GrenzVideoAS.Size = New System.Drawing.Size(82, 13)
        Me.l_GrenzVideoAS.TabIndex = 168
        Me.l_GrenzVideoAS.Text = "Grenz-Video-AS"
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(400, 79)
        Me.tb_bemerkung.MaxLength = 1000
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(176, 96)
        Me.tb_bemerkung.TabIndex = 154
        Me.tb_bemerkung.Text = ""
        '
        'l_Bemerkung
        '
        Me.l_Bemerkung.AutoSize = True
        Me.l_Bemerkung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Bemerkung.Location = New System.Drawing.Point(397, 63)
        Me.l_Bemerkung.Name = "l_Bemerkung"
        Me.l_Bemerkung.Size = New System.Drawing.Size(67, 13)
        Me.l_Bemerkung.TabIndex = 157
        Me.l_Bemerkung.Text = "Bemerkung :"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(230, 79)
        Me.tb_bezeichnung.MaxLength = 50
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(121, 20)
        Me.tb_bezeichnung.TabIndex = 151
        '
        'l_Bezeichnung
        '
        Me.l_Bezeichnung.AutoSize = True
        Me.l_Bezeichnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Bezeichnung.Location = New System.Drawing.Point(36, 82)
        Me.l_Bezeichnung.Name = "l_Bezeichnung"
        Me.l_Bezeichnung.Size = New System.Drawing.Size(72, 13)
        Me.l_Bezeichnung.TabIndex = 156
        Me.l_Bezeichnung.Text = "Bezeichnung:"
        '
        'tp_Seriennummern
        '
        Me.tp_Seriennummern.BackColor = System.Drawing.SystemColors.Control
        Me.tp_Seriennummern.Controls.Add(Me.l_SN2)
        Me.tp_Seriennummern.Controls.Add(Me.l_SN1)
        Me.tp_Seriennummern.Controls.Add(Me.l_Bezeichnung_SN)
        Me.tp_Seriennummern.Location = New System.Drawing.Point(4, 22)
        Me.tp_Seriennummern.Name = "tp_Seriennummern"
        Me.tp_Seriennummern.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_Seriennummern.Size = New System.Drawing.Size(891, 593)
        Me.tp_Seriennummern.TabIndex = 1
        Me.tp_Seriennummern.Text = "Seriennummern"
        '
        'l_SN2
        '
        Me.l_SN2.AutoSize = True
        Me.l_SN2.Location = New System.Drawing.Point(453, 5)
        Me.l_SN2.Name = "l_SN2"
        Me.l_SN2.Size = New System.Drawing.Size(83, 13)
        Me.l_SN2.TabIndex = 165
        Me.l_SN2.Text = "Seriennummer 2"
        '
        'l_SN1
        '
        Me.l_SN1.AutoSize = True
        Me.l_SN1.Location = New System.Drawing.Point(341, 5)
        Me.l_SN1.Name = "l_SN1"
        Me.l_SN1.Size = New System.Drawing.Size(83, 13)
        Me.l_SN1.TabIndex = 164
        Me.l_SN1.Text = "Seriennummer 1"
        '
        'l_Bezeichnung_SN
        '
        Me.l_Bezeichnung_SN.AutoSize = True
        Me.l_Bezeichnung_SN.Location = New System.Drawing.Point(57, 5)
        Me.l_Bezeichnung_SN.Name = "l_Bezeichnung_SN"
        Me.l_Bezeichnung_SN.Size = New System.Drawing.Size(69, 13)
        Me.l_Bezeichnung_SN.TabIndex = 163
        Me.l_Bezeichnung_SN.Text = "Bezeichnung"
        '
        'dialog_fvm1000
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(899, 619)
        Me.Controls.Add(Me.tp_control)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_fvm1000"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_fvm1000"
        Me.tp_control.ResumeLayout(False)
        Me.tp_Allgemein.ResumeLayout(False)
        Me.tp_Allgemein.PerformLayout()
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        Me.tp_Seriennummern.ResumeLayout(False)
        Me.tp_Seriennummern.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tp_control As System.Windows.Forms.TabControl
    Friend WithEvents tp_Allgemein As System.Windows.Forms.TabPage
    Friend WithEvents cb_SummerWinterTime As System.Windows.Forms.CheckBox
    Friend WithEvents cb_Encryption As System.Windows.Forms.CheckBox
    Friend WithEvents l_mastercode As System.Windows.Forms.Label
    Friend WithEvents tb_mastercode As CymeLin.seriennummer
    Friend WithEvents l_GrenzVideoAS As System.Windows.Forms.Label
    Friend WithEvents cbox_grenzas As CymeLin.as_combobox
    Friend WithEvents tb_bemerkung As System.Windows.Forms.RichTextBox
    Friend WithEvents l_Bemerkung As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents l_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents tp_Seriennummern As System.Windows.Forms.TabPage
    Friend WithEvents l_AnzahlBilder As System.Windows.Forms.Label
    Friend WithEvents cbox_mode As System.Windows.Forms.ComboBox
    Friend WithEvents l_Betriebsmodus As System.Windows.Forms.Label
    Friend WithEvents b_DatumZeit As System.Windows.Forms.Button
    Friend WithEvents cbox_DateLayout As CymeLin.as_combobox
    Friend WithEvents l_Datumsformat As System.Windows.Forms.Label
    Friend WithEvents cbox_ShowTimeout As CymeLin.as_combobox
    Friend WithEvents l_TimeoutBildwiedergabe As System.Windows.Forms.Label
    Friend WithEvents cbox_picturetimeout As CymeLin.as_combobox
    Friend WithEvents l_Annahmeverzoegerung As System.Windows.Forms.Label
    Friend WithEvents cbox_pictureseries As CymeLin.as_combobox
    Friend WithEvents l_SN2 As System.Windows.Forms.Label
    Friend WithEvents l_SN1 As System.Windows.Forms.Label
    Friend WithEvents l_Bezeichnung_SN As System.Windows.Forms.Label
    Friend WithEvents cbox_SMS_Group As CymeLin.as_combobox
    Friend WithEvents l_Kurzmitteilungsgruppe As System.Windows.Forms.Label
    Friend WithEvents cb_SMS_Feature As System.Windows.Forms.CheckBox
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents l_software As System.Windows.Forms.Label
    Friend WithEvents cb_prog_ir As System.Windows.Forms.CheckBox
    Friend WithEvents cbox_TimeBetweenPicture As CymeLin.as_combobox
    Friend WithEvents l_weitereBilder As System.Windows.Forms.Label
End Class
