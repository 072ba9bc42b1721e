''' <summary>
''' Texts of the user interface. Every text has a number and a German default at its call site;
''' the table of the chosen language (My.Settings.lang, or the user's own table when languser is
''' set) is read once per process from "Sprachen\&lt;lang&gt;.txt" (or "Sprachen\benutzer.txt")
''' beside the program, one "id&lt;TAB&gt;text" per line, "\n" standing for a line break.
''' An id missing from the table, or a missing table, gives the German default.
''' </summary>
Public Module Module_MultiLanguage

    Private tabelle As Dictionary(Of Integer, String)
    Private ReadOnly tabelle_lock As New Object

    Public Function set_string(ByVal id As Integer, ByVal text As String) As String
        Dim uebersetzung As String = Nothing
        If Tabelle_laden().TryGetValue(id, uebersetzung) AndAlso uebersetzung <> "" Then Return uebersetzung
        Return text
    End Function

    Private Function Tabelle_laden() As Dictionary(Of Integer, String)
        SyncLock tabelle_lock
            If tabelle Is Nothing Then
                ' Mono stores a setting that was never changed as an empty value.
                If String.IsNullOrEmpty(My.Settings.lang) Then My.Settings.lang = "de"
                tabelle = New Dictionary(Of Integer, String)
                Dim datei As String = Application.StartupPath & "\Sprachen\" & If(My.Settings.languser, "benutzer", My.Settings.lang) & ".txt"
                If System.IO.File.Exists(datei) Then
                    For Each zeile As String In System.IO.File.ReadAllLines(datei, System.Text.Encoding.UTF8)
                        Dim teile() As String = zeile.Split(New Char() {ControlChars.Tab}, 2)
                        Dim id As Integer
                        If teile.Length = 2 AndAlso Integer.TryParse(teile(0), id) Then
                            tabelle(id) = teile(1).Replace("\n", vbCrLf)
                        End If
                    Next
                End If
            End If
            Return tabelle
        End SyncLock
    End Function

End Module
