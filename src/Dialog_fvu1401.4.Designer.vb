Partial Class dialog_fvu1401
    Inherits System.Windows.Forms.Form

    Friend WithEvents l_stepping_reverse As System.Windows.Forms.Label
    Friend WithEvents cbox_zeitintervall As CymeLin.as_combobox
    Friend WithEvents l_zeitintervall As System.Windows.Forms.Label
    Friend WithEvents l_kamera_nr As System.Windows.Forms.Label
    Friend WithEvents l_protokoll As System.Windows.Forms.Label
    Friend WithEvents As_Kameradirekt4 As CymeLin.as_combobox
    Friend WithEvents As_Kameradirekt3 As CymeLin.as_combobox
    Friend WithEvents As_Kameradirekt2 As CymeLin.as_combobox
    Friend WithEvents As_Kameradirekt1 As CymeLin.as_combobox
    Friend WithEvents tb_direktprotokoll4 As System.Windows.Forms.TextBox
    Friend WithEvents tb_direktprotokoll3 As System.Windows.Forms.TextBox
    Friend WithEvents tb_direktprotokoll2 As System.Windows.Forms.TextBox
    Friend WithEvents tb_direktprotokoll1 As System.Windows.Forms.TextBox
    Friend WithEvents cbox_anzahlslave As System.Windows.Forms.ComboBox
    Friend WithEvents l_AnzahlSlave As System.Windows.Forms.Label
    Friend WithEvents cb_steppingsprechen As System.Windows.Forms.CheckBox
    Friend WithEvents l_xvarable As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents L_Kname1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents L_Kname3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents L_Kname2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents L_Kname4 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents l_FallBackChannel As System.Windows.Forms.Label
    Friend WithEvents comb_FallBackChannel As CymeLin.CameraSelector
End Class
