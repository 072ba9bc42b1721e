Partial Class dialog_fbo1100
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabParameter As System.Windows.Forms.TabPage
    Friend WithEvents TabTelefonSchnittstelle As System.Windows.Forms.TabPage

    Friend WithEvents TabWahlspeicher As System.Windows.Forms.TabPage
    Friend WithEvents TabSensor As System.Windows.Forms.TabPage
    Friend WithEvents TabInternrufe As System.Windows.Forms.TabPage
    Friend WithEvents gb_Verbindungsaufbau As System.Windows.Forms.GroupBox
    Friend WithEvents rb_verbindungsAufbau1 As System.Windows.Forms.RadioButton
    Friend WithEvents cb_StatusAufschaltton As System.Windows.Forms.CheckBox
    Friend WithEvents cb_StatusFehlerton As System.Windows.Forms.CheckBox
    Friend WithEvents cbox_APort_Schaltzeit As System.Windows.Forms.ComboBox
    Friend WithEvents l_AktorSchlatzeittaste As System.Windows.Forms.Label
    Friend WithEvents gb_FormatTueroeffner As System.Windows.Forms.GroupBox
    Friend WithEvents rb_StatusTOE_Laenge2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_StatusTOE_Laenge1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_verbindungsAufbau3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_verbindungsAufbau2 As System.Windows.Forms.RadioButton
    Friend WithEvents gb_SprechzeitSteuern As System.Windows.Forms.GroupBox
    Friend WithEvents rb_Sprechzeit2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Sprechzeit1 As System.Windows.Forms.RadioButton
    Friend WithEvents cbox_Sprechzeit As System.Windows.Forms.ComboBox
    Friend WithEvents l_sprechzeit As System.Windows.Forms.Label
    Friend WithEvents tb_bemerkung As System.Windows.Forms.RichTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents gb_AnrufBeimTKI As System.Windows.Forms.GroupBox
    Friend WithEvents gb_ReaktionNachBelegen As System.Windows.Forms.GroupBox
    Friend WithEvents rb_RufannahmeFunktion2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_RufannahmeFunktion1 As System.Windows.Forms.RadioButton
    Friend WithEvents cbox_RufeUndZeit As System.Windows.Forms.ComboBox
    Friend WithEvents l_AnzahlRufsignale As System.Windows.Forms.Label
    Friend WithEvents gb_PINCode As System.Windows.Forms.GroupBox
    Friend WithEvents l_PINCode As System.Windows.Forms.Label
    Friend WithEvents gb_EingangsPIN As System.Windows.Forms.GroupBox
    Friend WithEvents rb_StatusEingangsPIN2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_StatusEingangsPIN1 As System.Windows.Forms.RadioButton
    Friend WithEvents gb_AnrufVomTKI As System.Windows.Forms.GroupBox
    Friend WithEvents gb_Wahlarten As System.Windows.Forms.GroupBox
    Friend WithEvents b_ASIProgrammieren As System.Windows.Forms.Button
    Friend WithEvents tb_SN20bit_Parallel As seriennummer
    Friend WithEvents l_GeraeteSNZiffernmodus As System.Windows.Forms.Label
    Friend WithEvents rb_ModeCTRL2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_ModeCTRL1a As System.Windows.Forms.RadioButton
    Friend WithEvents rb_ModeCTRL0 As System.Windows.Forms.RadioButton
    Friend WithEvents cbox_BelegenVerzoegerung As System.Windows.Forms.ComboBox
    Friend WithEvents l_VerzoegerungNachTuerruf As System.Windows.Forms.Label
    Friend WithEvents gb_Verbindungsstart As System.Windows.Forms.GroupBox
    Friend WithEvents rb_ModeCTRL4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_ModeCTRL3 As System.Windows.Forms.RadioButton

End Class
