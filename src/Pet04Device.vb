''' <summary>
''' PDT/04 and PET/04: bell-button extensions with their own serial number and EEPROM (bus class
''' "3"). Found on the bus they stand alone; attached to an outdoor station they sit under it.
''' </summary>
<Serializable()> Public Class Pet04Device
    Inherits obdavio_erweiterung

    ''' <summary>
    ''' Combo index 0 to 10: 0 PDT04, 1 PDT05, 2 to 10 PET12 to PET28.
    ''' </summary>
    Public tasten As Short = 0

    Public Sub New(ByVal l_myowner As obdavio_device, ByVal olddevice As obdavio_device)
        MyBase.New(l_myowner)
        s_class = "3"
        hersteller = 1
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        s_name = "PDT/04:"
        haseeprom = True
        i_treenode = 1
        icon = 2
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 192
    End Sub

    Public Overrides Sub set_mdi_client(ByVal mydialog As Form)
        If myowner IsNot Nothing Then
            MyBase.set_mdi_client(mydialog)
        Else
            ' Without an owner the title names the project and the device itself.
            mydialog.MdiParent = form_main
            mydialog.Text = myprojekt.s_name & ":" & s_name & serialnumber
            mydialog.MaximizeBox = True
            mydialog.WindowState = FormWindowState.Maximized
            mydialog.AutoScroll = True
        End If
    End Sub

    Public Overrides Function show_me() As Boolean
        Dim fenster As New dialog_pet04
        fenster.myowner = Me
        set_mdi_client(fenster)
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device Then fenster.Dispose() : Return False
            ' Byte 188 holds the number of keys when bytes 190/191 carry the marker AA/55.
            If o_stoarage.get_byte(0, 190) = &HAA And o_stoarage.get_byte(0, 191) = &H55 Then
                Select Case o_stoarage.get_byte(0, 188)
                    Case 4
                        tasten = 0
                    Case 5
                        tasten = 1
                    Case Else
                        tasten = o_stoarage.get_byte(0, 188) \ 2 - 4
                End Select
            End If
        End If
        fenster.Show()
        myfenster = fenster
        Return True
    End Function

    Public Overrides Sub standard()
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\PES\PET04\pet04.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
    End Sub

    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If o_stoarage.b_selected Then
            o_stoarage.alles_geaendert(False)
        End If
    End Sub
End Class
