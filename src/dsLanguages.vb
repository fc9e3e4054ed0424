Option Strict Off
Option Explicit On

''' <summary>
''' Translations of the user interface. The program reads Languages.xml (written with its schema)
''' into modInfringements.dsLanguage and uses a new, empty dsLanguages when the file is missing;
''' frmLegislation keeps the Legislation table in Language\Legislation.xml the same way.
'''
''' A language is named by the code that strLanguage holds: EN, SK, CZ, HU, SL, HR, SR, IT, DE
''' (modInfringements.SystemLanguage; EN is the language the texts are looked up by). The start-up
''' check in frmInfringements falls back to "English" and then "Slovak" when strLanguage is not a
''' column of Languages, so those two names are accepted as well: in the lookup tables they are
''' expression columns that show the EN and SK texts.
'''
''' Tables:
''' Languages - one column per name strLanguage may hold (start-up check).
''' Language, tblLanguage and one table per name strLanguage may hold ("SK", "CZ", ...,
'''   "English", "Slovak") - one column per language code; the column captions are offered as
'''   languages (frmSettings, additional report language in frmInfringementsTDCS and
'''   frmInfringements). The EN column's caption is "English", which those lists leave out or
'''   resolve through the English alias.
''' Strings - ID, one column per code, EventsFaults (the key text of event and fault names,
'''   frmInfringementsTDCS.FillEventsFaults) and the English/Slovak aliases (Translate,
'''   TranslateFromTo).
''' StringsToTranslate - the texts not found, with the same columns as ordinary columns.
''' Legislation - Type and the description in each language (frmLegislation).
'''
''' The shipped Languages.xml holds only what the TDCS edition looks up. It names its languages
''' English and Slovak, not SK: Translate passes text through unchanged for SK, so the start-up
''' check must fall back to English for the designer's placeholder texts to be replaced. Its
''' Strings give, for each text as the code has it (EN), the English and Slovak wording as plain
''' columns. Language\Legislation.xml likewise has Type, English and Slovak.
''' </summary>
Partial Public Class dsLanguages
    Inherits System.Data.DataSet

    ''' <summary>Language codes, the names of the language columns.</summary>
    Private Shared ReadOnly LanguageCodes() As String = {"EN", "SK", "CZ", "HU", "SL", "HR", "SR", "IT", "DE"}
    ''' <summary>Full names frmInfringements may set strLanguage to, and the code each stands for.</summary>
    Private Shared ReadOnly LanguageNames() As String = {"English", "Slovak"}
    Private Shared ReadOnly LanguageNameCodes() As String = {"EN", "SK"}

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsLanguages"

        Dim t As DataTable

        ' Start-up check: every value strLanguage may hold is a column name.
        t = New DataTable("Languages")
        For Each code As String In LanguageCodes
            t.Columns.Add(code, GetType(String))
        Next
        For Each name As String In LanguageNames
            t.Columns.Add(name, GetType(String))
        Next
        Me.Tables.Add(t)

        ' Lists of languages to choose from.
        Me.Tables.Add(NewLanguageList("Language"))
        Me.Tables.Add(NewLanguageList("tblLanguage"))
        For Each code As String In LanguageCodes
            Me.Tables.Add(NewLanguageList(code))
        Next
        For Each name As String In LanguageNames
            Me.Tables.Add(NewLanguageList(name))
        Next

        ' Translations.
        t = New DataTable("Strings")
        t.Columns.Add("ID", GetType(String))
        For Each code As String In LanguageCodes
            t.Columns.Add(code, GetType(String))
        Next
        t.Columns.Add("EventsFaults", GetType(String))
        AddNameAliases(t)
        Me.Tables.Add(t)

        ' Texts Translate and TranslateFromTo did not find. A miss is written under the language it
        ' was looked up by, which may also be English, Slovak or EventsFaults.
        t = New DataTable("StringsToTranslate")
        t.Columns.Add("ID", GetType(String))
        For Each code As String In LanguageCodes
            t.Columns.Add(code, GetType(String))
        Next
        t.Columns.Add("EventsFaults", GetType(String))
        For Each name As String In LanguageNames
            t.Columns.Add(name, GetType(String))
        Next
        Me.Tables.Add(t)

        ' Descriptions of the infringement types; Type is the number frmLegislation filters on.
        t = New DataTable("Legislation")
        t.Columns.Add("Type", GetType(Integer))
        For Each code As String In LanguageCodes
            t.Columns.Add(code, GetType(String))
        Next
        AddNameAliases(t)
        Me.Tables.Add(t)
    End Sub

    ''' <summary>A table with one column per language code; the column captions are the choices.</summary>
    Private Shared Function NewLanguageList(ByVal tableName As String) As DataTable
        Dim t As New DataTable(tableName)
        For Each code As String In LanguageCodes
            Dim c As DataColumn = t.Columns.Add(code, GetType(String))
            If code = "EN" Then c.Caption = "English"
        Next
        Return t
    End Function

    ''' <summary>English and Slovak as read-only columns showing the EN and SK texts.</summary>
    Private Shared Sub AddNameAliases(ByVal t As DataTable)
        For i As Integer = 0 To LanguageNames.Length - 1
            t.Columns.Add(LanguageNames(i), GetType(String), LanguageNameCodes(i))
        Next
    End Sub

End Class
