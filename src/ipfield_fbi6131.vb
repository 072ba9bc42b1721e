' Edits an IPv4 address kept in the eeprom as four raw bytes, one per octet, rather than as text.
' load_my_address builds dotted decimal text from the four bytes, and Enter remembers the text.
' When the text has changed, Leave checks it with IPAddress.TryParse. If it parses, the octets are
' written followed by a 0; if not, the remembered text is restored.
Option Compare Text

Public Class ipfield_fbi6131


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

        Text = ""
        For argh As Short = 0 To 3
            daten = myeeprom.get_byte(myside, myaddress + argh)
            Me.Text &= daten
            If argh < 3 Then Me.Text += "."
        Next


        isloaded = True
    End Sub


    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Select Case Asc(e.KeyChar)

            Case 48 To 57
                'normale ziffer
            Case 8 'backspace
            Case 46
            Case Else
                e.Handled = True
        End Select

    End Sub

    Private Sub ipfield_fbi6131_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        If isloaded = False Then Exit Sub

        If Not oldtext = Text Then
            Dim a As System.Net.IPAddress = Nothing
            If System.Net.IPAddress.TryParse(Text, a) Then
                Text = a.ToString
                oldtext = Text
                Dim parts() As String = Text.Split(".")
                Dim i As Short
                For i = 0 To 3
                    ' Octet i goes to address+i; the loop leaves i at 4, so the following 0 is
                    ' written to address+4.
                    myeeprom.set_byte(myside, myaddress + i, CInt(parts(i)), True)

                Next
                myeeprom.set_byte(myside, myaddress + i, 0, True) 'trailing 0
            Else
                Text = oldtext
            End If
        End If
    End Sub

    Private Sub ipfield_fbi6131_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        oldtext = Me.Text
    End Sub


End Class
