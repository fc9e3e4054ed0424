' Shared state and helpers for the application. The module-level flags choose the data source:
' TISOffice, TISCompact or TDCS, with TDCSSql picking SqlClient over OLE DB. The settings,
' connection-string and provider functions all branch on these flags, so the flags must be set
' before any connection is built. Translate looks up UI text in the dsLanguage DataSet, and misses
' are queued in its StringsToTranslate table; the form, control and report translators all go
' through it. Activity collections are edited in place by inserting gap activities and merging
' neighbours, and other helpers cover list views, time strings and moving data files into the
' user's documents.
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Data.SqlClient

Module modInfringements
    Public Enum DataSourceType
        TISOffice
        TISCompact
        TDCS
    End Enum
    ''' <summary>
    ''' The default is TDCS. SaveSettingAllUsers, GetSettingAllUsers, ConnectionString and
    ''' TranslateReport each change behaviour on this value.
    ''' </summary>
    Public DataSource As DataSourceType = DataSourceType.TDCS
    ''' <summary>
    ''' When True, GetConnection, GetCommand and GetDataAdapter return SqlClient objects and
    ''' FormatSQLDate uses the SQL Server form. ConnectionString also takes its SQL branch.
    ''' </summary>
    Public TDCSSql As Boolean = False
    Public TDCSInfringements As Boolean = True
    Public TDCSDrivers As Boolean = True
    Public TDCSMaxDrivers As Integer = 0
    Public Sites As Collection
    Public SitesSetDailyRest As Collection
    Public dsLanguage As DataSet
    ''' <summary>
    ''' Read from the current user's settings at module start, falling back to SystemLanguage(). The
    ''' value "SK" makes Translate return its input untouched.
    ''' </summary>
    Public strLanguage As String = GetSetting("Infringements", "Settings", "Language", SystemLanguage)
    Public Controller As Boolean = False
    Public ControllerSlovak As Boolean = False
    Public Archive As Boolean = False
    Public SitesTISOffice As Boolean = True
    Public BasicVersion As Boolean = False

    Public cnDB As DbConnection
    Public dat561 As Date = DateSerial(2007, 4, 11)
    Public dat462 As Date = DateSerial(2007, 11, 1)
    Public bln462 As Boolean
    Public blnUTC As Boolean = True
    Public TDCImportFolder As String
    Public dsDR As DataSet
    ''' <summary>
    ''' Target folder for CopyAllDataToDocuments.
    ''' </summary>
    Public AppPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Infringements"
    ''' <summary>
    ''' Under TDCS, all-users settings go through this object instead of HKEY_LOCAL_MACHINE.
    ''' </summary>
    Public MyComputerRegistry As New RegistreInak
    Public InclusiveQuote As String = "'"

    Public blnSecurityBreakFromPassive, blnSecurityBreakFromActive, blnSecurityBreak2DriversFromPassive As Boolean
    ''' <summary>
    ''' Under TDCS the "\Machine\" segment is dropped before writing, so "Application
    ''' Products\TISOffice\Machine\SQL" becomes "Application Products\TISOffice\SQL". Because the
    ''' test is IndexOf &gt; 0, a key that starts with "\Machine\" is left as is. The value is
    ''' converted to String on the TDCS path only.
    ''' </summary>
    Public Sub SaveSettingAllUsers(ByVal KeyName As String, ByVal ValueName As String, ByVal Value As Object)
        If DataSource = DataSourceType.TDCS Then
            If KeyName.IndexOf("\Machine\") > 0 Then
                KeyName = KeyName.Replace("\Machine\", "\")
            End If
            MyComputerRegistry.SetValue(KeyName, ValueName, CType(Value, String))
        Else
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\" & KeyName, ValueName, Value)
        End If

    End Sub
    ''' <summary>
    ''' Uses the same key mapping as SaveSettingAllUsers. A Nothing result, such as from a missing
    ''' HKLM key, is replaced by DefaultValue, so callers can rely on the default when the setting
    ''' is absent.
    ''' </summary>
    Public Function GetSettingAllUsers(ByVal KeyName As String, ByVal ValueName As String, ByVal DefaultValue As Object) As Object
        Dim Result As Object
        If DataSource = DataSourceType.TDCS Then
            If KeyName.IndexOf("\Machine\") > 0 Then
                KeyName = KeyName.Replace("\Machine\", "\")
            End If
            Result = MyComputerRegistry.GetValue(KeyName, ValueName, CType(DefaultValue, String))
        Else
            Result = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\" & KeyName, ValueName, DefaultValue)
        End If
        If IsNothing(Result) Then
            Result = DefaultValue
        End If
        Return Result
    End Function
    ''' <summary>
    ''' Splits minutes by repeated subtraction, so 135 gives "02:15". Hours are not capped at 24,
    ''' and 1500 gives "25:00". A negative input skips the loop and is formatted as is.
    ''' </summary>
    Public Function GetTimeString(ByVal intMinutes As Integer) As String
        Dim intHours As Integer = 0
        While intMinutes >= 60
            intHours += 1
            intMinutes -= 60
        End While
        Return Format(intHours, "00") & ":" & Format(intMinutes, "00")
    End Function
    ''' <summary>
    ''' Minutes since midnight with seconds dropped, so 14:35 gives 875. This is the inverse of
    ''' GetTimeString for times under a day.
    ''' </summary>
    Public Function GetTime(ByVal datTime As Date) As Integer
        Return datTime.Hour * 60 + datTime.Minute
    End Function
    ''' <summary>
    ''' Builds month/day/year with a zeroed time and no delimiters. For 11 April 2007 it gives
    ''' "04/11/2007 00:00:00"; the "00" format does not shorten a four-digit year.
    ''' </summary>
    Public Function FormatSQLServerDate(ByVal d As Date) As String
        Return Format(d.Month, "00") & "/" & Format(d.Day, "00") & "/" & Format(d.Year, "00") & " 00:00:00"
    End Function
    ''' <summary>
    ''' The Jet branch wraps the same month/day/year in # signs, for example "#04/11/2007#", and
    ''' drops the time. The SQL Server branch adds no quotes of its own.
    ''' </summary>
    Public Function FormatSQLDate(ByVal Dat As Date) As String
        If TDCSSql Then
            Return FormatSQLServerDate(Dat)
        Else
            Return "#" & Format(Dat.Month, "00") & "/" & Format(Dat.Day, "00") & "/" & Format(Dat.Year, "00") & "#"
        End If
    End Function
    Public Sub ListSelectAll(ByVal lst As ListView)
        For Each lst_row As ListViewItem In lst.Items
            lst_row.Checked = True
        Next
    End Sub
    Public Sub ListSelectNone(ByVal lst As ListView)
        For Each lst_row As ListViewItem In lst.Items
            lst_row.Checked = False
        Next
    End Sub
    Public Sub ListSelectIndividual(ByVal lst As ListView)
    End Sub
    ''' <summary>
    ''' Returns the first index in the selection collection, or -1 when nothing is selected.
    ''' </summary>
    Public Function GetSelectedListIndex(ByVal lst As ListView) As Integer

        Dim intSelected As Integer = -1
        Dim ic As ListView.SelectedIndexCollection = lst.SelectedIndices
        If ic.Count > 0 Then
            intSelected = ic.Item(0)
        End If
        Return intSelected
    End Function
    ''' <summary>
    ''' Returns the input unchanged when the language is SK or the text is empty. Otherwise it looks
    ''' for rows in Strings whose EN column matches. Texts that find no usable row are appended to
    ''' StringsToTranslate so they can be collected later. dsLanguage must already hold both tables.
    ''' </summary>
    Public Function Translate(ByVal strToTranslate As String, Optional ByVal strID As String = "") As String
        Dim strReturn As String = strToTranslate
        Dim blnNotSelected As Boolean = False
        If strLanguage <> "SK" And strToTranslate.Length > 0 Then
            ' Single quotes are doubled so that text such as "driver's card" stays a valid filter
            ' literal.
            Dim drfind As DataRow() = dsLanguage.Tables("Strings").Select("EN='" & strToTranslate.Replace("'", "''") & "'")
            If drfind.Length > 0 Then
                ' The first match decides the branch. If that row has a value in the target
                ' language, the loop re-checks EN with VB string equality and returns the
                ' translation from the first exact hit. If not, the loop looks for a row whose SK
                ' equals the text and returns that row's EN.
                If Not IsDBNull(drfind(0)(strLanguage)) Then
                    blnNotSelected = True
                    For Each drname As DataRow In drfind
                        If drname("EN") = strToTranslate Then
                            If Not IsDBNull(drname(strLanguage)) Then
                                strReturn = drname(strLanguage)
                            End If
                            blnNotSelected = False
                            Exit For
                        End If
                    Next
                Else
                    blnNotSelected = True
                    For Each drname As DataRow In drfind
                        If drname("SK") = strToTranslate Then
                            If Not IsDBNull(drname("SK")) Then
                                strReturn = drname("EN")
                            End If
                            blnNotSelected = False
                            Exit For
                        End If
                    Next
                End If
            Else
                blnNotSelected = True
            End If
            ' Each miss adds one row, and repeated calls with the same text add duplicates. The ID
            ' falls back to the text itself, so a call with no ID is keyed by its English wording.
            If blnNotSelected Then
                If strID = "" Then
                    strID = strToTranslate
                End If
                Dim drInsert As DataRow = dsLanguage.Tables("StringsToTranslate").NewRow()
                drInsert("ID") = strID
                drInsert("EN") = strToTranslate
                dsLanguage.Tables("StringsToTranslate").Rows.Add(drInsert)
            End If
        End If
        Return strReturn
    End Function
    ''' <summary>
    ''' Like Translate, but with any pair of language columns; strLanguageFrom is used directly as
    ''' the column name in the filter. When the first match has no value in the target column,
    ''' nothing is logged and the text comes back unchanged. Only a missing row or an all-null scan
    ''' is logged.
    ''' </summary>
    Public Function TranslateFromTo(ByVal strToTranslate As String, ByVal strLanguageFrom As String, ByVal strLanguageTo As String, Optional ByVal strID As String = "") As String
        Dim strReturn As String = strToTranslate
        Dim blnNotSelected As Boolean = False
        If strToTranslate.Length > 0 And strLanguageFrom.Length > 0 And strLanguageTo.Length > 0 Then
            Dim drfind As DataRow() = dsLanguage.Tables("Strings").Select(strLanguageFrom & "='" & strToTranslate.Replace("'", "''") & "'")
            If drfind.Length > 0 Then
                If Not IsDBNull(drfind(0)(strLanguageTo)) Then
                    blnNotSelected = True
                    For Each drname As DataRow In drfind
                        If drname(strLanguageFrom) = strToTranslate Then
                            If Not IsDBNull(drname(strLanguageTo)) Then
                                strReturn = drname(strLanguageTo)
                                blnNotSelected = False
                                Exit For
                            End If
                        End If
                    Next
                End If
            Else
                blnNotSelected = True
            End If
            If blnNotSelected Then
                If strID = "" Then
                    strID = strToTranslate
                End If
                ' The logged row gets SK set to "" and the source text in the source-language
                ' column, not in EN.
                Dim drInsert As DataRow = dsLanguage.Tables("StringsToTranslate").NewRow()
                drInsert("ID") = strID
                drInsert("SK") = ""
                drInsert(strLanguageFrom) = strToTranslate
                dsLanguage.Tables("StringsToTranslate").Rows.Add(drInsert)
            End If
        End If
        Return strReturn
    End Function
    ''' <summary>
    ''' Dispatches on the exact runtime type name, so a control derived from Button or Label does
    ''' not match and only its tooltip is handled. Simple types set blnTranslate, which translates
    ''' Text and recurses into children at the end. List views, tabs, combo boxes, grids and menus
    ''' are handled in their own branches.
    ''' </summary>
    Public Sub TranslateControl(ByVal ctl As Control, ByVal f As Form, ByVal toolT As ToolTip)
        Dim blnTranslate As Boolean = False
        Select Case ctl.GetType.ToString
            Case "System.Windows.Forms.Button"
                blnTranslate = True
            Case "System.Windows.Forms.GroupBox"
                blnTranslate = True
            Case "System.Windows.Forms.Label"
                blnTranslate = True
            Case "System.Windows.Forms.CheckBox"
                blnTranslate = True
            Case "System.Windows.Forms.RadioButton"
                blnTranslate = True

            Case "System.Windows.Forms.ListView"
                Dim lst As ListView = ctl
                For Each itm As ListViewItem In lst.Items
                    Dim SubItmIndex As Integer = 0
                    For Each subitm As ListViewItem.ListViewSubItem In itm.SubItems
                        ' Each cell gets its own ID. On form frmMain, list lstX, row 2, subitem 1
                        ' the ID is "frmMain.lstX,2,1", and the row tooltip uses subitem index -1.
                        subitm.Text = Translate(subitm.Text, f.Name & "." & ctl.Name & "," & itm.Index & "," & SubItmIndex)
                        SubItmIndex += 1
                    Next
                    itm.ToolTipText = Translate(itm.ToolTipText, f.Name & "." & ctl.Name & "," & itm.Index & ",-1") 'Translate ToolTips
                Next
                For idxGrp As Integer = 0 To lst.Groups.Count - 1
                    lst.Groups(idxGrp).Header = Translate(lst.Groups(idxGrp).Header, f.Name & "." & ctl.Name & "," & idxGrp)
                Next
                For Each lst_col As ColumnHeader In lst.Columns
                    lst_col.Text = Translate(lst_col.Text, f.Name & "." & ctl.Name & "," & lst_col.Index)
                Next

            ' The tab pages' captions are translated and their children are recursed here. The
            ' TabControl itself leaves blnTranslate False, so its own Text is not touched.
            Case "System.Windows.Forms.TabControl"
                Dim tabc As TabControl = ctl
                Dim iTab As Integer = 0
                For Each tab As TabPage In tabc.TabPages
                    tab.Text = Translate(tab.Text, f.Name & "." & ctl.Name & "," & iTab)
                    iTab += 1
                    For Each c As Control In tab.Controls
                        TranslateControl(c, f, toolT)
                    Next
                Next

            Case "System.Windows.Forms.Panel"
                blnTranslate = True

            Case "System.Windows.Forms.ComboBox"
                Dim cbo As ComboBox = ctl
                For i As Integer = 0 To cbo.Items.Count - 1
                    ' Items are replaced by translated strings, so a combo box holding non-string
                    ' objects ends up holding strings.
                    cbo.Items(i) = Translate(cbo.Items(i), f.Name & "." & cbo.Name & "," & i)
                Next

            Case "System.Windows.Forms.DataGridView"
                Dim dgv As DataGridView = ctl
                For ic As Integer = 0 To dgv.Columns.Count - 1
                    ' Hidden columns keep their header text, but the index in the ID still counts
                    ' them.
                    If dgv.Columns(ic).Visible Then
                        dgv.Columns(ic).HeaderText = Translate(dgv.Columns(ic).HeaderText, f.Name & "." & dgv.Name & "," & ic)
                    End If
                Next

            Case "System.Windows.Forms.MenuStrip"
                Dim mnstr As MenuStrip = ctl
                ' Only top-level menu items are visited; their DropDownItems are not translated
                ' here.
                For Each tsi As ToolStripItem In mnstr.Items
                    Dim strItem As String = tsi.GetType.ToString
                    If strItem = "System.Windows.Forms.ToolStripComboBox" Then
                        Dim tscb As ToolStripComboBox = tsi
                        For i As Integer = 0 To tscb.Items.Count - 1
                            tscb.Items(i) = Translate(tscb.Items(i), f.Name & "." & tscb.Name & "," & i)
                        Next
                    Else
                        tsi.Text = Translate(tsi.Text, f.Name & "." & tsi.Name)
                    End If

                Next

        End Select
        ' The tooltip is translated for every control, including types that return at the next
        ' check.
        If Not IsNothing(toolT) Then
            If toolT.GetToolTip(ctl).Length > 0 Then
                toolT.SetToolTip(ctl, Translate(toolT.GetToolTip(ctl), f.Name & "." & ctl.Name & "-ToolTip"))
            End If
        End If
        ' For ListView, TabControl, ComboBox, DataGridView, MenuStrip and unlisted types,
        ' processing stops here. Children of other container types are therefore never visited.
        If Not blnTranslate Then Exit Sub
        ctl.Text = Translate(ctl.Text, f.Name & "." & ctl.Name)
        If ctl.Controls.Count > 0 Then
            For Each c As Control In ctl.Controls
                TranslateControl(c, f, toolT)
            Next
        End If
    End Sub
    ''' <summary>
    ''' The form caption is keyed by the form name alone. Nested controls are reached through the
    ''' recursion in TranslateControl.
    ''' </summary>
    Public Sub TranslateForm(ByVal f As Form, ByVal toolT As ToolTip)
        f.Text = Translate(f.Text, f.Name)
        For Each c As Control In f.Controls
            TranslateControl(c, f, toolT)
        Next
    End Sub
    ''' <summary>
    ''' rpt is late-bound and is expected to expose a Crystal Reports ReportDefinition. The global
    ''' strLanguage is switched to OtherLanguage for the loop, so Translate uses that column, and it
    ''' is restored afterwards.
    ''' </summary>
    Public Sub TranslateReport(ByRef rpt As Object, ByVal ReportName As String, Optional ByVal OtherLanguage As String = "")
        Dim TempStrLanguage As String = strLanguage
        If OtherLanguage <> "" Then strLanguage = OtherLanguage

        For Each obj As Object In rpt.ReportDefinition.ReportObjects
            If obj.GetType.ToString = "CrystalDecisions.CrystalReports.Engine.TextObject" _
                Or obj.GetType.ToString = "CrystalDecisions.CrystalReports.Engine.FieldObject" Then
                ' Before lookup, object names are adjusted to the variant in use. Controller mode
                ' strips "_Infringement", TISOffice or local time maps dteDateTimeFrom to
                ' dteDateFrom, and non-TDCS sources blank txtDriver2ID. Translate returns "" for a
                ' blank name.
                If Controller Then
                    If InStr(obj.Name, "_Infringement", CompareMethod.Text) > -1 Then
                        obj.Name = Replace(obj.Name, "_Infringement", "")
                    End If
                End If
                If DataSource = DataSourceType.TISOffice Or Not blnUTC Then
                    If obj.Name = "dteDateTimeFrom" Then
                        obj.Name = "dteDateFrom"
                    End If
                End If
                If Not (DataSource = DataSourceType.TDCS) Then
                    If obj.Name = "txtDriver2ID" Then
                        obj.Name = ""
                    End If
                End If
                ' The translation is written back into Name, keyed by "ReportName.objName" using
                ' the already adjusted name.
                obj.Name = Translate(obj.Name, ReportName & "." & obj.Name)
            End If
        Next

        If OtherLanguage <> "" Then strLanguage = TempStrLanguage

    End Sub
    ''' <summary>
    ''' Walks from the last item down to the second, so Remove(i) never shifts an item still to be
    ''' visited. Item i is merged into item i-1 when their types match and their TwoDrivers flags
    ''' agree; rests merge regardless of TwoDrivers. A run such as rest 30, gap 5, rest 45 collapses
    ''' into one rest of 80.
    ''' </summary>
    Public Sub JoinSameActivities(ByRef col As Collection)
        For i As Integer = col.Count To 2 Step -1
            If col.Item(i).Type = col.Item(i - 1).Type And (col.Item(i).TwoDrivers = col.Item(i - 1).TwoDrivers Or col.Item(i).Type = Activity.ActivityType.Rest) Then
                ' The gap between the two activities is added before the later duration, so time
                ' between them is kept in the merged item.
                col.Item(i - 1).Duration += Activity.GetTimeBetweenActivities(col.Item(i - 1), col.Item(i))
                col.Item(i - 1).Duration += col.Item(i).Duration
                ' Driver and two-driver flags are OR-ed, so the merged item keeps any flag set on
                ' either part.
                If col.Item(i).Driver1 Then col.Item(i - 1).Driver1 = True
                If col.Item(i).Driver2 Then col.Item(i - 1).Driver2 = True
                If col.Item(i).TwoDrivers Then col.Item(i - 1).TwoDrivers = True
                col.Remove(i)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Settings come from the current user's registry as strings and convert implicitly. The
    ''' defaults are: skip enabled, restricted skip off, and a 60-minute limit.
    ''' </summary>
    Public Sub DetectUnknownActivities(ByRef col As Collection)
        Dim blnSkipUnknownIfReasonable As Boolean = GetSetting("Infringements", "Settings", "SkipUnknownIfTimeReasonable", True)
        Dim blnDoNotApplySkipUnknownIfReasonable As Boolean = GetSetting("Infringements", "Settings", "DoNotApplySkipUnknownIfTimeReasonable", False)
        Dim intTimeUnknownMax As Integer = GetSetting("Infringements", "Settings", "UnknownTimeMax", 60)
        Dim i As Integer = 1
        ' col.Count is re-read on every pass, so activities inserted during the loop are covered.
        While i < col.Count
            ' Any positive gap between item i and item i+1 gets an activity that starts at the end
            ' of i and lasts the gap.
            If Activity.GetTimeBetweenActivities(col.Item(i), col.Item(i + 1)) > 0 Then
                Dim typ As Activity.ActivityType = Activity.ActivityType.Rest
                ' Choosing the type with a 60-minute limit: with skip on the gap is Rest. With
                ' skip off and restricted skip on, a 45-minute gap is Unknown and a 90-minute gap
                ' is Rest. With both off, every gap is Unknown.
                If Not blnSkipUnknownIfReasonable Then
                    If blnDoNotApplySkipUnknownIfReasonable Then
                        If intTimeUnknownMax > Activity.GetTimeBetweenActivities(col.Item(i), col.Item(i + 1)) Then
                            typ = Activity.ActivityType.Unknown
                        End If
                    Else
                        typ = Activity.ActivityType.Unknown
                    End If
                End If
                Dim A As New Activity(typ, col.Item(i).EndDate, col.Item(i).EndTime, Activity.GetTimeBetweenActivities(col.Item(i), col.Item(i + 1)))
                A.TwoDrivers = col.Item(i).TwoDrivers
                A.ShiftNumber = 0 'Doplneno 10.4. Chyba navyse 60min prestavky, ked vypoklad casu bol zalozeny na zmennych.
                ' Inserting after index i means the following i += 1 lands on the new activity,
                ' and its gap to the next item is what gets checked next.
                col.Add(A, , , i)
            End If
            i += 1
        End While
        ' Rewrites Unknown activities, including ones already in the collection before this call.
        ' Restricted skip turns only those longer than intTimeUnknownMax into Rest; plain skip
        ' turns all of them into Rest.
        If blnSkipUnknownIfReasonable Or blnDoNotApplySkipUnknownIfReasonable Then
            For i = 1 To col.Count
                If col.Item(i).Type = Activity.ActivityType.Unknown Then
                    If blnDoNotApplySkipUnknownIfReasonable Then
                        If col.Item(i).Duration > intTimeUnknownMax Then
                            col.Item(i).Type = Activity.ActivityType.Rest
                        End If
                    Else
                        col.Item(i).Type = Activity.ActivityType.Rest
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Takes the SqlClient-style branch for TISOffice or when TDCSSql is set. Otherwise it builds a
    ''' Jet string to TISO.mdb under the TISCompact installation path, which also covers TDCS
    ''' without SQL. Server, database, user and password come from the TISOffice SQL key, with the
    ''' machine name and "TIS" as defaults.
    ''' </summary>
    Public Function ConnectionString() As String
        Dim strConnection As String = ""
        If DataSource = DataSourceType.TISOffice Or TDCSSql Then
            Dim strServerName As String = GetSettingAllUsers("Application Products\TISOffice\Machine\SQL", "Server", Windows.Forms.SystemInformation.ComputerName)
            Dim strDatabaseName As String = GetSettingAllUsers("Application Products\TISOffice\Machine\SQL", "DatabaseName", "TIS")
            Dim strUser As String = GetSettingAllUsers("Application Products\TISOffice\Machine\SQL", "UserID", "")
            Dim strPassword As String = GetSettingAllUsers("Application Products\TISOffice\Machine\SQL", "Password", "")
            ' An empty stored user or password falls back to fixed values.
            If strUser = "" Then
                strUser = "sa"
            End If
            If strPassword = "" Then
                strPassword = "<password>"
            End If
            ' Under TDCS all four values are overridden. The server comes from the TDCS-SQL key,
            ' and the database is fixed to TDCS.
            If DataSource = DataSourceType.TDCS Then
                strServerName = GetSettingAllUsers("SOFTWARE\TDCS-SQL", "Server_Name", "") 'Server_Name
                strDatabaseName = "TDCS"
                strUser = "sa"
                strPassword = "<password>"
            End If
            strConnection = "Workstation ID=" & strServerName & ";User ID=" & strUser & ";Data Source=" & strServerName & ";Initial Catalog=" & strDatabaseName & ";Password=" & strPassword
        Else
            Dim strSource As String = GetSettingAllUsers("Application Products\TISCompact", "Installation_Path", "")
            strConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strSource & "\TISO.mdb;User ID=Admin;Persist Security Info=False"
        End If
        Return strConnection
    End Function
    ''' <summary>
    ''' Same server and credential lookup as the SQL branch of ConnectionString, but always for the
    ''' TISAdminDB catalog and without the TDCS override.
    ''' </summary>
    Public Function ConnectionStringTISAdminDB() As String
        Dim strServerName As String = GetSettingAllUsers("Application Products\TISOffice\Machine\SQL", "Server", Windows.Forms.SystemInformation.ComputerName)
        Dim strDatabaseName As String = "TISAdminDB"
        Dim strUser As String = GetSettingAllUsers("Application Products\TISOffice\Machine\SQL", "UserID", "")
        Dim strPassword As String = GetSettingAllUsers("Application Products\TISOffice\Machine\SQL", "Password", "")
        If strUser = "" Then
            strUser = "sa"
        End If
        If strPassword = "" Then
            strPassword = "<password>"
        End If
        Return "Workstation ID=" & strServerName & ";User ID=" & strUser & ";Data Source=" & strServerName & ";Initial Catalog=" & strDatabaseName & ";Password=" & strPassword
    End Function
    ''' <summary>
    ''' Tags are compared late-bound against strTag, and the first match wins. The result is False
    ''' when no item matches.
    ''' </summary>
    Public Function ListViewItemChecked(ByVal lst As ListView, ByVal strTag As String) As Boolean
        Dim b As Boolean = False
        For Each itm As ListViewItem In lst.Items
            If Not IsNothing(itm) Then
                If itm.Tag = strTag Then
                    b = itm.Checked
                    Exit For
                End If
            End If
        Next
        Return b
    End Function
    ''' <summary>
    ''' Exit For right after Remove is required; continuing a For Each over a collection that was
    ''' just modified would throw.
    ''' </summary>
    Public Sub ListViewItemRemove(ByVal lst As ListView, ByVal strTag As String)
        For Each itm As ListViewItem In lst.Items
            If itm.Tag = strTag Then
                lst.Items.Remove(itm)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns -1 when no item has the tag.
    ''' </summary>
    Public Function ListViewItemIndex(ByVal lst As ListView, ByVal strTag As String) As Integer
        Dim idx As Integer = -1
        For Each itm As ListViewItem In lst.Items
            If itm.Tag = strTag Then
                idx = itm.Index
                Exit For
            End If
        Next
        Return idx
    End Function
    ''' <summary>
    ''' Uses late-bound "=" on 1-based items and stops at the first match. Items whose type cannot
    ''' be compared to Value raise an error.
    ''' </summary>
    Public Function CollectionContains(ByVal C As Collection, ByVal Value As Object) As Boolean
        CollectionContains = False
        For i As Integer = 1 To C.Count
            If C.Item(i) = Value Then
                CollectionContains = True
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Maps a report abbreviation to the display text in frmInfringements.lstReports by Tag, and
    ''' falls back to the abbreviation itself.
    ''' </summary>
    Public Function GetReportName(ByVal Abbr As String) As String
        GetReportName = Abbr
        For Each lst_item As ListViewItem In frmInfringements.lstReports.Items
            If lst_item.Tag = Abbr Then
                GetReportName = lst_item.Text
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Moves the Data, Data1 and Data2 folders and three .mdb files from the program folder to
    ''' AppPath. Files that already exist at the target are never replaced. A source folder is
    ''' deleted only if every copy from it succeeded. Only the first copy error per folder is shown,
    ''' and delete errors are ignored.
    ''' </summary>
    Public Sub CopyAllDataToDocuments()
        Dim HasError As Boolean = False
        If Not My.Computer.FileSystem.DirectoryExists(AppPath) Then
            My.Computer.FileSystem.CreateDirectory(AppPath)
        End If
        If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\Data") Then
            If Not My.Computer.FileSystem.DirectoryExists(AppPath & "\Data") Then My.Computer.FileSystem.CreateDirectory(AppPath & "\Data")
            HasError = False
            For Each file As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Data")
                If Not My.Computer.FileSystem.FileExists(AppPath & "\Data\" & IO.Path.GetFileName(file)) Then
                    Try
                        My.Computer.FileSystem.CopyFile(file, AppPath & "\Data\" & IO.Path.GetFileName(file), True)
                    Catch ex As Exception
                        If Not HasError Then
                            MsgBox(ex.Message, MsgBoxStyle.Critical)
                        End If
                        HasError = True
                    End Try
                End If
            Next
            If Not HasError Then
                Try
                    My.Computer.FileSystem.DeleteDirectory(Application.StartupPath & "\Data", FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch ex As Exception
                End Try
            End If
        End If
        If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\Data1") Then
            If Not My.Computer.FileSystem.DirectoryExists(AppPath & "\Data1") Then My.Computer.FileSystem.CreateDirectory(AppPath & "\Data1")
            HasError = False
            For Each file As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Data1")
                If Not My.Computer.FileSystem.FileExists(AppPath & "\Data1\" & IO.Path.GetFileName(file)) Then
                    Try
                        My.Computer.FileSystem.CopyFile(file, AppPath & "\Data1\" & IO.Path.GetFileName(file), True)
                    Catch ex As Exception
                        If Not HasError Then
                            MsgBox(ex.Message, MsgBoxStyle.Critical)
                        End If
                        HasError = True
                    End Try
                End If
            Next
            If Not HasError Then
                Try
                    My.Computer.FileSystem.DeleteDirectory(Application.StartupPath & "\Data1", FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch ex As Exception
                End Try
            End If
        End If
        If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\Data2") Then
            If Not My.Computer.FileSystem.DirectoryExists(AppPath & "\Data2") Then My.Computer.FileSystem.CreateDirectory(AppPath & "\Data2")
            HasError = False
            ' Data2 is copied one level deep: only files inside its immediate subfolders are
            ' copied.
            For Each dir As String In My.Computer.FileSystem.GetDirectories(Application.StartupPath & "\Data2")
                Dim strDir As String = My.Computer.FileSystem.GetDirectoryInfo(dir).Name
                If Not My.Computer.FileSystem.DirectoryExists(AppPath & "\Data2\" & strDir) Then My.Computer.FileSystem.CreateDirectory(AppPath & "\Data2\" & strDir)
                For Each file As String In My.Computer.FileSystem.GetFiles(dir)
                    If Not My.Computer.FileSystem.FileExists(AppPath & "\Data2\" & strDir & "\" & IO.Path.GetFileName(file)) Then
                        Try
                            My.Computer.FileSystem.CopyFile(file, AppPath & "\Data2\" & strDir & "\" & IO.Path.GetFileName(file), True)
                        Catch ex As Exception
                            If Not HasError Then
                                MsgBox(ex.Message, MsgBoxStyle.Critical)
                            End If
                            HasError = True
                        End Try
                    End If
                Next
            Next
            If Not HasError Then
                Try
                    My.Computer.FileSystem.DeleteDirectory(Application.StartupPath & "\Data2", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    ' The Path setting is repointed only when it still names the old Data2 folder,
                    ' compared case-insensitively. An absent setting defaults to the new path and
                    ' so compares unequal.
                    If CStr(GetSettingAllUsers("SOFTWARE\Infringements\Settings", "Path", AppPath & "\Data2")).ToLower = (Application.StartupPath & "\Data2").ToLower Then
                        SaveSettingAllUsers("SOFTWARE\Infringements\Settings", "Path", AppPath & "\Data2")
                    End If
                Catch ex As Exception
                End Try
            End If
        End If
        ' The database is copied only if the target is missing, and the source is then deleted. If
        ' the copy throws, the Catch skips the delete and the source stays.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Data.mdb") Then
            Try
                If Not My.Computer.FileSystem.FileExists(AppPath & "\Data.mdb") Then
                    My.Computer.FileSystem.CopyFile(Application.StartupPath & "\Data.mdb", AppPath & "\Data.mdb", False)
                End If
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Data.mdb")
            Catch ex As Exception
            End Try
        End If
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Pcos.mdb") Then
            Try
                If Not My.Computer.FileSystem.FileExists(AppPath & "\Pcos.mdb") Then
                    My.Computer.FileSystem.CopyFile(Application.StartupPath & "\Pcos.mdb", AppPath & "\Pcos.mdb", False)
                End If
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Pcos.mdb")
            Catch ex As Exception
            End Try
        End If
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Pcos2.mdb") Then
            Try
                If Not My.Computer.FileSystem.FileExists(AppPath & "\Pcos2.mdb") Then
                    My.Computer.FileSystem.CopyFile(Application.StartupPath & "\Pcos2.mdb", AppPath & "\Pcos2.mdb", False)
                End If
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Pcos2.mdb")
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' If the whole string is not a date, it is split on spaces, and a two-part string whose first
    ''' part is a date returns that part. Any other input falls off the end and returns the default
    ''' Date value.
    ''' </summary>
    Public Function MyCDate(ByVal From As String) As Date
        If IsDate(From) Then
            Return CDate(From)
        Else
            Dim arr() As String = Split(From)
            If arr.Length = 2 Then
                If IsDate(arr(0)) Then
                    Return CDate(arr(0))
                End If
            End If
        End If
    End Function 'Bugfix in format date time in some Domain
    ''' <summary>
    ''' The provider follows TDCSSql, so ConnectionString must have been built for the same setting.
    ''' </summary>
    Public Function GetConnection(ByVal ConStr As String) As DbConnection
        If TDCSSql Then
            Return New SqlConnection(ConStr)
        Else
            Return New OleDbConnection(ConStr)
        End If
    End Function
    ''' <summary>
    ''' cn must be the concrete connection type matching TDCSSql; otherwise the CType cast throws
    ''' InvalidCastException.
    ''' </summary>
    Public Function GetCommand(ByVal cmdText As String, ByVal cn As DbConnection) As DbCommand
        If TDCSSql Then
            Return New SqlCommand(cmdText, CType(cn, SqlConnection))
        Else
            Return New OleDbCommand(cmdText, CType(cn, OleDbConnection))
        End If
    End Function
    ''' <summary>
    ''' Same pairing rule as GetCommand.
    ''' </summary>
    Public Function GetDataAdapter(ByVal cmdText As String, ByVal cn As DbConnection) As DbDataAdapter
        If TDCSSql Then
            Return New SqlDataAdapter(cmdText, CType(cn, SqlConnection))
        Else
            Return New OleDbDataAdapter(cmdText, CType(cn, OleDbConnection))
        End If
    End Function
    ''' <summary>
    ''' Maps the first two letters of the UI culture name, so "cs-CZ" gives "CZ". Every unlisted
    ''' culture, English included, yields "SK". The local strLanguage shadows the module field and
    ''' does not change it.
    ''' </summary>
    Public Function SystemLanguage() As String
        Dim strLanguage As String = "SK"
        Select Case LCase(Mid(My.Application.Culture.ToString, 1, 2))
            Case "cs"
                strLanguage = "CZ"
            Case "hu"
                strLanguage = "HU"
            Case "sl"
                strLanguage = "SL"
            Case "hr"
                strLanguage = "HR"
            Case "sr"
                strLanguage = "SR"
            Case "it"
                strLanguage = "IT"
            Case "de"
                strLanguage = "DE"
        End Select
        Return strLanguage
    End Function

End Module
