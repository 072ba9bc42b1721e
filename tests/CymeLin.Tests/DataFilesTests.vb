Imports CymeLin

''' <summary>The data files that the build puts beside the program.</summary>
Public Class DataFilesTests

    <Fact>
    Public Sub A_default_image_is_read_with_its_size_and_bytes()
        Dim speicher As New eeprom(New obdavio_device, 128)
        speicher.load_standard(Application.StartupPath & "\OBDAVIO Geraete\NBV2600\nbv2600.eep")
        Assert.Equal(96, speicher.lenght1)
        Assert.Equal(96, speicher.c_eepromvalues(0).Count)
        Assert.Equal(0, CInt(speicher.get_byte(0, 0)))
        Assert.True(speicher.selected)
    End Sub

    ''' <summary>Runs in a fresh application domain, because the language table is read once per process.</summary>
    Private Shared Sub Englisch()
        CymeLin.My.MySettings.Default.languser = False
        CymeLin.My.MySettings.Default.lang = "en"
        AppDomain.CurrentDomain.SetData("texte", {
            Module_MultiLanguage.set_string(44, "Englisch"),
            Module_MultiLanguage.set_string(1628, "{device1} zu {device2} konfigurieren"),
            Module_MultiLanguage.set_string(904, "OFFLINE"),
            New busprotocol(" 5802", Now).discription})
    End Sub

    <Fact>
    Public Sub The_English_table_and_monitor_texts_are_used_with_language_en()
        Dim domain = AppDomain.CreateDomain("Englisch", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            domain.DoCallBack(AddressOf Englisch)
            Dim texte As String() = domain.GetData("texte")
            Assert.Equal("English", texte(0))
            Assert.Equal("Configure {device1} as {device2}", texte(1))
            Assert.Equal("OFFLINE", texte(2))
            Assert.Contains("A OUT: ", texte(3))
            Assert.EndsWith("--> Select device class 2 " & Environment.NewLine, texte(3))
        Finally
            AppDomain.Unload(domain)
        End Try
    End Sub

    ''' <summary>
    ''' The monitor names an outgoing telegram and the answer that follows it, in German.
    ''' </summary>
    <Fact>
    Public Sub The_monitor_decodes_a_telegram_and_its_answer()
        CymeLin.My.MySettings.Default.lang = "de"
        Assert.EndsWith("--> Kennungsabfrage Seriennummer 50000 " & Environment.NewLine, New busprotocol(" 50C350C0", Now).discription)
        Assert.EndsWith("--> Gerätekennung 300 Firmware 102 " & Environment.NewLine, New busprotocol("%1300D102", Now).discription)
        Assert.EndsWith("--> Quittung" & Environment.NewLine, New busprotocol("%1", Now).discription)
    End Sub

End Class
