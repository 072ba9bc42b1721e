' Placeholder: declares what the rest of the program uses; the window itself is still empty.

Public Class dialog_e60
    Inherits System.Windows.Forms.Form

    Public myowner As EepromDevice
    Friend WithEvents Panel1 As New Panel
    Friend WithEvents TabControl1 As New TabControl
    Friend WithEvents Tab_VideoAllgemein As New TabPage
    Friend WithEvents Tab_Videostationen As New TabPage
    Friend WithEvents Tab_Internrufe As New TabPage
    Friend WithEvents Tab_Steuerfunktionen As New TabPage
    Friend WithEvents Tab_Rufumleitungen As New TabPage
    Friend WithEvents cbox_asruf As New rufton_cb
    Friend WithEvents cbox_as2ruf As New rufton_cb
    Friend WithEvents cbox_ertruf As New rufton_cb
    Friend WithEvents cbox_intruf As New rufton_cb
    Friend WithEvents cbox_subrufton1 As New rufton_cb
    Friend WithEvents cbox_subrufton2 As New rufton_cb
    Friend WithEvents cbox_subrufton3 As New rufton_cb
    Friend WithEvents cbox_subrufton4 As New rufton_cb
    Friend WithEvents TrackBar_rufton As New TrackBar
    Friend WithEvents TrackBar_gespraech As New TrackBar
    Friend WithEvents TrackBar_wiedergabe As New TrackBar
    Friend WithEvents TrackBar_Farbton As New TrackBar
    Friend WithEvents TrackBar_Helligkeit As New TrackBar
    Friend WithEvents TrackBar_Kontrast As New TrackBar
    Friend WithEvents cb_absender As New CheckBox
    Friend WithEvents cb_betriebsled As New CheckBox
    Friend WithEvents cb_bildmemo As New CheckBox
    Friend WithEvents cb_menu_tueroffnung As New CheckBox
    Friend WithEvents cb_menu_etagentueroeffnung As New CheckBox
    Friend WithEvents cb_etagen As New CheckBox
    Friend WithEvents cb_syncLaeutewerk As New CheckBox
    Friend WithEvents cb_wechselsprechen As New CheckBox
    Friend WithEvents cb_sprechzeit As New CheckBox
    Friend WithEvents cbox_bildverzoegerung As New ComboBox
    Friend WithEvents cbox_bildabschalt As New ComboBox
    Friend WithEvents cbox_sprache As New ComboBox
    Friend WithEvents cbox_grenz_vas As New ComboBox
    Friend WithEvents cbox_video_anzahl As New ComboBox
    Friend WithEvents cbox_internruf_anzahl As New ComboBox
    Friend WithEvents cbox_steuerung_anzahl As New ComboBox
    Friend WithEvents cbox_rufumleitung_anzahl As New ComboBox
    Friend WithEvents cbox_is_auswahl As New ComboBox
    Friend WithEvents rb_einbau_horizontal As New RadioButton
    Friend WithEvents rb_einbau_vertikal As New RadioButton
    Friend WithEvents GroupBox_videoeffekte As New GroupBox
    Friend WithEvents groupbox_einbaurichtung As New GroupBox
    Friend WithEvents l_farbton As New Label
    Friend WithEvents l_helligkeit As New Label
    Friend WithEvents l_kontrast As New Label
    Friend WithEvents l_bildverzoegerung As New Label
    Friend WithEvents l_bildabschalt As New Label
    Friend WithEvents l_sprache As New Label
    Friend WithEvents l_grenz_video_as As New Label
    Friend WithEvents l_anzahl_v As New Label
    Friend WithEvents l_anzahl_i As New Label
    Friend WithEvents l_anzahl_s As New Label
    Friend WithEvents l_anzahl_r As New Label
    Friend WithEvents l_zeile1_v As New Label
    Friend WithEvents l_zeile2_v As New Label
    Friend WithEvents l_zeile3_v As New Label
    Friend WithEvents l_zeile1_s As New Label
    Friend WithEvents l_zeile2_s As New Label
    Friend WithEvents l_zeile3_s As New Label
    Friend WithEvents l_zeile1_i As New Label
    Friend WithEvents l_zeile2_i As New Label
    Friend WithEvents l_zeile3_i As New Label
    Friend WithEvents l_zeile1_r As New Label
    Friend WithEvents l_zeile2_r As New Label
    Friend WithEvents l_zeile3_r As New Label
    Friend WithEvents l_as_adresse As New Label
    Friend WithEvents l_typ As New Label
    Friend WithEvents l_seriennummer As New Label
    Friend WithEvents l_seriennummer_r As New Label
    Friend WithEvents l_steuerfunktion_s As New Label
    Friend WithEvents label_gespraech As New Label
    Friend WithEvents label_rufton As New Label
    Friend WithEvents label_wiedergabe As New Label
    Friend WithEvents l_minus_gespraech As New Label
    Friend WithEvents l_minus_wiedergabe As New Label
    Friend WithEvents l_plus_gespraech As New Label
    Friend WithEvents l_plus_wiedergabe As New Label
    Public f As Short = 1
    Public e60tasten As New Collection

    Protected Overridable Sub dialog_e60_Load(ByVal sender As Object, ByVal e As System.EventArgs, Optional ByVal frombase As Boolean = True)
    End Sub
    Protected Overridable Sub draw_is()
    End Sub
    Protected Overridable Sub cbox_as2ruf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Protected Overridable Sub init_cbox_is()
    End Sub

    Public Class e60taste
        Inherits System.Windows.Forms.Control
        Protected mywindow As dialog_e60
        Public isclicked As Boolean
        Public Sub New(ByVal s_name As String, ByVal l_x As Short, ByVal l_y As Short, ByVal l_f As Short, ByVal l_i_byte As Byte, ByVal l_mywindow As dialog_e60)
        End Sub
        Public Overridable Sub drawme(ByVal sender As Object, ByVal e As PaintEventArgs)
        End Sub
        Public Sub addtooltip()
        End Sub
    End Class
End Class
