' Extends Fbi6119Device with its own storage layout, default EEPROM files and dialog; the dialog
' reads the device first when no stored data is selected.
Imports System.Windows.Forms

<Serializable()> Public Class Fbi6131Device
    Inherits Fbi6119Device


    Public Overrides Function show_me() As Boolean
        Dim dialog_fbi6131 As New dialog_fbi6131
        dialog_fbi6131.myowner = Me
        set_mdi_client(dialog_fbi6131)
        If Not o_stoarage.selected Then
            ' If that read fails, the dialog is disposed and False returned, so myfenster keeps
            ' its earlier value.
            If Not o_stoarage.load_from_device() Then dialog_fbi6131.Dispose() : Return False
        End If
        dialog_fbi6131.Show()
        myfenster = dialog_fbi6131
        Return True
    End Function
    Public Overrides Sub standard()
        'EEPROM laden
        o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FBI6131\FBI6131.eep", _
        "leer", "leer", "leer", "leer", "leer", _
        "leer", "leer", "leer", "leer")
        o_stoarage.load_standard_database(Application.StartupPath & "\OBDAVIO Geraete\FBI6131\FBI6131_2.eep", _
        15, 15)
    End Sub
    Sub New(ByVal olddevice As OBDAVIO_device)
        MyBase.New(olddevice, 0)

        'Eigenschaften setzen
        s_class = "7"
        s_label = olddevice.s_label
        ' s_name and i_treenode are set after copyfields, so they hold these values whatever
        ' copyfields assigns.
        olddevice.copyfields(Me)
        s_name = "FBI6131:"
        i_treenode = 2

        'data anlegen
        o_stoarage.sides = 15
        ' The 15 sides here match the 15, 15 passed to load_standard_database.
        o_stoarage.initsides(15)
        o_stoarage.sides_are_continual = False
        o_stoarage.ssides = "00#0F#"
        o_stoarage.lenght1 = 256
        o_stoarage.lenght2 = 256

        icon = 4
        hersteller = 3
    End Sub
    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        'gibts beim fbi6131 nicht
        If o_stoarage.b_selected Then
            o_stoarage.alles_geaendert(False)
        End If
    End Sub
End Class
