' Verifies and replaces a password held byte by byte in the owner's storage, starting at
' startbyte. Exact Fbi6131Device owners use area 15 with an 8-byte zero-filled field, while other
' owners use area 0 with up to 16 bytes and a single zero terminator. Option Compare Text makes
' the = checks below ignore case.
Option Compare Text

Public Class dialog_change_pw
    ''' <summary>
    ''' Offset of the first password byte within the storage area; it must be set before OK is
    ''' clicked.
    ''' </summary>
    Public startbyte As Byte
    Public myowner As Fbi6119Device

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim i1 As Int16
        Dim i2 As Int16
        Dim str1 As String
        Dim str2 As Int16

        ' GetType Is matches only the exact runtime type, so subclasses take the 16-byte path.
        If (myowner.GetType Is GetType(Fbi6131Device)) Then
            str1 = ""
            i1 = 0
            ' Reads until a zero byte or 8 characters; bytes 65, 66, 0 give "AB".
            Do
                i2 = CType(myowner.o_stoarage.get_byte(15, CStr(CShort(startbyte + i1))), Int16)

                If i2 = 0 Then
                    Exit Do
                Else
                    str1 = str1 & Chr(i2)
                    i1 = i1 + 1
                End If

            Loop Until i1 > 7

            If Not (str1 = Me.tb_PasswortOld.Text) Then
                MessageBox.Show((set_string(1465, "Das alte Password ist falsch")))
                Exit Sub
            End If

            If Not (Me.tb_PasswortNew1.Text = Me.tb_PasswortNew2.Text) Then
                MessageBox.Show((set_string(1466, "Das neue Passwort ist nicht gleich")))
                Exit Sub

            End If

            ' Zeroing all 8 bytes first leaves zeros after a shorter new password.
            For i1 = 0 To 7
                myowner.o_stoarage.set_byte(15, CStr(CShort(startbyte + i1)), 0, True)
            Next


            ' Writes each character's Asc code to consecutive bytes; empty text runs 0 to -1 and
            ' writes nothing.
            For str2 = 0 To CShort(Me.tb_PasswortNew1.Text.Length - 1)
                myowner.o_stoarage.set_byte(15, CStr(CShort(startbyte + str2)), CType(Asc(Me.tb_PasswortNew1.Text.Chars(str2)), Byte), True)
            Next

            Me.tb_PasswortOld.Text = ""
            Me.tb_PasswortNew1.Text = ""
            Me.tb_PasswortNew2.Text = ""
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If

        str1 = ""
        i1 = 0
        Do
            i2 = CType(myowner.o_stoarage.get_byte(0, CStr(CShort(startbyte + i1))), Int16)

            If i2 = 0 Then
                Exit Do
            Else
                str1 = str1 & Chr(i2)
                i1 = i1 + 1
            End If

        Loop Until i1 > 15

        If Not (str1 = Me.tb_PasswortOld.Text) Then
            MessageBox.Show((set_string(1465, "Das alte Password ist falsch")))
            Exit Sub
        End If

        If Not (Me.tb_PasswortNew1.Text = Me.tb_PasswortNew2.Text) Then
            MessageBox.Show((set_string(1466, "Das neue Passwort ist nicht gleich")))
            Exit Sub

        End If

        ' When the loop ends, i1 equals the text length, so the next line puts the terminator
        ' right after the last character: "abc" fills offsets 0 to 2 and writes 0 at offset 3.
        For i1 = 0 To CShort(Me.tb_PasswortNew1.Text.Length - 1)
            myowner.o_stoarage.set_byte(0, CStr(CShort(startbyte + i1)), CType(Asc(Me.tb_PasswortNew1.Text.Chars(i1)), Byte), True)
        Next

        myowner.o_stoarage.set_byte(0, CStr(CShort(startbyte + i1)), 0, True)
        Me.tb_PasswortOld.Text = ""
        Me.tb_PasswortNew1.Text = ""
        Me.tb_PasswortNew2.Text = ""
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.tb_PasswortOld.Text = ""
        Me.tb_PasswortNew1.Text = ""
        Me.tb_PasswortNew2.Text = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dialog_change_pw_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        If (myowner.GetType Is GetType(Fbi6131Device)) Then
            ' A limit of 7 keeps at least one zero inside the 8-byte field.
            Me.tb_PasswortNew1.MaxLength = 7
            Me.tb_PasswortNew2.MaxLength = 7
            Me.tb_PasswortOld.MaxLength = 7
        End If

        ' set_string is given a numeric id and a German default text.
        Me.Label1.Text = set_string(1467, "Altes Passwort") & ":"
        Me.Label2.Text = set_string(1468, "Neues Passwort") & ":"
        Me.Label3.Text = set_string(1469, "Neues Passwort wiederholen") & ":"

        Me.tb_PasswortOld.Focus()

    End Sub
End Class
