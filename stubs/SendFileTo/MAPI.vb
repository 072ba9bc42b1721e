' Stand-in for the Windows MAPI mail wrapper (SendFileTo.MAPI): there is no MAPI mail client here.
' It hands the composed message to the system's mail handler as a mailto: URI, through the
' program's opener for addresses (Adresse_oeffnen).
Namespace SendFileTo

    Public Class MAPI

        Private ReadOnly empfaenger As New List(Of String)

        Public Function AddRecipientTo(ByVal email As String) As Boolean
            empfaenger.Add(email)
            Return True
        End Function

        ''' <summary>
        ''' Opens the mail handler with recipients, subject and body filled in. Returns 0 when
        ''' the handler was started, 1 when none could be started; it never throws.
        ''' </summary>
        Public Function SendMailPopup(ByVal strSubject As String, ByVal strBody As String) As Integer
            Dim uri As String = "mailto:" & String.Join(",", empfaenger) &
                "?subject=" & System.Uri.EscapeDataString(strSubject) &
                "&body=" & System.Uri.EscapeDataString(strBody.Replace(ControlChars.Cr, vbCrLf))
            Try
                Adresse_oeffnen(uri)
                Return 0
            Catch ex As Exception
                Return 1
            End Try
        End Function

    End Class

End Namespace
