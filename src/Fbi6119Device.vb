''' <summary>
''' Wraps an FBI61xx-family device that takes the place of an existing obdavio_device node. The
''' constructor inherits the old node's label and copied fields, then sets name, tree icon, storage
''' layout and manufacturer. show_me opens dialog_fbi6119 on this object, and sendReset builds a
''' reset command from the serial number.
''' </summary>
<Serializable()> Public Class Fbi6119Device
    Inherits obdavio_device
    Dim myTyp As Short
    Sub New(ByVal olddevice As obdavio_device, ByVal myTyp As Short)
        Me.s_class = "7"
        Me.s_label = olddevice.s_label 'label sichern
        olddevice.copyfields(Me) 'ordnungsnummer und sn der alten kopieren
        Me.myTyp = myTyp
        ' Type codes 1 to 7 each pick a name prefix; any other value leaves s_name unassigned
        ' here.
        Select Case Me.myTyp
            Case 1
                Me.s_name = "FBI6119:"
            Case 2
                Me.s_name = "FBI6122:"
            Case 3
                Me.s_name = "FBI6121:"
            Case 4
                Me.s_name = "FBI6123 IP Basic:"
            Case 5
                Me.s_name = "FBI6124 IP Comfort:"
            Case 6
                Me.s_name = "FBI6125:"
            Case 7
                Me.s_name = "FBI6126:"
        End Select
        Me.i_treenode = CymeLin.form_main.TreeView_Controller.app_FBI6119
        Me.o_stoarage.sides = 0
        Me.o_stoarage.lenght1 = 239

        Me.icon = CymeLin.form_main.Icon_Controller.FBI61xx

        Me.hersteller = CymeLin.form_main.Hersteller.OBDAVIO

    End Sub

    Public Overrides Function show_me() As Boolean
        Dim lb_tmp As New dialog_fbi6119
        lb_tmp.myowner = Me ' Unserer Dialogbox mitteilen welcher Knoten der aktuelle Eigentümer ist.
        set_mdi_client(lb_tmp)
        ' The dialog is only shown when storage is selected or was loaded from the device;
        ' otherwise it is disposed unshown and False is returned.
        If (Me.o_stoarage.selected = False) AndAlso (Me.o_stoarage.load_from_device = False) Then
            show_me = False
            lb_tmp.Dispose()
            Exit Function
        End If
        lb_tmp.Show()
        myfenster = lb_tmp 'Eigenschaften dem OBDAVIO-Grundgerät übergeben
        show_me = True
        Exit Function

    End Function

    Overrides Sub standard()
        Me.o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FBI6119\FBI6119.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")

    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If Me.o_stoarage.b_selected Then
            Me.o_stoarage.alles_geaendert(False)
        End If
    End Sub

    Overrides Function sendReset() As String
        ' CInt throws on a non-numeric serial; the hex text is zero-padded and cut to its last
        ' five digits, e.g. 255 gives FF, then 000FF, then " 6000FFD7".
        Return " 6" & Right("00000" & Hex(CInt(Me.serialnumber)), 5) & "D7"
    End Function


End Class
