' Placeholder device with no editable memory: the constructor takes over an existing device, picks
' an icon from its tree node and the given name, and ends the name with a colon; show_me opens the
' generic window, and standard and sn_aendern do nothing.
Option Compare Text

<Serializable()>
Public Class dummy
  Inherits CymeLin.obdavio_device

  Public Sub New(olddevice As obdavio_device, name As String)
    'Kopiert das neue Gerät ins Alte, um die Referenz zu erhalten, ohne irgendwelche Fehler zu verursachen.
    s_label = olddevice.s_label
    s_class = olddevice.s_class
    olddevice.copyfields(Me)
    i_treenode = olddevice.i_treenode
    Select Case Me.i_treenode
      Case 0
        icon = 7
      Case 1
        icon = 0
      Case 2
        ' Option Compare Text makes the <> tests ignore case, while StartsWith stays
        ' case-sensitive; "TKI" gets icon 4, but "TKX" gets icon 16.
        If name.StartsWith("TK") And name <> "TKI:" And name <> "TKI" Then
          icon = 16
        Else
          icon = 4
        End If
      Case 3
        If name.StartsWith("TK") Then
          icon = 15
        Else
          icon = 10
        End If
      Case 4
        icon = 0
    End Select


    Me.hersteller = 3 'Zuordnungs ID
    If (name.EndsWith(":") = False) Then name = name & ":"

    s_name = name

  End Sub

  Public Overrides Function show_me() As Boolean
  
    Dim dialog As New dialog_dummy()
    dialog.myowner = Me
    set_mdi_client(dialog)
    dialog.Show()
    myfenster = dialog

    Return True

  End Function
  Public Overrides Sub standard()
  End Sub
  Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
  End Sub

End Class
