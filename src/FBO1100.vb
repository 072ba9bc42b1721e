' Dialog and device code for a configurable unit whose settings live in a block-and-byte storage
' object. The dialog's event handlers turn combo-box and radio-button choices into numbers and
' write them to fixed byte or bit positions of block 0 of the owning device's storage. FboDevice
' picks the display name and number of storage sides from its type, the application version and
' the hardware version. It also opens the dialog, loading storage from the device first when
' needed, and writes default images with computed marker bytes. With Option Compare Text, the
' string comparisons that VB's own operators make here are case-insensitive.
Option Compare Text

Partial Public Class dialog_fbo1100
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The device whose storage every handler reads and writes. show_me assigns it before Show, so
    ''' handlers never run with it unset.
    ''' </summary>
    Public myowner As FboDevice
    Friend WithEvents comb_tueroeffnenMit As System.Windows.Forms.ComboBox
    Friend WithEvents comb_anrufAnnehmenMit As System.Windows.Forms.ComboBox
    Friend WithEvents cb_AnzElemente As System.Windows.Forms.ComboBox
    Friend WithEvents cb_Bewertung As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Handles only rb_20ohm's CheckedChanged, which fires both when it gets checked and when it
    ''' gets unchecked, so switching between the pair is covered. The result is 0 for 20 ohm and 1
    ''' for 60 ohm in byte 57. If neither button is checked, Tmp stays 0.
    ''' </summary>
    Private Sub rb_ohm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_20ohm.CheckedChanged
        Dim Tmp As Byte
        If rb_20ohm.Checked Then Tmp = 0
        If rb_60ohm.Checked Then Tmp = 1
        myowner.o_stoarage.set_byte(0, 57, Tmp, True)
    End Sub

    ''' <summary>
    ''' While resistent is set, the handler skips both the write and the list adjustment.
    ''' </summary>
    Private Sub comb_tueroeffnenMit_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles comb_tueroeffnenMit.SelectedIndexChanged
        If myowner.o_stoarage.resistent Then Return
        ' The item text is split at "-" and the part after it is parsed; for example, "Taste-3"
        ' stores 3 in byte 60.
        Dim tmp As Int16 = CInt(comb_tueroeffnenMit.SelectedItem.ToString.Split("-")(1))
        myowner.o_stoarage.set_byte(0, 60, tmp, True)
        ' Rebuilds all three key lists so each one leaves out the keys now stored for the other
        ' two functions.
        comb_TastenfunktionenSprechenAnpassen()
    End Sub

    Private Sub comb_LichtSchaltenMit_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles comb_LichtSchaltenMit.SelectedIndexChanged
        If myowner.o_stoarage.resistent Then Return
        Dim tmp As Int16 = CInt(comb_LichtSchaltenMit.SelectedItem.ToString.Split("-")(1))
        myowner.o_stoarage.set_byte(0, 61, tmp, True)
        comb_TastenfunktionenSprechenAnpassen()
    End Sub

    Private Sub comb_BeendenMit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comb_BeendenMit.SelectedIndexChanged
        If myowner.o_stoarage.resistent Then Return
        Dim tmp As Int16 = CInt(comb_BeendenMit.SelectedItem.ToString.Split("-")(1))
        myowner.o_stoarage.set_byte(0, 62, tmp, True)
        comb_TastenfunktionenSprechenAnpassen()
    End Sub

    Private Sub comb_anrufAnnehmenMit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comb_anrufAnnehmenMit.SelectedIndexChanged
        ' Stores the 1-based position, so the first entry writes 1 to byte 59. Both labels then
        ' get every "7" replaced by that number; for example, index 2 gives "mit Taste-3".
        myowner.o_stoarage.set_byte(0, 59, CByte(comb_anrufAnnehmenMit.SelectedIndex + 1), True)
        rb_ModeCTRL3.Text = set_string(1224, "ohne Taste-7").Replace("7", CInt(comb_anrufAnnehmenMit.SelectedIndex + 1))
        rb_ModeCTRL4.Text = set_string(1225, "mit Taste-7").Replace("7", CInt(comb_anrufAnnehmenMit.SelectedIndex + 1))
    End Sub

    ''' <summary>
    ''' First makes sure "Taste-1" to "Taste-9" are in each of the three lists; missing items are
    ''' appended at the end. It then removes from each list the keys held in the bytes of the other
    ''' two functions (60 door, 61 light, 62 end). Example: with 60=1, 61=2 and 62=3, the door list
    ''' lacks 2 and 3, the light list lacks 1 and 3, and the end list lacks 1 and 2.
    ''' </summary>
    Private Sub comb_TastenfunktionenSprechenAnpassen()
        For i As Int16 = 1 To 9
            If Not (comb_tueroeffnenMit.Items.Contains(set_string(1271, "Taste") & "-" & (i))) Then comb_tueroeffnenMit.Items.Add(set_string(1271, "Taste") & "-" & i)
            If Not (comb_LichtSchaltenMit.Items.Contains(set_string(1271, "Taste") & "-" & (i))) Then comb_LichtSchaltenMit.Items.Add(set_string(1271, "Taste") & "-" & i)
            If Not (comb_BeendenMit.Items.Contains(set_string(1271, "Taste") & "-" & (i))) Then comb_BeendenMit.Items.Add(set_string(1271, "Taste") & "-" & i)
        Next
        ' Removing a text that is not in the list does nothing, so stored values outside 1–9 are
        ' harmless here.
        comb_tueroeffnenMit.Items.Remove(set_string(1271, "Taste") & "-" & (myowner.o_stoarage.get_byte(0, 61)))
        comb_tueroeffnenMit.Items.Remove(set_string(1271, "Taste") & "-" & (myowner.o_stoarage.get_byte(0, 62)))
        comb_LichtSchaltenMit.Items.Remove(set_string(1271, "Taste") & "-" & (myowner.o_stoarage.get_byte(0, 60)))
        comb_LichtSchaltenMit.Items.Remove(set_string(1271, "Taste") & "-" & (myowner.o_stoarage.get_byte(0, 62)))
        comb_BeendenMit.Items.Remove(set_string(1271, "Taste") & "-" & (myowner.o_stoarage.get_byte(0, 61)))
        comb_BeendenMit.Items.Remove(set_string(1271, "Taste") & "-" & (myowner.o_stoarage.get_byte(0, 60)))

    End Sub

    ''' <summary>
    ''' Maps the list position to a count. Indices 0–6 give 3–9, and index 7 gives 10.
    ''' </summary>
    Private Sub cb_AnzElemente_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb_AnzElemente.SelectedIndexChanged
        Dim tmp As Integer = cb_AnzElemente.SelectedIndex
        If tmp = 7 Then
            tmp = 10
        Else
            tmp += 3
        End If
        ' Example: index 7 gives 10, and its Dec2Bin text is written by set_bits at byte 22 of
        ' block 0 with the same trailing arguments (7, 4) as the Bewertung handler.
        myowner.o_stoarage.set_bits(0, 22, 7, Dec2Bin(tmp), 4)
    End Sub

    Private Sub cb_Bewertung_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb_Bewertung.SelectedIndexChanged
        ' Writes the raw list index, not a mapped value, through the same set_bits layout at byte
        ' 18.
        myowner.o_stoarage.set_bits(0, 18, 7, Dec2Bin(cb_Bewertung.SelectedIndex), 4)
    End Sub
End Class


<Serializable()> Public Class FboDevice
    Inherits obdavio_device
    ''' <summary>
    ''' Holds the model type, 0–4. It is typed Object, so comparisons and arithmetic on it are
    ''' late-bound.
    ''' </summary>
    Private myfbo_typ As Object = 0

    ''' <summary>
    ''' The setter also sets s_name and o_stoarage.sides: 0, 1, 2, 4 and 4 for types 0–4. Settings
    ''' version 2 uses the TKTI02REG names; any other version chooses between FBO1100/FBO1200 and
    ''' FBO1110/FBO1210 by hwVersion. Values outside 0–4 leave the name and sides unchanged but are
    ''' still stored.
    ''' </summary>
    Public Property fbo_typ() As Object
        Get
            Return myfbo_typ
        End Get
        Set(value As Object)
            Select Case My.Settings.version
                Case 2
                    Select Case value
                        Case 0
                            s_name = "TKTI02REG Typ 4:"
                            o_stoarage.sides = 0
                        Case 1
                            s_name = "TKTI02REG Typ 16:"
                            o_stoarage.sides = 1
                        Case 2
                            s_name = "TKTI02REG Typ 32:"
                            o_stoarage.sides = 2
                        Case 3
                            s_name = "TKTI02REG Typ 64:"
                            o_stoarage.sides = 4
                        Case 4
                            s_name = "FBO1200:"
                            o_stoarage.sides = 4
                    End Select
                Case Else
                    Select Case value
                        Case 0
                            If hwVersion = 0 Then
                                s_name = "FBO1100 Typ 4:"
                            Else
                                s_name = "FBO1110 Typ 4:"
                            End If
                            o_stoarage.sides = 0
                        Case 1
                            If hwVersion = 0 Then
                                s_name = "FBO1100 Typ 16:"
                            Else
                                s_name = "FBO1110 Typ 16:"
                            End If
                            o_stoarage.sides = 1
                        Case 2
                            If hwVersion = 0 Then
                                s_name = "FBO1100 Typ 32:"
                            Else
                                s_name = "FBO1110 Typ 32:"
                            End If
                            o_stoarage.sides = 2
                        Case 3
                            If hwVersion = 0 Then
                                s_name = "FBO1100 Typ 64:"
                            Else
                                s_name = "FBO1110 Typ 64:"
                            End If
                            o_stoarage.sides = 4
                        Case 4
                            If hwVersion = 0 Then
                                s_name = "FBO1200:"
                            Else
                                s_name = "FBO1210:"
                            End If
                            o_stoarage.sides = 4
                    End Select
            End Select

            myfbo_typ = value
        End Set
    End Property
    ''' <summary>
    ''' Types 0–3 give 4, 16, 32 and 64, and type 4 gives 16. Any other value falls through the
    ''' Select and returns Integer's default, 0.
    ''' </summary>
    Public ReadOnly Property WahlspeicherGroesse As Integer
        Get
            Select Case myfbo_typ
                Case 0
                    Return 4
                Case 1
                    Return 16
                Case 2
                    Return 32
                Case 3
                    Return 64
                Case 4
                    Return 16
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Read only by the fbo_typ setter, so it must be assigned before fbo_typ is set, as the
    ''' constructor does.
    ''' </summary>
    Private hwVersion As Object = 0

    ''' <summary>
    ''' Copies fields from the old device and then applies the fixed class, tree node, storage
    ''' lengths, icon and hersteller values. Versions outside 1–5 leave icon as it was.
    ''' </summary>
    Sub New(ByVal olddevice As obdavio_device, Optional ByVal typ As Integer = 0, Optional ByVal hwVersion As Integer = 0)
        Me.hwVersion = hwVersion
        s_class = "7"
        s_label = olddevice.s_label
        olddevice.copyfields(Me)
        i_treenode = 2
        o_stoarage.sides = 0
        o_stoarage.lenght1 = 255
        o_stoarage.lenght2 = 255
        Select Case My.Settings.version

            Case 1, 3, 4, 5
                icon = 4
            Case 2
                icon = 16
        End Select

        hersteller = 3
        ' Set last, so the sides chosen for the type replace the 0 set above, and the already
        ' assigned hwVersion picks the name.
        fbo_typ = CInt(typ)
    End Sub
    ''' <summary>
    ''' When storage is not already selected, it is loaded from the device first. If that fails, the
    ''' dialog is disposed and never shown, and False is returned. On success, the window is kept in
    ''' myfenster for reload_window.
    ''' </summary>
    Public Overrides Function show_me() As Boolean
        Dim dialog As New dialog_fbo1100
        dialog.myowner = Me
        Me.set_mdi_client(dialog)
        If Not o_stoarage.selected Then
            If Not o_stoarage.load_from_device Then dialog.Dispose() : Return False
        End If
        dialog.Show()
        myfenster = dialog
        Return True
    End Function
    ''' <summary>
    ''' Each type loads a base file plus one s1 file per extra side, with "leer" in unused slots.
    ''' Then byte 80 of the last side is zeroed; for example, type 2 gives 64+528-512=80 in block 2.
    ''' Type 4 reuses the type 1 files and writes 4 to byte 0.
    ''' </summary>
    Public Overrides Sub standard()
        Select Case myfbo_typ
            Case 0 'FBO1100Typ4
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FBO1100\FBO1100t0.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
            Case 1 'FBO1100Typ16
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FBO1100\FBO1100t1.eep", Application.StartupPath & "\OBDAVIO Geraete\FBO1100\FBO1100s1.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
                o_stoarage.set_byte(1, CInt((offset + 272) - 256), 0, False)
            Case 2 'FBO1100Typ32
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FBO1100\FBO1100t2.eep", Application.StartupPath & "\OBDAVIO Geraete\FBO1100\FBO1100s1.eep", Application.StartupPath & "\OBDAVIO Geraete\FBO1100\FBO1100s1.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
                o_stoarage.set_byte(2, CInt((offset + 528) - 512), 0, False)
            Case 3 'FBO1100Typ64
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FBO1100\FBO1100t3.eep", Application.StartupPath & "\OBDAVIO Geraete\FBO1100\FBO1100s1.eep", Application.StartupPath & "\OBDAVIO Geraete\FBO1100\FBO1100s1.eep", Application.StartupPath & "\OBDAVIO Geraete\FBO1100\FBO1100s1.eep", Application.StartupPath & "\OBDAVIO Geraete\FBO1100\FBO1100s1.eep", "leer", "leer", "leer", "leer", "leer")
                o_stoarage.set_byte(4, CInt((offset + 1040) - 1024), 0, False)
            Case 4 'FBO1200
                o_stoarage.load_standard(Application.StartupPath & "\OBDAVIO Geraete\FBO1100\FBO1100t1.eep", Application.StartupPath & "\OBDAVIO Geraete\FBO1100\FBO1100s1.eep", "leer", "leer", "leer", "leer", "leer", "leer", "leer", "leer")
                o_stoarage.set_byte(1, CInt((offset + 272) - 256), 0, False)
                o_stoarage.set_byte(0, 0, 4, False)
        End Select
        ' The block holds the entry after the last memory slot. Type 1 gives 64+16*17=336, and
        ' 336\256 = 1.
        Dim BlockNr As Integer = (((offset + (16 * (WahlspeicherGroesse + 1)))) \ 256)

        ' For type 1, address 340 gives byte 84 = 175 and byte 85 = 255 in block 1. Type 0 stays
        ' in block 0 at bytes 148 and 149.
        o_stoarage.set_byte(BlockNr, (offset + 4 + (16 * (WahlspeicherGroesse + 1))) - (BlockNr * 256), 175, False)
        o_stoarage.set_byte(BlockNr, (offset + 4 + (16 * (WahlspeicherGroesse + 1))) - (BlockNr * 256 - 1), 255, False)

        ' Type code byte: for example, type 3 writes 88. sn_aendern rewrites the same value.
        o_stoarage.set_byte(0, 58, 85 + myfbo_typ, False)

        o_stoarage.alles_unveraendert()
        ' sn_aendern does nothing while this stays True.
        grundzustand = True
    End Sub
    ''' <summary>
    ''' Acts only on selected storage that is not in the default state. It calls
    ''' alles_geaendert(False) and restores the type byte 58.
    ''' </summary>
    Protected Overrides Sub sn_aendern(ByVal sn_neu As String)
        If (o_stoarage.b_selected) And grundzustand = False Then
            o_stoarage.alles_geaendert(False)
            o_stoarage.set_byte(0, 58, 85 + myfbo_typ, False)
        End If
    End Sub

    ''' <summary>
    ''' Needs the window that a successful show_me stored. DoEvents lets the close be processed
    ''' before the tree is rebuilt.
    ''' </summary>
    Public Sub reload_window()
        myfenster.Close()
        Application.DoEvents()
        form_main.UpdateTree(False)
    End Sub

#Region "locläre Variablen"
    Public bezeichnungInternSN(3) As String
    Public bezeichnungWahlspeicher(66) As Object
    ''' <summary>
    ''' Base address used by standard for the marker and last-side byte calculations.
    ''' </summary>
    Public offset As Integer = 64
    Public blknrMinusBefehlsOffset As Integer = 63
#End Region

End Class
