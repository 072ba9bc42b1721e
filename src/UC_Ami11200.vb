''' <summary>
''' Edits one code slot in a device's storage using a function combo box, a code text box and a
''' relay check box. load_my_address must be called first. It records the slot's base address and
''' its owning device, fills the combo box, and reads the slot back into the controls. The event
''' handlers then write each change straight into bank 0 of the owner's storage. The function goes
''' in the base byte with the relay flag in its bit 6, and the code goes in the bytes that follow.
''' printMe renders the current control values as text.
''' </summary>
Public Class UC_Ami11200

    Implements Itcs_Control

    Private myaddress As Byte
    Private myowner As obdavio_device

    Public Sub load_my_address(ByVal address As Byte, ByVal owner As CymeLin.obdavio_device)
        ' The slot number shown comes from the base address, with slots eight bytes apart starting
        ' at 32: address 40 gives 1 + (40 - 32) / 8 = 2, so the label reads "Code 2:".
        Me.labelCode.Text = "Code " & CStr(1 + ((address - 32) / 8)) & ":"
        myaddress = address
        myowner = owner
        cb_f.Items.Add(set_string(756, "Türöffner mit AS-Adresse"))
        cb_f.Items.Add(set_string(977, "Steuerfunktion mit eigener Seriennummer, Funktion = 1"))
        cb_f.Items.Add("Freies Protokoll 1")
        cb_f.Items.Add("Freies Protokoll 2")
        cb_f.Items.Add("Freies Protokoll 3")
        cb_f.Items.Add("Freies Protokoll 4")
        cb_f.Items.Add(set_string(978, "Steuerfunktion mit eigener Seriennummer, Funktion = Codespeichernummer (1...10)").Replace("10", "20"))
        cb_f.Items.Add(set_string(791, "deaktiviert"))

        ' Bit 6 (value 64) is the relay flag, so the plain and the flagged value pick the same
        ' entry: 65 selects entry 1 with the relay on. Any other value, such as the 192 written
        ' for the deactivated entry, falls to entry 7.
        Select Case myowner.o_stoarage.get_byte(0, CStr(myaddress))
            Case 0, 64
                cb_f.SelectedIndex = 0
            Case 1, 65
                cb_f.SelectedIndex = 1
            Case 2, 66
                cb_f.SelectedIndex = 2
            Case 3, 67
                cb_f.SelectedIndex = 3
            Case 4, 68
                cb_f.SelectedIndex = 4
            Case 5, 69
                cb_f.SelectedIndex = 5
            Case 6, 70
                cb_f.SelectedIndex = 6
            Case Else
                cb_f.SelectedIndex = 7
        End Select
        If cb_f.SelectedIndex = 7 Then
            code.Text = "123456"
            code.Enabled = False

        Else
            ' cpakl devices keep the code as six bytes holding one decimal digit each, while other
            ' devices keep it as four bytes that are shown in hex.
            If TypeOf myowner Is cpakl Then
                code.Text = ""
                For i = 0 To 5
                    code.Text &= myowner.o_stoarage.get_byte(0, CStr(myaddress + 1 + i))
                Next
            Else
                code.Text = myowner.o_stoarage.get_byte_hex(0, CStr(myaddress + 1)) & myowner.o_stoarage.get_byte_hex(0, CStr(myaddress + 2)) & myowner.o_stoarage.get_byte_hex(0, CStr(myaddress + 3)) & myowner.o_stoarage.get_byte_hex(0, CStr(myaddress + 4))
            End If
            ' Hex letters A to F are turned into 0 so that CInt can parse the text, which also
            ' drops leading zeros: "00123FFF" becomes "00123000" and then 123000.
            code.Text = code.Text.Replace("F", "0")
            code.Text = code.Text.Replace("E", "0")
            code.Text = code.Text.Replace("D", "0")
            code.Text = code.Text.Replace("C", "0")
            code.Text = code.Text.Replace("B", "0")
            code.Text = code.Text.Replace("A", "0")
            code.Text = CInt(code.Text)
        End If

        ' The relay flag is bit 6 of the same byte that holds the function number.
        cb_relais.Checked = myowner.o_stoarage.get_bit(0, CStr(myaddress), 6)
        If TypeOf myowner Is cpakl Then
            code.MaxLength = 6
        End If
    End Sub

    Private Sub cb_f_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_f.SelectedIndexChanged
        Select Case cb_f.SelectedIndex
            Case 0 To 6
                ' set_byte replaces the whole byte, which clears the relay flag, so bit 6 is
                ' written again from the check box right after it.
                myowner.o_stoarage.set_byte(0, CStr(myaddress), cb_f.SelectedIndex, True)
                myowner.o_stoarage.set_bit(0, CStr(myaddress), 6, cb_relais.Checked)
                code.Enabled = True
                If TypeOf myowner Is cpakl Then
                    ' The code is padded with zeros to six digits and stored one digit per byte:
                    ' "42" becomes "000042" and the bytes 0, 0, 0, 0, 4, 2.
                    Dim codeString As String = Modul_OBDAVIO.Right("000000" & code.Text, 6)
                    code.Enabled = True
                    For i = 0 To 5
                        myowner.o_stoarage.set_byte(0, CStr(myaddress + 1 + i), CInt(codeString.Substring(i, 1)), True)
                    Next
                Else
                    ' Other devices read the code as eight hex digits, two per byte: "1234"
                    ' becomes "00001234" and the bytes 0, 0, 0x12 and 0x34.
                    Dim codeString As String = Modul_OBDAVIO.Right("00000000" & code.Text, 8)
                    code.Enabled = True
                    For i = 0 To 3
                        myowner.o_stoarage.set_byte(0, CStr(myaddress + 1 + i), CInt("&H" & codeString.Substring(i * 2, 2)), True)
                    Next
                End If
            Case 7
                ' 192 sets bits 6 and 7, so on reload this byte matches no listed value and shows
                ' as deactivated with the relay box checked. The four code bytes are filled with
                ' 255.
                myowner.o_stoarage.set_byte(0, CStr(myaddress), 192, True)
                code.Enabled = False
                For i = 0 To 3
                    myowner.o_stoarage.set_byte(0, CStr(myaddress + 1 + i), 255, True)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Stores the code whenever focus leaves the box, using the same layout as the selection
    ''' handler but leaving the function byte alone.
    ''' </summary>
    Private Sub code_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles code.Leave

        If TypeOf myowner Is cpakl Then
            Dim codeString As String = Modul_OBDAVIO.Right("000000" & code.Text, 6)
            code.Enabled = True
            For i = 0 To 5
                myowner.o_stoarage.set_byte(0, CStr(myaddress + 1 + i), CInt(codeString.Substring(i, 1)), True)
            Next
        Else
            Dim codeString As String = Modul_OBDAVIO.Right("00000000" & code.Text, 8)
            code.Enabled = True
            For i = 0 To 3
                myowner.o_stoarage.set_byte(0, CStr(myaddress + 1 + i), CInt("&H" & codeString.Substring(i * 2, 2)), True)
            Next
        End If
    End Sub

    Private Sub cb_relais_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cb_relais.CheckedChanged
        myowner.o_stoarage.set_bit(0, CStr(myaddress), 6, cb_relais.Checked)

    End Sub

    ''' <summary>
    ''' Builds the printable summary with one field per line, each line ended by a line feed only.
    ''' </summary>
    Public Function printMe() As String Implements CymeLin.Itcs_Control.printMe
        Dim printstring As String = ""
        printstring &= Me.labelCode.Text
        printstring &= vbLf
        printstring &= set_string(161, "Funktion:") & " " & cb_f.Text
        printstring &= vbLf
        printstring &= set_string(819, "Code:") & " " & code.Text
        printstring &= vbLf

        printstring &= set_string(1494, "Relais schalten:") & " "
        If cb_relais.Checked Then
            printstring &= set_string(1517, "aktiviert")
        Else
            printstring &= set_string(1518, "nicht aktiviert")
        End If
        printstring &= vbLf
        Return printstring
    End Function


End Class
