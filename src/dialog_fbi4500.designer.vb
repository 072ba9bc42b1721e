<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_fbi4500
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
        Me.l_preselectas1 = New System.Windows.Forms.Label()
        Me.l_preselectas2 = New System.Windows.Forms.Label()
        Me.l_ubertragungsrate = New System.Windows.Forms.Label()
        Me.cbox_uebertragungsrate = New System.Windows.Forms.ComboBox()
        Me.cbox_kamera = New System.Windows.Forms.ComboBox()
        Me.l_kamera = New System.Windows.Forms.Label()
        Me.GroupBox_Preselect = New System.Windows.Forms.GroupBox()
        Me.US_preselect1 = New CymeLin.US_preselect()
        Me.US_preselect2 = New CymeLin.US_preselect()
        Me.US_preselect3 = New CymeLin.US_preselect()
        Me.US_preselect4 = New CymeLin.US_preselect()
        Me.US_preselect5 = New CymeLin.US_preselect()
        Me.US_preselect6 = New CymeLin.US_preselect()
        Me.US_preselect7 = New CymeLin.US_preselect()
        Me.US_preselect8 = New CymeLin.US_preselect()
        Me.US_preselect9 = New CymeLin.US_preselect()
        Me.US_preselect10 = New CymeLin.US_preselect()
        Me.US_preselect11 = New CymeLin.US_preselect()
        Me.US_preselect12 = New CymeLin.US_preselect()
        Me.US_preselect13 = New CymeLin.US_preselect()
        Me.US_preselect14 = New CymeLin.US_preselect()
        Me.US_preselect15 = New CymeLin.US_preselect()
        Me.US_preselect16 = New CymeLin.US_preselect()
        Me.l_stfkt = New System.Windows.Forms.Label()
        Me.l_Bezeichnung = New System.Windows.Forms.Label()
        Me.tb_bezeichnung = New System.Windows.Forms.TextBox()
        Me.l_Bemerkung = New System.Windows.Forms.Label()
        Me.tb_bemerkung = New System.Windows.Forms.RichTextBox()
        Me.l_step_sfkt = New System.Windows.Forms.Label()
        Me.cb_stop_pen = New System.Windows.Forms.CheckBox()
        Me.cb_stop_zoom = New System.Windows.Forms.CheckBox()
        Me.l_geschw_kamera = New System.Windows.Forms.Label()
        Me.l_rs485 = New System.Windows.Forms.Label()
        Me.b_kamera_osd = New System.Windows.Forms.Button()
        Me.gb_version = New System.Windows.Forms.GroupBox()
        Me.l_hardware = New System.Windows.Forms.Label()
        Me.l_software = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tb_rs485_kamera = New CymeLin.steuerfunktion()
        Me.cb_Bildumschalttaste = New System.Windows.Forms.CheckBox()
        Me.As_preset_1 = New CymeLin.as_combobox()
        Me.As_preset_2 = New CymeLin.as_combobox()
        Me.stfk_step = New CymeLin.steuerfunktion()
        Me.tb_geschw_kamera = New CymeLin.steuerfunktion()
        Me.GroupBox_Preselect.SuspendLayout()
        Me.gb_version.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'l_preselectas1
        '
        Me.l_preselectas1.AutoSize = True
        Me.l_preselectas1.Location = New System.Drawing.Point(39, 56)
        Me.l_preselectas1.Name = "l_preselectas1"
        Me.l_preselectas1.Size = New System.Drawing.Size(101, 13)
        Me.l_preselectas1.TabIndex = 1
        Me.l_preselectas1.Text = "Preset1 AS Adresse"
        '
        'l_preselectas2
        '
        Me.l_preselectas2.AutoSize = True
        Me.l_preselectas2.Location = New System.Drawing.Point(39, 102)
        Me.l_preselectas2.Name = "l_preselectas2"
        Me.l_preselectas2.Size = New System.Drawing.Size(101, 13)
        Me.l_preselectas2.TabIndex = 3
        Me.l_preselectas2.Text = "Preset2 AS Adresse"
        '
        'l_ubertragungsrate
        '
        Me.l_ubertragungsrate.AutoSize = True
        Me.l_ubertragungsrate.Location = New System.Drawing.Point(6, 55)
        Me.l_ubertragungsrate.Name = "l_ubertragungsrate"
        Me.l_ubertragungsrate.Size = New System.Drawing.Size(89, 13)
        Me.l_ubertragungsrate.TabIndex = 4
        Me.l_ubertragungsrate.Text = "Übertragungsrate"
        '
        'cbox_uebertragungsrate
        '
        Me.cbox_uebertragungsrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_uebertragungsrate.FormattingEnabled = True
        Me.cbox_uebertragungsrate.Items.AddRange(New Object() {"2400 baud", "4800 baud", "9600 baud", "19200 baud"})
        Me.cbox_uebertragungsrate.Location = New System.Drawing.Point(129, 52)
        Me.cbox_uebertragungsrate.Name = "cbox_uebertragungsrate"
        Me.cbox_uebertragungsrate.Size = New System.Drawing.Size(121, 21)
        Me.cbox_uebertragungsrate.TabIndex = 5
        '
        'cbox_kamera
        '
        Me.cbox_kamera.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_kamera.FormattingEnabled = True
        Me.cbox_kamera.Items.AddRange(New Object() {"SAMSUNG", "PELCO D", "PELCO P"})
        Me.cbox_kamera.Location = New System.Drawing.Point(129, 22)
        Me.cbox_kamera.Name = "cbox_kamera"
        Me.cbox_kamera.Size = New System.Drawing.Size(121, 21)
        Me.cbox_kamera.TabIndex = 7
        '
        'l_kamera
        '
        Me.l_kamera.AutoSize = True
        Me.l_kamera.Location = New System.Drawing.Point(6, 25)
        Me.l_kamera.Name = "l_kamera"
        Me.l_kamera.Size = New System.Drawing.Size(43, 13)
        Me.l_kamera.TabIndex = 6
        Me.l_kamera.Text = "Kamera"
        '
        'GroupBox_Preselect
        '
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect1)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect2)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect3)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect4)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect5)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect6)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect7)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect8)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect9)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect10)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect11)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect12)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect13)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect14)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect15)
        Me.GroupBox_Preselect.Controls.Add(Me.US_preselect16)
        Me.GroupBox_Preselect.Controls.Add(Me.l_stfkt)
        Me.GroupBox_Preselect.Location = New System.Drawing.Point(373, 41)
        Me.GroupBox_Preselect.Name = "GroupBox_Preselect"
        Me.GroupBox_Preselect.Size = New System.Drawing.Size(322, 472)
        Me.GroupBox_Preselect.TabIndex = 10
        Me.GroupBox_Preselect.TabStop = False
        Me.GroupBox_Preselect.Text = "Presets"
        '
        'US_preselect1
        '
        Me.US_preselect1.Location = New System.Drawing.Point(6, 50)
        Me.US_preselect1.Name = "US_preselect1"
        Me.US_preselect1.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect1.TabIndex = 0
        Me.US_preselect1.Tag = "1"
        '
        'US_preselect2
        '
        Me.US_preselect2.Location = New System.Drawing.Point(6, 75)
        Me.US_preselect2.Name = "US_preselect2"
        Me.US_preselect2.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect2.TabIndex = 1
        Me.US_preselect2.Tag = "2"
        '
        'US_preselect3
        '
        Me.US_preselect3.Location = New System.Drawing.Point(6, 100)
        Me.US_preselect3.Name = "US_preselect3"
        Me.US_preselect3.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect3.TabIndex = 2
        Me.US_preselect3.Tag = "3"
        '
        'US_preselect4
        '
        Me.US_preselect4.Location = New System.Drawing.Point(6, 125)
        Me.US_preselect4.Name = "US_preselect4"
        Me.US_preselect4.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect4.TabIndex = 3
        Me.US_preselect4.Tag = "4"
        '
        'US_preselect5
        '
        Me.US_preselect5.Location = New System.Drawing.Point(6, 150)
        Me.US_preselect5.Name = "US_preselect5"
        Me.US_preselect5.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect5.TabIndex = 4
        Me.US_preselect5.Tag = "5"
        '
        'US_preselect6
        '
        Me.US_preselect6.Location = New System.Drawing.Point(6, 175)
        Me.US_preselect6.Name = "US_preselect6"
        Me.US_preselect6.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect6.TabIndex = 5
        Me.US_preselect6.Tag = "6"
        '
        'US_preselect7
        '
        Me.US_preselect7.Location = New System.Drawing.Point(6, 200)
        Me.US_preselect7.Name = "US_preselect7"
        Me.US_preselect7.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect7.TabIndex = 6
        Me.US_preselect7.Tag = "7"
        '
        'US_preselect8
        '
        Me.US_preselect8.Location = New System.Drawing.Point(6, 225)
        Me.US_preselect8.Name = "US_preselect8"
        Me.US_preselect8.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect8.TabIndex = 7
        Me.US_preselect8.Tag = "8"
        '
        'US_preselect9
        '
        Me.US_preselect9.Location = New System.Drawing.Point(6, 250)
        Me.US_preselect9.Name = "US_preselect9"
        Me.US_preselect9.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect9.TabIndex = 8
        Me.US_preselect9.Tag = "9"
        '
        'US_preselect10
        '
        Me.US_preselect10.Location = New System.Drawing.Point(6, 275)
        Me.US_preselect10.Name = "US_preselect10"
        Me.US_preselect10.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect10.TabIndex = 9
        Me.US_preselect10.Tag = "10"
        '
        'US_preselect11
        '
        Me.US_preselect11.Location = New System.Drawing.Point(6, 300)
        Me.US_preselect11.Name = "US_preselect11"
        Me.US_preselect11.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect11.TabIndex = 10
        Me.US_preselect11.Tag = "11"
        '
        'US_preselect12
        '
        Me.US_preselect12.Location = New System.Drawing.Point(6, 325)
        Me.US_preselect12.Name = "US_preselect12"
        Me.US_preselect12.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect12.TabIndex = 11
        Me.US_preselect12.Tag = "12"
        '
        'US_preselect13
        '
        Me.US_preselect13.Location = New System.Drawing.Point(6, 350)
        Me.US_preselect13.Name = "US_preselect13"
        Me.US_preselect13.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect13.TabIndex = 12
        Me.US_preselect13.Tag = "13"
        '
        'US_preselect14
        '
        Me.US_preselect14.Location = New System.Drawing.Point(6, 375)
        Me.US_preselect14.Name = "US_preselect14"
        Me.US_preselect14.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect14.TabIndex = 13
        Me.US_preselect14.Tag = "14"
        '
        'US_preselect15
        '
        Me.US_preselect15.Location = New System.Drawing.Point(6, 400)
        Me.US_preselect15.Name = "US_preselect15"
        Me.US_preselect15.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect15.TabIndex = 14
        Me.US_preselect15.Tag = "15"
        '
        'US_preselect16
        '
        Me.US_preselect16.Location = New System.Drawing.Point(6, 425)
        Me.US_preselect16.Name = "US_preselect16"
        Me.US_preselect16.Size = New System.Drawing.Size(310, 29)
        Me.US_preselect16.TabIndex = 15
        Me.US_preselect16.Tag = "16"
        '
        'l_stfkt
        '
        Me.l_stfkt.AutoSize = True
        Me.l_stfkt.Location = New System.Drawing.Point(107, 31)
        Me.l_stfkt.Name = "l_stfkt"
        Me.l_stfkt.Size = New System.Drawing.Size(79, 13)
        Me.l_stfkt.TabIndex = 16
        Me.l_stfkt.Text = "Steuerfunktion:"
        '
        'l_Bezeichnung
        '
        Me.l_Bezeichnung.AutoSize = True
        Me.l_Bezeichnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Bezeichnung.Location = New System.Drawing.Point(713, 122)
        Me.l_Bezeichnung.Name = "l_Bezeichnung"
        Me.l_Bezeichnung.Size = New System.Drawing.Size(72, 13)
        Me.l_Bezeichnung.TabIndex = 73
        Me.l_Bezeichnung.Text = "Bezeichnung:"
        '
        'tb_bezeichnung
        '
        Me.tb_bezeichnung.Location = New System.Drawing.Point(798, 119)
        Me.tb_bezeichnung.MaxLength = 50
        Me.tb_bezeichnung.Name = "tb_bezeichnung"
        Me.tb_bezeichnung.Size = New System.Drawing.Size(161, 20)
        Me.tb_bezeichnung.TabIndex = 74
        '
        'l_Bemerkung
        '
        Me.l_Bemerkung.AutoSize = True
        Me.l_Bemerkung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_Bemerkung.Location = New System.Drawing.Point(713, 170)
        Me.l_Bemerkung.Name = "l_Bemerkung"
        Me.l_Bemerkung.Size = New System.Drawing.Size(64, 13)
        Me.l_Bemerkung.TabIndex = 75
        Me.l_Bemerkung.Text = "Bemerkung:"
        '
        'tb_bemerkung
        '
        Me.tb_bemerkung.Location = New System.Drawing.Point(716, 197)
        Me.tb_bemerkung.MaxLength = 1000
        Me.tb_bemerkung.Name = "tb_bemerkung"
        Me.tb_bemerkung.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.tb_bemerkung.Size = New System.Drawing.Size(173, 96)
        Me.tb_bemerkung.TabIndex = 76
        Me.tb_bemerkung.Text = ""
        '
        'l_step_sfkt
        '
        Me.l_step_sfkt.AutoSize = True
        Me.l_step_sfkt.Location = New System.Drawing.Point(39, 178)
        Me.l_step_sfkt.Name = "l_step_sfkt"
        Me.l_step_sfkt.Size = New System.Drawing.Size(101, 13)
        Me.l_step_sfkt.TabIndex = 77
        Me.l_step_sfkt.Text = "Step Steuerfunktion"
        '
        'cb_stop_pen
        '
        Me.cb_stop_pen.AutoSize = True
        Me.cb_stop_pen.Location = New System.Drawing.Point(42, 253)
        Me.cb_stop_pen.Name = "cb_stop_pen"
        Me.cb_stop_pen.Size = New System.Drawing.Size(309, 17)
        Me.cb_stop_pen.TabIndex = 79
        Me.cb_stop_pen.Text = "Automatisches Stop Protokoll nach schwenken bzw. neigen"
        Me.cb_stop_pen.UseVisualStyleBackColor = True
        '
        'cb_stop_zoom
        '
        Me.cb_stop_zoom.AutoSize = True
        Me.cb_stop_zoom.Location = New System.Drawing.Point(42, 281)
        Me.cb_stop_zoom.Name = "cb_stop_zoom"
        Me.cb_stop_zoom.Size = New System.Drawing.Size(219, 17)
        Me.cb_stop_zoom.TabIndex = 80
        Me.cb_stop_zoom.Text = "Automatisches Stop Protokoll nach zoom"
        Me.cb_stop_zoom.UseVisualStyleBackColor = True
        '
        'l_geschw_kamera
        '
        Me.l_geschw_kamera.AutoSize = True
        Me.l_geschw_kamera.Location = New System.Drawing.Point(39, 207)
        Me.l_geschw_kamera.Name = "l_geschw_kamera"
        Me.l_geschw_kamera.Size = New System.Drawing.Size(119, 13)
        Me.l_geschw_kamera.TabIndex = 81
        Me.l_geschw_kamera.Text = "Kamerageschwindigkeit"
        '
        'l_rs485
        '
        Me.l_rs485.AutoSize = True
        Me.l_rs485.Location = New System.Drawing.Point(6, 90)
        Me.l_rs485.Name = "l_rs485"
        Me.l_rs485.Size = New System.Drawing.Size(116, 13)
        Me.l_rs485.TabIndex = 83
        Me.l_rs485.Text = "RS485 Kameraadresse"
        '
        'b_kamera_osd
        '
        Me.b_kamera_osd.Location = New System.Drawing.Point(716, 318)
        Me.b_kamera_osd.Name = "b_kamera_osd"
        Me.b_kamera_osd.Size = New System.Drawing.Size(145, 23)
        Me.b_kamera_osd.TabIndex = 85
        Me.b_kamera_osd.Text = "Kamera OSD Menu"
        Me.b_kamera_osd.UseVisualStyleBackColor = True
        '
        'gb_version
        '
        Me.gb_version.Controls.Add(Me.l_hardware)
        Me.gb_version.Controls.Add(Me.l_software)
        Me.gb_version.Location = New System.Drawing.Point(716, 41)
        Me.gb_version.Name = "gb_version"
        Me.gb_version.Size = New System.Drawing.Size(118, 56)
        Me.gb_version.TabIndex = 102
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbox_kamera)
        Me.GroupBox1.Controls.Add(Me.cbox_uebertragungsrate)
        Me.GroupBox1.Controls.Add(Me.tb_rs485_kamera)
        Me.GroupBox1.Controls.Add(Me.l_kamera)
        Me.GroupBox1.Controls.Add(Me.l_rs485)
        Me.GroupBox1.Controls.Add(Me.l_ubertragungsrate)
        Me.GroupBox1.Location = New System.Drawing.Point(42, 341)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(266, 129)
        Me.GroupBox1.TabIndex = 103
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "RS485"
        '
        'tb_rs485_kamera
        '
        Me.tb_rs485_kamera.Location = New System.Drawing.Point(150, 87)
        Me.tb_rs485_kamera.MaxLength = 3
        Me.tb_rs485_kamera.Name = "tb_rs485_kamera"
        Me.tb_rs485_kamera.Size = New System.Drawing.Size(100, 20)
        Me.tb_rs485_kamera.TabIndex = 84
        Me.tb_rs485_kamera.Text = "0"
        '
        'cb_Bildumschalttaste
        '
        Me.cb_Bildumschalttaste.AutoSize = True
        Me.cb_Bildumschalttaste.Location = New System.Drawing.Point(42, 153)
        Me.cb_Bildumschalttaste.Name = "cb_Bildumschalttaste"
        Me.cb_Bildumschalttaste.Size = New System.Drawing.Size(149, 17)
        Me.cb_Bildumschalttaste.TabIndex = 104
        Me.cb_Bildumschalttaste.Text = "Step mit Bildumschalttaste"
        Me.cb_Bildumschalttaste.UseVisualStyleBackColor = True
        '
        'As_preset_1
        '
        Me.As_preset_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_preset_1.FormattingEnabled = True
        Me.As_preset_1.Location = New System.Drawing.Point(162, 53)
        Me.As_preset_1.Name = "As_preset_1"
        Me.As_preset_1.Size = New System.Drawing.Size(121, 21)
        Me.As_preset_1.TabIndex = 0
        '
        'As_preset_2
        '
        Me.As_preset_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.As_preset_2.FormattingEnabled = True
        Me.As_preset_2.Location = New System.Drawing.Point(162, 99)
        Me.As_preset_2.Name = "As_preset_2"
        Me.As_preset_2.Size = New System.Drawing.Size(121, 21)
        Me.As_preset_2.TabIndex = 2
        '
        'stfk_step
        '
        Me.stfk_step.Location = New System.Drawing.Point(183, 175)
        Me.stfk_step.MaxLength = 3
        Me.stfk_step.Name = "stfk_step"
        Me.stfk_step.Size = New System.Drawing.Size(100, 20)
        Me.stfk_step.TabIndex = 78
        Me.stfk_step.Text = "0"
        '
        'tb_geschw_kamera
        '
        Me.tb_geschw_kamera.Location = New System.Drawing.Point(183, 204)
        Me.tb_geschw_kamera.MaxLength = 3
        Me.tb_geschw_kamera.Name = "tb_geschw_kamera"
        Me.tb_geschw_kamera.Size = New System.Drawing.Size(100, 20)
        Me.tb_geschw_kamera.TabIndex = 82
        Me.tb_geschw_kamera.Text = "0"
        '
        'dialog_fbi4500
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1096, 701)
        Me.Controls.Add(Me.gb_version)
        Me.Controls.Add(Me.As_preset_1)
        Me.Controls.Add(Me.As_preset_2)
        Me.Controls.Add(Me.cb_Bildumschalttaste)
        Me.Controls.Add(Me.stfk_step)
        Me.Controls.Add(Me.tb_geschw_kamera)
        Me.Controls.Add(Me.cb_stop_pen)
        Me.Controls.Add(Me.cb_stop_zoom)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox_Preselect)
        Me.Controls.Add(Me.l_geschw_kamera)
        Me.Controls.Add(Me.b_kamera_osd)
        Me.Controls.Add(Me.l_step_sfkt)
        Me.Controls.Add(Me.l_Bezeichnung)
        Me.Controls.Add(Me.tb_bezeichnung)
        Me.Controls.Add(Me.l_Bemerkung)
        Me.Controls.Add(Me.tb_bemerkung)
        Me.Controls.Add(Me.l_preselectas2)
        Me.Controls.Add(Me.l_preselectas1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialog_fbi4500"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dialog_fbi4500"
        Me.GroupBox_Preselect.ResumeLayout(False)
        Me.GroupBox_Preselect.PerformLayout()
        Me.gb_version.ResumeLayout(False)
        Me.gb_version.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents As_preset_1 As as_combobox
    Friend WithEvents l_preselectas1 As System.Windows.Forms.Label
    Friend WithEvents As_preset_2 As as_combobox
    Friend WithEvents l_preselectas2 As System.Windows.Forms.Label
    Friend WithEvents l_ubertragungsrate As System.Windows.Forms.Label
    Friend WithEvents cbox_uebertragungsrate As System.Windows.Forms.ComboBox
    Friend WithEvents cbox_kamera As System.Windows.Forms.ComboBox
    Friend WithEvents l_kamera As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Preselect As System.Windows.Forms.GroupBox
    Friend WithEvents US_preselect5 As US_preselect
    Friend WithEvents US_preselect4 As US_preselect
    Friend WithEvents US_preselect3 As US_preselect
    Friend WithEvents US_preselect2 As US_preselect
    Friend WithEvents US_preselect1 As US_preselect
    Friend WithEvents US_preselect16 As US_preselect
    Friend WithEvents US_preselect15 As US_preselect
    Friend WithEvents US_preselect14 As US_preselect
    Friend WithEvents US_preselect13 As US_preselect
    Friend WithEvents US_preselect12 As US_preselect
    Friend WithEvents US_preselect11 As US_preselect
    Friend WithEvents US_preselect10 As US_preselect
    Friend WithEvents US_preselect9 As US_preselect
    Friend WithEvents US_preselect8 As US_preselect
    Friend WithEvents US_preselect7 As US_preselect
    Friend WithEvents US_preselect6 As US_preselect
    Friend WithEvents l_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents l_Bemerkung As System.Windows.Forms.Label
    Friend WithEvents tb_bemerkung As System.Windows.Forms.RichTextBox
    Friend WithEvents l_step_sfkt As System.Windows.Forms.Label
    Friend WithEvents stfk_step As steuerfunktion
    Friend WithEvents cb_stop_pen As System.Windows.Forms.CheckBox
    Friend WithEvents cb_stop_zoom As System.Windows.Forms.CheckBox
    Friend WithEvents l_geschw_kamera As System.Windows.Forms.Label
    Friend WithEvents tb_geschw_kamera As steuerfunktion
    Friend WithEvents l_rs485 As System.Windows.Forms.Label
    Friend WithEvents tb_rs485_kamera As steuerfunktion
    Friend WithEvents b_kamera_osd As System.Windows.Forms.Button
    Friend WithEvents l_stfkt As System.Windows.Forms.Label
    Friend WithEvents gb_version As System.Windows.Forms.GroupBox
    Friend WithEvents l_hardware As System.Windows.Forms.Label
    Friend WithEvents l_software As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_Bildumschalttaste As System.Windows.Forms.CheckBox
End Class
