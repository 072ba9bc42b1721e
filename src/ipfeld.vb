' Edits an IPv4 address kept in the eeprom as a zero-terminated ASCII string. load_my_address
' reads characters from the given side and address into the text, and Enter remembers the text.
' When the text has changed, Leave checks it with IPAddress.TryParse. If it parses, the normalized
' text and a terminating 0 are written; if not, the remembered text is restored.
Option Compare Text

Public Class ipfeld


    Private myside As Short
    Private myaddress As Short
    Private myowner As obdavio_device
    Private myeeprom As eeprom
    Private isloaded As Boolean = False
    Private oldtext As String = ""

    Sub New()
        MaxLength = 15
        Width = 150
    End Sub

    Sub load_my_address(ByVal side As Short, ByVal address As Short, ByVal owner As eeprom)
        myowner = owner.o_owner
        myeeprom = owner
        myaddress = address
        myside = side
        Dim daten As Byte
        Dim argh As Short = 0
        ' Stops at the first 0 byte or after 48 bytes (argh 0 to 47), whichever comes first.
        Do
            daten = myeeprom.get_byte(myside, myaddress + argh)
            If daten = 0 Then Exit Do
            Me.Text += Chr(daten)
            argh += 1
        Loop Until argh > 47
        isloaded = True
    End Sub


    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Only digits, backspace and the dot (46) get through.
        Select Case Asc(e.KeyChar)

            Case 48 To 57
                'normale ziffer
            Case 8 'backspace
            Case 46

            Case Else
                e.Handled = True
        End Select

    End Sub

    Private Sub ipfeld_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        If isloaded = False Then Exit Sub

        If Not oldtext = Text Then
            Dim a As System.Net.IPAddress = Nothing
            If System.Net.IPAddress.TryParse(Text, a) Then
                Text = a.ToString
                oldtext = Text
                Dim i As Short
                For i = 0 To Text.Length - 1
                    myeeprom.set_byte(myside, myaddress + i, Asc(Text(i)), True)
                Next
                myeeprom.set_byte(myside, myaddress + i, 0, True) 'trailing 0
            Else
                Text = oldtext
            End If
        End If
   
    End Sub

    Private Sub ipfeld_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        oldtext = Me.Text
    End Sub


End Class
