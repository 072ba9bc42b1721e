' Runs a serial bus protocol as small step machines that callers drive one step at a time, either
' through the shared iSRCStep or through a step argument. Each step sends at most one command
' frame. Each step also clears or tests form_main.b_QOk. Nothing here sets b_QOk to True, so a
' step that needs it can only proceed once other code has set it. geraete_suchen re-arms
' form_main.TimerSearch to call itself again and chains through device types. speicher_lesen and
' geraet_selektieren return status words that tell the caller whether to advance. Option Compare
' Text makes every string comparison case-insensitive, so "ALL" also starts a full search.
Option Compare Text

Module Modul_SP
    Public i_lesen_schritt As Integer
    Public EepromBuffer(64) As Byte

    Private sDataLo As String
    Private sDataHi As String
    Private s_art As String
    ''' <summary>
    ''' Retry counter for step 2 of speicher_lesen; step 0 resets it to 0.
    ''' </summary>
    Private fehler As Integer
    Public iAdrCnt As Integer
    Public iTMTStep As Integer
    ''' <summary>
    ''' Step of geraete_suchen (0, 1, 2); it is set back to 0 before each chained pass.
    ''' </summary>
    Public iSRCStep As Integer
    Public iErrCnt As Integer
    Public lBRESNR As Long
    Public BSendBRE As Boolean
    ''' <summary>
    ''' True while a search over all types runs; it is cleared once the last pass of the "all" order
    ''' has started.
    ''' </summary>
    Public s_all As Boolean = False

    ''' <summary>
    ''' Does nothing if the port is closed; the caller gets no sign of this.
    ''' </summary>
    Public Sub SerialPort_senden(ByVal Protokoll As String)
        If form_main.SP_Bus.IsOpen Then
            form_main.OUTtoMonitor(Protokoll)
            Try
                ' Each command is framed by Chr(1) before it and Chr(4) after it.
                form_main.SP_Bus.Write(Chr(1) & Protokoll & Chr(4))
            Catch
                ' The error is shown but not rethrown, so the calling step continues as if the
                ' command was sent.
                MessageBox.Show(set_string(428, "Übertragungsfehler"))
                form_main.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Public Sub geraete_suchen(ByVal art As String)
        Dim timep1 As TimeSpan
        form_main.Cursor = Cursors.WaitCursor
        form_main.SearchOut = True

        If art = "all" Then
            art = "0"
            s_all = True
        End If

        With form_main
            ' The timer is stopped on every call, and only the paths that re-enable it keep the
            ' search going.
            .TimerSearch.Enabled = False
            Select Case iSRCStep
                Case 0
                    SerialPort_senden(" 580" & art)
                    s_art = art
                    form_main.b_QOk = False
                    sDataLo = ""
                    form_main.s_QBuf = ""
                    .TimerSearch.Interval = 500
                    .TimerSearch.Enabled = True
                Case 1
                    SerialPort_senden(" 5200")
                    .TimerSearch.Interval = 1000
                    .TimerSearch.Enabled = True
                Case 2
                    ' Step 2 waits until at least one second has passed since lastdevicetime. For
                    ' example, a gap of 0.8 s gives Seconds = 0, so the timer is re-armed and Exit
                    ' Sub keeps iSRCStep at 2.
                    timep1 = Now - form_main.lastdevicetime
                    If timep1.Seconds < 1 Then
                        .TimerSearch.Enabled = True
                        Exit Sub
                    End If
                    ' The "all" order is 0, 1, 2, 3, 5, 6, 4, 9, A, B, 7. Each nested call resets
                    ' iSRCStep to 0 and runs step 0 at once, which leaves iSRCStep at 1. The Exit
                    ' Sub below stops the outer call from raising it again.
                    If s_all Then
                        Select Case s_art
                            Case "0"
                                iSRCStep = 0
                                form_main.s_geraeteart = "1"
                                geraete_suchen("1")
                            Case "1"
                                iSRCStep = 0
                                form_main.s_geraeteart = "2"
                                geraete_suchen("2")
                            Case "2"
                                iSRCStep = 0
                                form_main.s_geraeteart = "3"
                                geraete_suchen("3")
                            Case "3"
                                iSRCStep = 0
                                form_main.s_geraeteart = "5"
                                geraete_suchen("5")
                            Case "5"
                                iSRCStep = 0
                                form_main.s_geraeteart = "6"
                                geraete_suchen("6")
                            Case "6"
                                iSRCStep = 0
                                form_main.s_geraeteart = "4"
                                geraete_suchen("4")
                            Case "4"
                                iSRCStep = 0
                                form_main.s_geraeteart = "9"
                                geraete_suchen("9")
                            Case "9"
                                iSRCStep = 0
                                form_main.s_geraeteart = "A"
                                geraete_suchen("A")
                            Case "A"
                                iSRCStep = 0
                                form_main.s_geraeteart = "B"
                                geraete_suchen("B")
                            Case "B"
                                iSRCStep = 0
                                form_main.s_geraeteart = "7"
                                geraete_suchen("7")
                                ' Once s_all is cleared, the table below decides what follows the
                                ' "7" pass: it chains to "5", and "5" then ends the search.
                                s_all = False
                        End Select
                    Else
                        ' Single-type chains are 0→1, 2→3→9→A and 6→7→5. Any type without an entry
                        ' ends the search.
                        Select Case s_art
                            Case "0"
                                iSRCStep = 0
                                form_main.s_geraeteart = "1"
                                geraete_suchen("1")
                            Case "2"
                                iSRCStep = 0
                                form_main.s_geraeteart = "3"
                                geraete_suchen("3")
                            Case "3"
                                iSRCStep = 0
                                form_main.s_geraeteart = "9"
                                geraete_suchen("9")
                            Case "9"
                                iSRCStep = 0
                                form_main.s_geraeteart = "A"
                                geraete_suchen("A")
                            Case "7"
                                iSRCStep = 0
                                form_main.s_geraeteart = "5"
                                geraete_suchen("5")
                            Case "6"
                                iSRCStep = 0
                                form_main.s_geraeteart = "7"
                                geraete_suchen("7")
                            Case Else
                                form_main.SearchOut = False
                                form_main.UpdateTree(True)
                        End Select
                    End If
                    Exit Sub
            End Select
        End With
        ' Only steps 0 and 1 reach this line; step 2 always exits above.
        iSRCStep = iSRCStep + 1
    End Sub

    ''' <summary>
    ''' Thread.Sleep blocks the calling thread for each wait, from 260 ms up to 4 s on retries.
    ''' </summary>
    Public Function speicher_lesen(ByVal seite As Short, ByVal adresse As String, ByVal art As Char, ByVal seriennummer As Integer, ByVal schritt As Short) As String
        Select Case schritt
            Case 0
                SerialPort_senden(" 580" & art)
                form_main.b_QOk = False
                fehler = 0
                System.Threading.Thread.Sleep(280)
                Return "weiter"
            Case 1
                If form_main.b_QOk Then
                    Dim s As Short
                    System.Threading.Thread.Sleep(100)
                    If seite > 9 Then s = 0 Else s = seite
                    ' For example, seite 3 and seriennummer 255 send " 8130000FF". Only the low
                    ' five hex digits of the serial number are kept.
                    SerialPort_senden(" 81" & CStr(CInt(s)) & Right("00000" & Hex(seriennummer), 5))
                    form_main.b_QOk = False
                    System.Threading.Thread.Sleep(280)
                    ' For a page above 9, page 0 is sent first, followed by a two-digit hex page.
                    ' For example, seite 12 sends " 810C".
                    If seite <> s Then
                        SerialPort_senden(" 81" & (Right("0" & Hex(seite), 2)))
                        System.Threading.Thread.Sleep(280)
                    End If
                    Return "weiter"
                Else
                    Return "stop"
                End If
            Case 2
                ' This is checked before b_QOk, so this reply overrides a set b_QOk.
                If form_main.s_QBuf = "%0" Then
                    Return "needProgM"
                End If
                If form_main.b_QOk Then
                    SerialPort_senden(" 84" & adresse)
                    form_main.b_QOk = False
                    System.Threading.Thread.Sleep(260)
                    Return "weiter"
                ElseIf fehler < 4 Then
                    fehler = fehler + 1
                    If fehler > 1 Then
                        SerialPort_senden(" 580" & art)
                    End If
                    System.Threading.Thread.Sleep(1000 * fehler)
                    Return "fehler"
                Else
                    Return "stop"
                End If
            Case 3
                ' Step 3 sends nothing and gives one more "weiter" before "fertig".
                Return "weiter"
            Case Else
                Return "fertig"
        End Select
    End Function

    Public Function geraet_selektieren(ByVal art As String, ByVal seriennummer As Integer, ByVal schritt As Short) As String
        Select Case schritt
            Case 0
                ' This writes only to the console, not to the port.
                System.Console.WriteLine("580" & art)
                form_main.b_QOk = False
                SerialPort_senden(" 580" & art)
                Return "weiter"
            Case 1
                System.Console.WriteLine(form_main.b_QOk)
                If form_main.b_QOk Then
                    ' For example, seriennummer 4096 sends " 501000C0".
                    SerialPort_senden(" 5" & Right("00000" & Hex(seriennummer), 5) & "C0")
                    form_main.b_QOk = False
                    Return "weiter"
                Else
                    Return "stop"
                End If
            Case 2
                ' Step 2 sends nothing; any later step returns "stop".
                Return "weiter"
            Case Else
                Return "stop"

        End Select
    End Function


End Module
