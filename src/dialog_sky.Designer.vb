<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialog_sky
    Inherits dialog_innenstation

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.l_hinweis = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gb_led = New System.Windows.Forms.GroupBox()
        Me.cb_betriebsled = New System.Windows.Forms.CheckBox()
        Me.cb_LED_eSN = New System.Windows.Forms.CheckBox()
        Me.l_LED_an = New System.Windows.Forms.Label()
        Me.Steuerfunktion_LED_an = New CymeLin.steuerfunktion()
        Me.l_LED_aus = New System.Windows.Forms.Label()
        Me.Steuerfunktion_LED_aus = New CymeLin.steuerfunktion()
        Me.l_LED_SN = New System.Windows.Forms.Label()
        Me.SN_LED = New CymeLin.seriennummer()
        Me.gb_led.SuspendLayout()
        Me.SuspendLayout()
        '
        'l_hinweis
        '
        Me.l_hinweis.AutoSize = True
        Me.l_hinweis.Location = New System.Drawing.Point(12, 115)
        Me.l_hinweis.Name = "l_hinweis"
        Me.l_hinweis.Text = "Klicken Sie auf die zu programmierende Taste!!"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(12, 140)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(562, 432)
        '
        'gb_led
        '
        Me.gb_led.Controls.Add(Me.cb_betriebsled)
        Me.gb_led.Controls.Add(Me.cb_LED_eSN)
        Me.gb_led.Controls.Add(Me.l_LED_an)
        Me.gb_led.Controls.Add(Me.Steuerfunktion_LED_an)
        Me.gb_led.Controls.Add(Me.l_LED_aus)
        Me.gb_led.Controls.Add(Me.Steuerfunktion_LED_aus)
        Me.gb_led.Controls.Add(Me.l_LED_SN)
        Me.gb_led.Controls.Add(Me.SN_LED)
        Me.gb_led.Location = New System.Drawing.Point(600, 325)
        Me.gb_led.Name = "gb_led"
        Me.gb_led.Size = New System.Drawing.Size(360, 160)
        Me.gb_led.TabStop = False
        Me.gb_led.Text = "LED"
        '
        'cb_betriebsled
        '
        Me.cb_betriebsled.AutoSize = True
        Me.cb_betriebsled.Location = New System.Drawing.Point(10, 22)
        Me.cb_betriebsled.Name = "cb_betriebsled"
        Me.cb_betriebsled.Text = "Betriebs-LED"
        '
        'cb_LED_eSN
        '
        Me.cb_LED_eSN.AutoSize = True
        Me.cb_LED_eSN.Location = New System.Drawing.Point(10, 47)
        Me.cb_LED_eSN.Name = "cb_LED_eSN"
        Me.cb_LED_eSN.Text = "LED mit eigener Seriennummer"
        '
        'l_LED_an
        '
        Me.l_LED_an.AutoSize = True
        Me.l_LED_an.Location = New System.Drawing.Point(10, 78)
        Me.l_LED_an.Name = "l_LED_an"
        Me.l_LED_an.Text = "Steuerfunktion LED an:"
        '
        'Steuerfunktion_LED_an
        '
        Me.Steuerfunktion_LED_an.Location = New System.Drawing.Point(220, 75)
        Me.Steuerfunktion_LED_an.Name = "Steuerfunktion_LED_an"
        Me.Steuerfunktion_LED_an.Size = New System.Drawing.Size(50, 20)
        '
        'l_LED_aus
        '
        Me.l_LED_aus.AutoSize = True
        Me.l_LED_aus.Location = New System.Drawing.Point(10, 103)
        Me.l_LED_aus.Name = "l_LED_aus"
        Me.l_LED_aus.Text = "Steuerfunktion LED aus:"
        '
        'Steuerfunktion_LED_aus
        '
        Me.Steuerfunktion_LED_aus.Location = New System.Drawing.Point(220, 100)
        Me.Steuerfunktion_LED_aus.Name = "Steuerfunktion_LED_aus"
        Me.Steuerfunktion_LED_aus.Size = New System.Drawing.Size(50, 20)
        '
        'l_LED_SN
        '
        Me.l_LED_SN.AutoSize = True
        Me.l_LED_SN.Location = New System.Drawing.Point(10, 128)
        Me.l_LED_SN.Name = "l_LED_SN"
        Me.l_LED_SN.Text = "Seriennummer:"
        '
        'SN_LED
        '
        Me.SN_LED.Location = New System.Drawing.Point(220, 125)
        Me.SN_LED.Name = "SN_LED"
        Me.SN_LED.Size = New System.Drawing.Size(80, 20)
        '
        'dialog_sky
        '
        Me.ClientSize = New System.Drawing.Size(980, 600)
        Me.Controls.Add(Me.l_hinweis)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.gb_led)
        Me.Name = "dialog_sky"
        Me.Text = "dialog_sky"
        Me.gb_led.ResumeLayout(False)
        Me.gb_led.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents l_hinweis As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents gb_led As System.Windows.Forms.GroupBox
    Friend WithEvents cb_betriebsled As System.Windows.Forms.CheckBox
    Friend WithEvents cb_LED_eSN As System.Windows.Forms.CheckBox
    Friend WithEvents l_LED_an As System.Windows.Forms.Label
    Friend WithEvents Steuerfunktion_LED_an As CymeLin.steuerfunktion
    Friend WithEvents l_LED_aus As System.Windows.Forms.Label
    Friend WithEvents Steuerfunktion_LED_aus As CymeLin.steuerfunktion
    Friend WithEvents l_LED_SN As System.Windows.Forms.Label
    Friend WithEvents SN_LED As CymeLin.seriennummer
End Class
