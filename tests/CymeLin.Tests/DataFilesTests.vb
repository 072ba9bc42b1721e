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

    ''' <summary>A bit field that runs past cell 255 goes on at cell 0 of the next page.</summary>
    <Fact>
    Public Sub A_bit_field_past_cell_255_goes_on_at_cell_0_of_the_next_page()
        Dim speicher As New eeprom(New obdavio_device, 256)
        For seite = 0 To 1
            For zelle = 0 To 255
                speicher.c_eepromvalues(seite).Add(New memory_cell("00"), CStr(zelle))
            Next
        Next
        speicher.set_byte(0, "255", &HA5)
        speicher.set_byte(1, "0", &H3C)
        speicher.set_byte(1, "1", &HFF)
        Assert.Equal("0101" & "00111100", speicher.get_bits(0, "255", 3, 12))
    End Sub

    ''' <summary>
    ''' Some texts in the language that the domain's data "lang" names, English without it. Runs in
    ''' a fresh application domain, because the language table is read once per process.
    ''' </summary>
    Private Shared Sub Texte_in_Sprache()
        CymeLin.My.MySettings.Default.languser = False
        CymeLin.My.MySettings.Default.lang = If(AppDomain.CurrentDomain.GetData("lang"), "en")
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
            domain.DoCallBack(AddressOf Texte_in_Sprache)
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

    ''' <summary>Sprache › Italienisch: the Italian table gives the texts.</summary>
    <Fact>
    Public Sub The_Italian_table_is_used_with_language_it()
        Dim domain = AppDomain.CreateDomain("Italienisch", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            domain.SetData("lang", "it")
            domain.DoCallBack(AddressOf Texte_in_Sprache)
            Dim texte As String() = domain.GetData("texte")
            Assert.Equal("Inglese", texte(0))
            Assert.Equal("Configura {device1} come {device2}", texte(1))
        Finally
            AppDomain.Unload(domain)
        End Try
    End Sub

    ''' <summary>
    ''' Devices added by hand open as the type that was added, as their default images say: an
    ''' FBO1100 Typ 16, 32 or 64 shows its type, a BVS30 stays a BVS30.
    ''' </summary>
    <Fact>
    Public Sub Devices_added_by_hand_open_as_the_type_that_was_added()
        Dim haupt = ProjectTests.Hauptfenster()
        Dim name = ExtrasTests.Projekt(haupt, "Vorlagen")
        For Each typ In {"16", "32", "64"}
            Dim fbo = ExtrasTests.Hinzufuegen(haupt, name, "FBO1100 Typ " & typ, "5" & typ)
            Auf(haupt, Sub() fbo.display(haupt.o_projektliste(name)))
            Dim fenster = DirectCast(fbo.myfenster, dialog_fbo1100)
            Assert.Equal(typ, Ui.Run(Function() fenster.cbox_typ.Text))
            Auf(fenster, AddressOf fenster.Close)
        Next
        Dim bvs = ExtrasTests.Hinzufuegen(haupt, name, "BVS30", "600")
        Auf(haupt, Sub() bvs.display(haupt.o_projektliste(name)))
        Assert.Equal("BVS30:", Ui.Run(Function() bvs.s_name))
        Auf(bvs.myfenster, AddressOf bvs.myfenster.Close)
    End Sub

    ''' <summary>
    ''' FBO1100: a speed-dial entry loaded with door opener automatic (88) and then unchecked is
    ''' stored as switch time "deaktiviert" (FF).
    ''' </summary>
    <Fact>
    Public Sub Unchecking_door_opener_automatic_clears_it_in_the_image()
        Dim haupt = ProjectTests.Hauptfenster()
        Dim geraet As New FboDevice(New obdavio_device, 1, 0)
        Dim fenster = Ui.Run(Function()
                                 Dim projekt As New obdavio_project("Automatik", "default")
                                 haupt.o_projektliste.Add(projekt, projekt.s_name)
                                 projekt.geraeteliste.Add(geraet, "4711")
                                 geraet.standard()
                                 geraet.serialnumber = "4711"
                                 geraet.o_stoarage.set_byte(0, geraet.offset + 2, 88)
                                 geraet.display(projekt)
                                 Return DirectCast(geraet.myfenster, dialog_fbo1100)
                             End Function)
        Ui.Run(Sub() DirectCast(fenster.Controls.Find("Wahlspeicher1", True)(0), ds_fbo1000).cb_TueroeffnerAutomatik.Checked = False)
        Assert.Equal(&HFF, Ui.Run(Function() CInt(geraet.o_stoarage.get_byte(0, geraet.offset + 2))))
        Ui.Run(Sub() fenster.Close())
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

    ''' <summary>
    ''' "Grundzustand laden" puts the default image back and reopens the device's window with it.
    ''' </summary>
    <Fact>
    Public Sub Loading_the_factory_state_restores_the_default_image()
        Dim haupt = ProjectTests.Hauptfenster()
        Dim geraet As New FboDevice(New obdavio_device, 1, 0)
        Dim fenster = Ui.Run(Function()
                                 Dim projekt As New obdavio_project("Grundzustand", "default")
                                 haupt.o_projektliste.Add(projekt, projekt.s_name)
                                 projekt.geraeteliste.Add(geraet, "4711")
                                 geraet.standard()
                                 geraet.serialnumber = "4711"
                                 haupt.UpdateTree()
                                 geraet.display(projekt)
                                 geraet.o_stoarage.set_byte(0, 10, 12, True)
                                 Return geraet.myfenster
                             End Function)
        Ui.Post(Sub()
                    haupt.TreeView1.SelectedNode = haupt.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Grundzustand").Nodes(0).Nodes(2).Nodes(0)
                    haupt.GrundzustandLadenToolStripMenuItem.PerformClick()
                End Sub)
        Antworten("OK")
        Assert.True(Warten(Function() Ui.Run(Function() geraet.myfenster IsNot fenster AndAlso geraet.is_visible)))
        Assert.Equal(10, Ui.Run(Function() CInt(geraet.o_stoarage.get_byte(0, 10))))
        Assert.Equal("e"c, geraet.o_stoarage.Status)
        Ui.Run(Sub() geraet.myfenster.Close())
    End Sub

End Class
