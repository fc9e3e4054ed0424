Imports System.IO

''' <summary>
''' The program's texts and the data files shipped beside it: Languages.xml, Language\Legislation.xml,
''' Regulations.XML, and the old data moved at start.
''' </summary>
Public Class LanguageTests

    ''' <summary>Reads the shipped Languages.xml as frmInfringements' Load does.</summary>
    Public Shared Sub LoadShippedTexts(ByVal Language As String)
        ' Replaces the shared dsLanguage and strLanguage on every call, so each test starts from
        ' the shipped texts alone; misses recorded by Translate and rows added by an earlier test
        ' are discarded. ReadSchema lets the file's own schema define the tables and column types
        ' before the rows are read.
        dsLanguage = New DataSet
        dsLanguage.ReadXml(Application.StartupPath & "\Languages.xml", XmlReadMode.ReadSchema)
        ' The language is stored exactly as passed, without the start-up check, so a caller can
        ' set a name that is not a column, as the miss test does later with SK.
        strLanguage = Language
    End Sub

    ''' <summary>
    ''' Runs once per InlineData row: the language to load, then the expected first texts of the
    ''' reports list and of the rules list.
    ''' </summary>
    <Theory>
    <InlineData("English", "Speed profile", "Daily driving time")>
    <InlineData("Slovak", "Rýchlostný profil", "Denný čas jazdy")>
    Public Sub WizardListsShowRealNames(ByVal Language As String, ByVal FirstReport As String, ByVal FirstRule As String)
        LoadShippedTexts(Language)
        ' The start-up check keeps a language only when it is a column of Languages: the default SK
        ' (passed through untranslated) falls back to English.
        Assert.Null(dsLanguage.Tables("Languages").Columns("SK"))
        Assert.NotNull(dsLanguage.Tables("Languages").Columns("English"))

        Dim frm As New frmInfringementsTDCS
        ' A new form's list items keep their untranslated keys until TranslateForm replaces them,
        ' so any text still containing _Text below means a key had no entry in the loaded
        ' language.
        TranslateForm(frm, frm.ToolTip1)
        Assert.Equal(FirstReport, frm.lstReports.Items(0).Text)
        Assert.Equal(FirstRule, frm.lstInfringements.Items(0).Text)
        For Each lst As ListView In New ListView() {frm.lstReports, frm.lstInfringements}
            ' Nineteen reports and fifteen rules; the rule count matches the fifteen names in
            ' RulesTests' Rules array, whose index is the rule type.
            Assert.Equal(If(lst Is frm.lstReports, 19, 15), lst.Items.Count)
            For Each itm As ListViewItem In lst.Items
                Assert.DoesNotContain("_Text", itm.Text)
            Next
        Next
        ' The form is never shown, so Dispose is the only step that releases it.
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub TranslateRecordsMissesAndPassesSlovakSourceThrough()
        LoadShippedTexts("English")
        Dim misses As DataTable = dsLanguage.Tables("StringsToTranslate")
        ' An unknown text comes back unchanged, and one row holding it in the EN column is added
        ' to StringsToTranslate; the Select proves exactly one row, not a duplicate.
        Assert.Equal("Not a known text", Translate("Not a known text"))
        Assert.Equal(1, misses.Select("EN='Not a known text'").Length)
        Assert.Equal("Rýchlostný profil", TranslateFromTo("Speed profile", "English", "Slovak"))
        ' A miss from another source column is recorded under that column, here EventsFaults, and
        ' the text still passes through unchanged.
        Assert.Equal("Unknown name", TranslateFromTo("Unknown name", "EventsFaults", "English"))
        Assert.Equal(1, misses.Select("EventsFaults='Unknown name'").Length)

        strLanguage = "SK"
        Assert.Equal("frmInfringementsTDCS_ListViewItem1_Text", Translate("frmInfringementsTDCS_ListViewItem1_Text"))
        ' Still two rows: with a language that is not a column the key is passed through and this
        ' lookup adds no miss.
        Assert.Equal(2, misses.Rows.Count)
    End Sub

    <Theory>
    <InlineData("English", "Regulation (EC) No 561/2006, Article 7:")>
    <InlineData("Slovak", "Nariadenie (ES) č. 561/2006, článok 7:")>
    Public Sub LegislationShowsEachRulesTextAndLanguageDocuments(ByVal Language As String, ByVal BreaksText As String)
        LoadShippedTexts(Language)
        Dim frm As New frmLegislation
        frm.Show()
        ' Item 3 is rule type 3, the break rule in RulesTests; selecting it fills txtDescription
        ' with that rule's regulation text in the loaded language.
        frm.lstInfringements.Items(3).Selected = True
        Assert.StartsWith(BreaksText, frm.txtDescription.Text)
        ' Item 3 is deselected first so that only item 8 is selected when the description is read
        ' again.
        frm.lstInfringements.Items(3).Selected = False
        frm.lstInfringements.Items(8).Selected = True
        Assert.Contains("45", frm.txtDescription.Text)

        ' The documents tab starts in the program's language and switches to the other one.
        Assert.Equal(Language, frm.cmbLanguage.Text)
        ' Changing the combo's text reloads the documents list for the other language, which then
        ' holds a single document.
        frm.cmbLanguage.Text = If(Language = "English", "Slovak", "English")
        Assert.Equal(1, frm.lstDocuments.Items.Count)
        Assert.Equal(If(Language = "English", "Casy jazdy a odpocinku", "Driving and rest times"), frm.lstDocuments.Items(0).Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub RegulationAbbreviationComesFromRegulationsXml()
        ' The same rule 3 under AETR gives two different regulation texts depending on the last
        ' argument, while the Regulations legislation type with that argument omitted gives an
        ' empty abbreviation.
        Assert.Equal("Reg. 561/2006 Art. 7", Infringement.InfringementRegulationAbbr(3, "English", Shift.LegislationType.AETR, True))
        Assert.Equal("Nar. 3820/85 čl. 7 ods. 1", Infringement.InfringementRegulationAbbr(3, "Slovak", Shift.LegislationType.AETR, False))
        Assert.Equal("", Infringement.InfringementRegulationAbbr(3, "English", Shift.LegislationType.Regulations))
    End Sub

    <Fact>
    Public Sub CopyAllDataToDocumentsMovesOldDataWithoutOverwriting()
        Dim strProgram As String = Application.StartupPath
        Dim strAppPath As String = AppPath
        ' AppPath, the destination of the move, points at a new temp folder; the "N" format yields
        ' 32 hex digits without hyphens, so the folder name is unique and valid.
        AppPath = Path.Combine(Path.GetTempPath, "InfringementsDocs" & Guid.NewGuid.ToString("N"))
        Try
            Directory.CreateDirectory(Path.Combine(strProgram, "Data"))
            Directory.CreateDirectory(Path.Combine(strProgram, "Data2", "Site1"))
            Directory.CreateDirectory(Path.Combine(AppPath, "Data"))
            File.WriteAllText(Path.Combine(strProgram, "Data", "a.xml"), "old")
            File.WriteAllText(Path.Combine(strProgram, "Data", "b.xml"), "b")
            File.WriteAllText(Path.Combine(AppPath, "Data", "a.xml"), "kept")
            File.WriteAllText(Path.Combine(strProgram, "Data2", "Site1", "c.xml"), "c")
            ' Old data beside the program: Data with a.xml and b.xml, a nested Data2\Site1, and a
            ' loose Pcos.mdb; the destination already holds its own Data\a.xml.
            File.WriteAllText(Path.Combine(strProgram, "Pcos.mdb"), "p")

            CopyAllDataToDocuments()

            ' The destination's existing a.xml keeps its text, so a file already present is
            ' skipped rather than overwritten.
            Assert.Equal("kept", File.ReadAllText(Path.Combine(AppPath, "Data", "a.xml")))
            Assert.Equal("b", File.ReadAllText(Path.Combine(AppPath, "Data", "b.xml")))
            Assert.Equal("c", File.ReadAllText(Path.Combine(AppPath, "Data2", "Site1", "c.xml")))
            Assert.Equal("p", File.ReadAllText(Path.Combine(AppPath, "Pcos.mdb")))
            ' The sources are gone afterwards, including Data even though its a.xml was not
            ' copied, so the old copy of a skipped file is lost.
            Assert.False(Directory.Exists(Path.Combine(strProgram, "Data")))
            Assert.False(Directory.Exists(Path.Combine(strProgram, "Data2")))
            Assert.False(File.Exists(Path.Combine(strProgram, "Pcos.mdb")))
        Finally
            ' Only the temp destination needs removing, because the move already emptied the
            ' program folder; AppPath is restored even when an assertion fails.
            Directory.Delete(AppPath, True)
            AppPath = strAppPath
        End Try
    End Sub
End Class
