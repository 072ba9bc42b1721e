Imports System.IO

''' <summary>
''' Checks that Module_MultiLanguage.set_string takes texts from a user table in the Sprachen folder
''' and falls back to the German text passed in.
''' </summary>
Public Class LanguageTests

    ''' <summary>
    ''' The table is read once per process, so each language is tried in a fresh application domain.
    ''' </summary>
    Private Shared Function Texte(ByVal benutzertabelle As String, ByVal ParamArray aufrufe As Object()) As String()
        ' The table file is written under the test's base directory, where the new domain, sharing
        ' the same setup, looks for it.
        Dim ordner = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sprachen")
        Directory.CreateDirectory(ordner)
        Dim datei = Path.Combine(ordner, "benutzer.txt")
        File.WriteAllText(datei, benutzertabelle, Text.Encoding.UTF8)
        ' Passing the current SetupInformation gives the new domain the same base directory and
        ' assembly probing.
        Dim domain = AppDomain.CreateDomain("Sprache", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            ' aufrufe goes in as pairs, text id then German default, and the results come back as
            ' a String array under "texte".
            domain.SetData("aufrufe", aufrufe)
            domain.DoCallBack(AddressOf InDomain)
            Return domain.GetData("texte")
        Finally
            ' The domain is unloaded and the table deleted even when the callback throws, so the
            ' next language test starts from a clean state.
            AppDomain.Unload(domain)
            File.Delete(datei)
        End Try
    End Function

    Private Shared Sub InDomain()
        ' languser is set before the first set_string call, so the user table is what the domain
        ' reads.
        CymeLin.My.MySettings.Default.languser = True
        Dim aufrufe As Object() = AppDomain.CurrentDomain.GetData("aufrufe")
        Dim texte As New List(Of String)
        ' Steps by two because each call takes an id followed by its German default.
        For i = 0 To aufrufe.Length - 1 Step 2
            texte.Add(CymeLin.Module_MultiLanguage.set_string(aufrufe(i), aufrufe(i + 1)))
        Next
        AppDomain.CurrentDomain.SetData("texte", texte.ToArray())
    End Sub

    <Fact>
    Public Sub The_users_table_gives_its_text_and_the_German_default_fills_the_gaps()
        ' Each table line is id, tab, text. Id 8 has an empty text, id 9 is missing, and "\n" in
        ' id 473 has to become a line break.
        Dim ergebnis = Texte("7" & vbTab & "Okay" & vbLf & "8" & vbTab & vbLf & "473" & vbTab & "Name?\nBitte" & vbLf,
                          7, "OK", 8, "Abbrechen", 473, "Bitte einen Projektnamen eingeben", 9, "Löschen")
        ' Ids 8 and 9 fall back to their German defaults, and "\n" arrives as vbCrLf.
        Assert.Equal({"Okay", "Abbrechen", "Name?" & vbCrLf & "Bitte", "Löschen"}, ergebnis)
    End Sub

End Class
