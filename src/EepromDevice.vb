''' <summary>
''' Device whose settings live in an EEPROM storage: the constructor takes over an existing device
''' and sets the name prefix and icon from the version setting, show_me opens the editing window
''' once the storage holds data, standard loads a default image, and sn_aendern writes the serial
''' number.
''' </summary>
<Serializable()> Public Class EepromDevice
  Inherits obdavio_device

  Public typ As Short 'Evotion oder Standard

  Public Sub New(olddevice As obdavio_device)
    typ = 0
    s_class = "1"
    hersteller = 3
    s_label = olddevice.s_label
    olddevice.copyfields(Me)
    ' For any other version value, s_name and icon keep whatever they held before this point.
    Select Case My.Settings.version 'soll mal noch erweitert werden
      Case 1, 3, 4, 5
        s_name = "ISW42x0:"
        icon = 8
      Case 2
        s_name = "TKISA:"
        icon = 13
    End Select

    Me.i_treenode = 0
    o_stoarage.sides = 0
    o_stoarage.lenght1 = 40
  End Sub


  Public Overrides Function show_me() As Boolean
    Dim dialog As New dialog_e60()
    dialog.myowner = Me
    set_mdi_client(dialog)

    If Not o_stoarage.selected Then
      ' If loading fails, the dialog is disposed before myfenster is assigned, and the caller gets
      ' False.
      If Not o_stoarage.load_from_device() Then dialog.Dispose() : Return False
    End If

    dialog.Show()
    myfenster = dialog
    Return True
  End Function

  Public Overrides Sub standard()
    o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\e60\e60.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
  End Sub


  Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
    If (o_stoarage.b_selected = True) Then
      o_stoarage.set_bits(0, 0, 3, Dec2Bin(CInt(sn_neu)), 20)
      o_stoarage.alles_geaendert(False)
    End If
  End Sub
End Class
