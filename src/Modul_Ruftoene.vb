''' <summary>
''' Shared parts of the indoor-station windows dialog_sky (with dialog_ecoos, dialog_cai2000 and
''' dialog_skyline), dialog_ish3030 and dialog_isw5x10. Their four ring tones sit in the high
''' nibble of bytes 3 (AS = 0), 12 (AS > 0), 6 (Internruf) and 9 (Etagenruf), as in dialog_ish
''' and dialog_tc20x.
''' </summary>
Module Modul_Ruftoene

    Private ReadOnly rufton_bytes() As Short = {3, 12, 6, 9}

    ''' <summary>
    ''' boxen holds the boxes for AS = 0, AS > 0, Internruf and Etagenruf, each filled with its tone
    ''' list. The AS > 0 box gets "wie AS=0" as its last entry, which is stored as 15.
    ''' </summary>
    Sub ruftoene_laden(ByVal speicher As eeprom, ByVal boxen() As rufton_cb)
        boxen(1).Items.Add(set_string(117, "wie AS=0"))
        For i As Short = 0 To 3
            Dim wert As Short = Bin2Dec(speicher.get_bits(0, rufton_bytes(i), 7, 4))
            If i = 1 And wert = 15 Then wert = boxen(1).Items.Count - 1
            boxen(i).SelectedIndex = wert
        Next
    End Sub

    Sub rufton_speichern(ByVal speicher As eeprom, ByVal boxen() As rufton_cb, ByVal box As rufton_cb)
        Dim i As Short = Array.IndexOf(boxen, box)
        Dim wert As Short = box.SelectedIndex
        If i = 1 And wert = box.Items.Count - 1 Then wert = 15
        speicher.set_bits(0, rufton_bytes(i), 7, Dec2Bin(wert), 4)
    End Sub

    ''' <summary>
    ''' Fills the version box as dialog_ivh3222 does; the versions are known only once the device
    ''' has been read.
    ''' </summary>
    Sub version_zeigen(ByVal geraet As obdavio_device, ByVal gb_version As GroupBox)
        gb_version.Text = set_string(4, "Version")
        If String.IsNullOrEmpty(geraet.sw_version) Then
            gb_version.Controls("l_software").Text = set_string(1298, "nicht ausgelesen")
            gb_version.Controls("l_hardware").Text = ""
        Else
            gb_version.Controls("l_software").Text = "Software: " & geraet.sw_version
            gb_version.Controls("l_hardware").Text = "Hardware: " & geraet.hw_version
        End If
    End Sub

End Module
