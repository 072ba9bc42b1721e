''' <summary>
''' Stand-in for the serial key reader that "Schlüssel einlesen" (dialog_key_add) reads keys from
''' at the port "COM" &amp; n. It opens a pseudo-terminal and links its device under the port name
''' where the program opens it: Mono takes a port name such as "COM3" as a path relative to the
''' program's working directory. Each key given on standard input, one a line, goes out in the
''' reader's frame: byte 1, the key's hex digits, byte 4. At the end of the input the link goes.
''' Mono opens the port only with stubs/bus/ptyshim.c preloaded.
''' Use: mono KeyReader.exe /path/to/working/directory/COM3
''' </summary>
Module KeyReader

    <DllImport("libc", SetLastError:=True)> Private Function posix_openpt(ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function grantpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function unlockpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function ptsname(ByVal fd As Integer) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function open(ByVal pfad As String, ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function tcgetattr(ByVal fd As Integer, ByVal termios As Byte()) As Integer
    End Function
    <DllImport("libc")> Private Sub cfmakeraw(ByVal termios As Byte())
    End Sub
    <DllImport("libc", SetLastError:=True)> Private Function tcsetattr(ByVal fd As Integer, ByVal wann As Integer, ByVal termios As Byte()) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function write(ByVal fd As Integer, ByVal daten As Byte(), ByVal anzahl As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function symlink(ByVal ziel As String, ByVal link As String) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function unlink(ByVal pfad As String) As Integer
    End Function

    Private Const O_RDWR As Integer = 2
    Private Const O_NOCTTY As Integer = &H100

    Function Main(ByVal argumente As String()) As Integer
        If argumente.Length <> 1 Then
            Console.Error.WriteLine("Use: mono KeyReader.exe <working directory>/COM<n>")
            Return 2
        End If
        Dim link As String = Path.GetFullPath(argumente(0))
        Dim master As Integer = posix_openpt(O_RDWR Or O_NOCTTY)
        If master < 0 OrElse grantpt(master) <> 0 OrElse unlockpt(master) <> 0 Then Return Fehler("posix_openpt")
        Dim geraet As String = Marshal.PtrToStringAnsi(ptsname(master))
        ' Held open so the terminal stays while the program closes and reopens the port; raw, so
        ' the frame bytes 1 and 4 reach the program unchanged.
        Dim slave As Integer = open(geraet, O_RDWR Or O_NOCTTY)
        Dim termios(255) As Byte
        If slave < 0 OrElse tcgetattr(slave, termios) <> 0 Then Return Fehler(geraet)
        cfmakeraw(termios)
        If tcsetattr(slave, 0, termios) <> 0 Then Return Fehler("tcsetattr")
        unlink(link)
        If symlink(geraet, link) <> 0 Then Return Fehler(link)
        Console.WriteLine(link & " -> " & geraet)
        Try
            Dim zeile As String = Console.ReadLine()
            Do While zeile IsNot Nothing
                Dim key As String = zeile.Trim().ToUpperInvariant()
                If key.Length > 0 Then
                    Dim rahmen As New List(Of Byte) From {1}
                    rahmen.AddRange(Text.Encoding.ASCII.GetBytes(key))
                    rahmen.Add(4)
                    write(master, rahmen.ToArray(), New IntPtr(rahmen.Count))
                    Console.WriteLine("sent " & key)
                End If
                zeile = Console.ReadLine()
            Loop
        Finally
            unlink(link)
        End Try
        Return 0
    End Function

    Private Function Fehler(ByVal was As String) As Integer
        Console.Error.WriteLine(was & ": error " & Marshal.GetLastWin32Error())
        Return 1
    End Function

End Module
