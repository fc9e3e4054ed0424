' Runs the form's startup and shutdown for the Infringements screen: Load picks a usable language
' column, reads the data source setting and either hands over to frmInfringementsTDCS or adapts
' the layout, report lists and options to the Controller, Basic, sites and TIS Compact modes. Load
' then opens the SQL connection for TIS Office and restores saved options before filling the
' lists. FormClosing reverses this by closing that connection and saving the options Load reads
' back. DataSource is shared state: Load may overwrite it from settings, and ShowTISCompactItems
' sets it to TISCompact, so code that runs later sees the adjusted mode.
Imports System.Data.SqlClient
Imports System.Xml
Imports system.Math
Imports System.IO

Partial Public Class frmInfringements
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub frmInfringements_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The connection is only opened for TIS Office in Load, so only that mode closes it; the
        ' state check covers a failed Open in Load, where cnDB exists but is not open.
        If DataSource = DataSourceType.TISOffice Then
            If Not IsNothing(cnDB) Then
                If cnDB.State = ConnectionState.Open Then
                    cnDB.Close()
                End If
            End If
        End If
        ' These keys under "Infringements\Options" are the ones Load reads back with the same
        ' defaults, so the saved values come back on the next start.
        If DataSource <> DataSourceType.TDCS Then
            SaveSetting("Infringements", "Options", "ReportLastDays", CStr(udPeriodLastDays.Value))
            SaveSetting("Infringements", "Options", "FormState", CStr(CInt(Me.WindowState)))
            SaveSetting("Infringements", "Options", "ShowInternationalCarriageOfPassengers", chkInternationalCarriageOfPassengers.Checked)
            SaveSetting("Infringements", "Options", "DisplayAETRSelection", chkDisplayAETRSelection.Checked)
            SaveSetting("Infringements", "Options", "TimeZoneUTC", chkUTC.Checked)
        End If
    End Sub

    Private Sub frmInfringements_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles Me.GiveFeedback

    End Sub

    ''' <summary>
    ''' Escape only sets the shared blnfWaitCancel flag; whatever is running must check it to stop.
    ''' </summary>
    Private Sub frmInfringements_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            blnfWaitCancel = True
        End If
    End Sub

    Private Sub frmInfringements_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim blnLanguageExists As Boolean
        Dim I As Integer
        Dim iWindowHeight As Integer
        Dim aStringSplit() As String
        Dim e1 As Exception
        Dim iTopDifference As Integer

        ' Falls back to the typed dsLanguages dataset when no Languages.xml is next to the
        ' executable.
        dsLanguage = New DataSet
        If File.Exists(Application.StartupPath & "\Languages.xml") Then
            dsLanguage.ReadXml(Application.StartupPath & "\Languages.xml", XmlReadMode.ReadSchema)
        Else
            dsLanguage = New dsLanguages
        End If
        ' Each column of the Languages table is a language; if strLanguage has no column, it falls
        ' back to English, and if English is the missing one, to Slovak, then checks again.
        blnLanguageExists = False
        While Not blnLanguageExists
            For I = 1 To dsLanguage.Tables("Languages").Columns.Count
                If dsLanguage.Tables("Languages").Columns(I - 1).ColumnName = strLanguage Then
                    blnLanguageExists = True
                    Exit For
                End If
            Next
            If Not blnLanguageExists Then
                If strLanguage <> "English" Then
                    strLanguage = "English"
                Else
                    strLanguage = "Slovak"
                End If
            End If
        End While

        ' A TDCS source already set before Load is kept; otherwise the machine-wide setting
        ' chooses the source, defaulting to 0.
        If DataSource <> DataSourceType.TDCS Then
            DataSource = GetSettingAllUsers("Infringements\Data", "Source", 0)
        End If

        Call Security.IsRegistered()

        Cursor = Cursors.WaitCursor
        CopyAllDataToDocuments()
        Cursor = Cursors.Default

        ' TDCS mode shows the separate TDCS form and closes this one, so none of the layout or
        ' settings below runs for it.
        If DataSource = DataSourceType.TDCS Then
            frmInfringementsTDCS.Show()
            Me.Close()
        Else
            ' Without a stored value, TIS Office sites are on by default only when not in
            ' Controller mode.
            SitesTISOffice = CBool(GetSettingAllUsers("Infringements\Sites", "TISOffice", Not Controller))
            If Controller Then
                gpbSites.Text = "Companies"
                lstDrivers.Columns(1).Text = "Last download company name and date/time"
                lstVehicles.Columns(1).Text = "Last download company name and date/time"
                optDriversStandard.Checked = True
                optDriversClose.Visible = False
                optDriversStandard.Visible = False
                ' Moves the tab up to where the hidden option buttons were and adds the same
                ' amount to its height, so its bottom edge stays put, e.g. Top 120 and option Top
                ' 90 give Top 90 and Height +30.
                iTopDifference = tabDriversVehicles.Top - optDriversClose.Top
                tabDriversVehicles.Top = optDriversClose.Top
                tabDriversVehicles.Height += iTopDifference
            End If

            TranslateForm(Me, ToolTip1)

            aStringSplit = Split(Application.ProductVersion, ".")
            lblVersion.Text = Translate("Version", "") & " " & aStringSplit(0) & "." & aStringSplit(1) & aStringSplit(2)
            If Controller Then
                lblVersion.Text &= " Controller Protocols"
                btnCompanyDB.Text = Translate("Company Settings", "")
                chkAssignDrivers.Text = Translate("Show Assign Drivers to Vehicles tab for the following companies:", "")
                'Controller Slovak Slovak - Slovak Documents Protocol
                If ControllerSlovak Then
                    lblVersion.Text &= " Slovak Documents Protocols"
                    btnControllerSlovakProtocol.Visible = True
                    btnControllerSlovakProtocolDB.Visible = True
                End If
            End If

            'Basic version restrictions
            If BasicVersion Then
                SitesTISOffice = True
                lblVersion.Text &= " Basic Version"
                btnInfringementsPlus.Visible = True
                tabDriversVehicles.TabPages.Remove(tabVehicles)
                chkDontCountPoints.Visible = False
                tabInfringementsEventsFaults.TabPages.Remove(tabEventsFaults)

                'Reports
                ListViewItemRemove(lstReports, "10. Distance and Average Speeds by Date")
                ListViewItemRemove(lstReports, "18. Vehicle Special Conditions")
                ListViewItemRemove(lstReports, "19. Vehicle Special Conditions Graphical Representation")
                ListViewItemRemove(lstReports, "23. Vehicle Year Profile of Carriage of Passengers and Goods")
                ListViewItemRemove(lstReports, "24. Vehicle Year Profile of Carriage of Passengers and Goods Graphical Representation")
                ListViewItemRemove(lstReports, "25. Vehicle Year Profile of Regular Services")
                ListViewItemRemove(lstReports, "26. Vehicle Year Profile of Regular Services Graphical Representation")
                ListViewItemRemove(lstReports, "31. Vehicle Year Profile of Passenger Transport 9+1 seats")
                ListViewItemRemove(lstReports, "32. Vehicle Year Profile of Passenger Transport 9+1 seats Graphical Representation")
                ListViewItemRemove(lstReports, "33. Vehicle 30km Distance")
                ListViewItemRemove(lstReports, "52. Vehicle Tacho-Less Settings")
                ListViewItemRemove(lstReports, "53. Current Vehicle Standby")
                ListViewItemRemove(lstReports, "54. Current Driver Non-Picture")

                chkReportsAdditionalLanguage.Visible = False
                cmbReportsAdditionalLanguage.Visible = False
                chkReportsAdditionalLanguage.Checked = False
                ListViewItemRemove(lstInfringements, "9. Standby")
                ListViewItemRemove(lstInfringements, "10. Minimal Rest Period")
                ListViewItemRemove(lstInfringements, "11. Speeding")
                ListViewItemRemove(lstInfringements, "12. Driving After 6 Hours Without a Break")

                ListViewItemRemove(lstInfringements, "13. Immobilizer")
                cmbLegislationType.Items.Remove(Translate("EC some 100%, GB 85%", ""))

                ' Stretches the report list over the space of the hidden additional-language
                ' controls.
                lstReports.Height = cmbReportsAdditionalLanguage.Bottom - lstReports.Top
            End If

            'Automatic sites options
            If Not SitesTISOffice Then
                lblSitesFind.Visible = True
                txtSitesFind.Visible = True
                btnCompanyDB.Visible = True
                chkAssignDrivers.Visible = True
                cmbAssignDriversCompanies.Visible = True
                btnAssignDrivers.Visible = True
            Else
                lstSites.Height = btnCompanyDB.Top + btnCompanyDB.Height - lstSites.Top
                If DataSource <> DataSourceType.TDCS Then
                    tabDriversVehicles.Height = btnAssignDrivers.Top + btnAssignDrivers.Height - tabDriversVehicles.Top
                End If
            End If

            'TIS Centre Archive
            If Archive Then
                btnArchive.Visible = True
            End If

            'TIS Compact
            If DataSource = DataSourceType.TISCompact Then
                Call ShowTISCompactItems()
            ElseIf DataSource = DataSourceType.TDCS Then
                ShowTDCSItems()
            Else
                btnAddDriver.Visible = False
                btnDeleteDriver.Visible = False
                lstDrivers.Height = btnAddDriver.Bottom - lstDrivers.Top
            End If

            If DataSource <> DataSourceType.TDCS Then
                'Remove reports not on new TIS
                ListViewItemRemove(lstReports, "21. DDD Files Digital Signatures")
            End If

            ' A failed open or CreateTables only shows a message; loading continues with the rest
            ' of the form.
            If DataSource = DataSourceType.TISOffice Then
                Try
                    cnDB = New SqlConnection(ConnectionString)
                    cnDB.Open()
                    CreateTables()
                Catch e1
                    MsgBox(Translate("Can't open the database, please check it !", ""), MsgBoxStyle.Critical)
                End Try
            End If

            ' The period controls start at the current month, year and day.
            udPeriodMonth.Value = Date.Today.Month
            udPeriodYear.Value = Date.Today.Year
            dtpPeriodIndividualFrom.Value = Date.Today
            dtpPeriodIndividualTo.Value = Date.Today

            udPeriodLastDays.Value = GetSetting("Infringements", "Options", "ReportLastDays", 28)
            Me.WindowState = CInt(GetSetting("Infringements", "Options", "FormState", 0))
            chkShowHelp.Checked = CBool(GetSetting("Infringements", "Options", "ShowHelp", True))
            ' Called directly because assigning Checked a value it already has raises no
            ' CheckedChanged, so the help layout would not otherwise be applied.
            chkShowHelp_CheckedChanged(sender, e)
            chkInternationalCarriageOfPassengers.Checked = CBool(GetSetting("Infringements", "Options", "ShowInternationalCarriageOfPassengers", False))
            chkDisplayAETRSelection.Checked = CBool(GetSetting("Infringements", "Options", "DisplayAETRSelection", False))
            chkUTC.Checked = CBool(GetSetting("Infringements", "Options", "TimeZoneUTC", True))

            ' Both lists share one sorter object, so its sort state is shared between them.
            lstDrivers.ListViewItemSorter = lvwColumnSorter
            lstVehicles.ListViewItemSorter = lvwColumnSorter

            ' Sites are filled before LoadSelectedItems restores the saved checks; drivers and
            ' vehicles are filled here only when no site ends up checked.
            FillSites()
            FillEventsFaults()
            FillEvaluatedBy()
            LoadSelectedItems()
            If lstSites.CheckedItems.Count = 0 Then
                FillDrivers()
                FillVehicles()
            End If

            ' When not registered, the stored encrypted value is decremented on each load,
            ' starting from 30 when it is missing or not numeric, and saved only while the result
            ' is 0 or more, e.g. 5 becomes 4, while 0 gives -1 and is left unsaved.
            If Not IsRegistered() Then
                iWindowHeight = 30
                If IsNumeric(DecryptString128Bit(GetSettingAllUsers("Infringements\Main", "FilterLoadUnLoadDatePrecision", ""), "<ENCRYPTION_KEY>")) Then
                    iWindowHeight = DecryptString128Bit(GetSettingAllUsers("Infringements\Main", "FilterLoadUnLoadDatePrecision", ""), "<ENCRYPTION_KEY>") - 1
                End If
                If iWindowHeight >= 0 Then
                    SaveSettingAllUsers("Infringements\Main", "FilterLoadUnLoadDatePrecision", EncryptString128Bit(iWindowHeight, "<ENCRYPTION_KEY>"))
                End If
            End If

            If Not IsRegistered(True) Then
                Text &= " - " & Translate("Not Registered", "")
            End If

            ' For Slovak, the first legislation option's text is replaced directly rather than
            ' through Translate.
            If strLanguage = "Slovak" Then
                cmbLegislationType.Items(0) = "SK nesúlad s aktuálnymi zmenami ANO"
            End If

            ToolTip1.ToolTipTitle = Translate(ToolTip1.ToolTipTitle, "")
        End If

    End Sub
    ''' <summary>
    ''' Adapts the already loaded form to TIS Compact: it hides sites, vehicles and events, moves
    ''' the period and evaluator groups left and shows the manual driver buttons. It then switches
    ''' DataSource to TISCompact and refills the drivers, so calling it also changes the mode for
    ''' later code.
    ''' </summary>
    Public Sub ShowTISCompactItems()
        lblVersion.Text &= " TIS Compact"
        Text = Translate("Infringements", "") & " TIS Compact " & Text

        'Tabs
        gpbSites.Visible = False
        tabDriversVehicles.TabPages.Remove(tabVehicles)
        chkDontCountPoints.Visible = False
        tabInfringementsEventsFaults.TabPages.Remove(tabEventsFaults)

        'Left/Right
        gpbPeriod.Left = gpbSites.Left
        gpbEvaluatedBy.Left = gpbSites.Left
        picTISCompact.Left = gpbPeriod.Right + (gpbReports.Left - gpbPeriod.Right) / 2 - picTISCompact.Width / 2
        picTISCompact.Visible = True

        'Buttons Manual Driver import
        btnAddDriver.Visible = True
        btnDeleteDriver.Visible = True

        'Refresh button
        btnRefreshDrivers.Visible = True
        ' Places the refresh button 32 pixels above the tab's bottom edge, aligned with the driver
        ' list inside the tab.
        btnRefreshDrivers.Top = tabDriversVehicles.Top + tabDriversVehicles.Height - 32
        btnRefreshDrivers.Left = tabDriversVehicles.Left + lstDrivers.Left

        ' Makes sure the Copy folder under AppPath exists before TIS Compact use.
        If Not Directory.Exists(AppPath & "\Copy") Then
            Directory.CreateDirectory(AppPath & "\Copy")
        End If
        ' Leaves a 6-pixel gap between the driver list and the add-driver button. The site and
        ' last-download columns are removed as column objects, not by index.
        lstDrivers.Height = btnAddDriver.Top - 6 - lstDrivers.Top
        lstDrivers.Columns.Remove(colDriversSite)
        lstDrivers.Columns.Remove(colDriversLastDownload)

        ListViewItemRemove(lstReports, "3. Infringements Driver Activity")
        ListViewItemRemove(lstReports, "2. Infringements Voyage Activity")
        ListViewItemRemove(lstReports, "27. Current Driver Status")
        ListViewItemRemove(lstReports, "28. Period Driver Status")
        ListViewItemRemove(lstReports, "46. Current Vehicle Status")
        ListViewItemRemove(lstReports, "47. Period Vehicle Status")
        ListViewItemRemove(lstReports, "51. Infringements Monthly Statistics")
        ListViewItemRemove(lstReports, "54. Current Driver Non-Picture")
        ListViewItemRemove(lstReports, "55. Period Driver Non-Picture")

        chkReportsAdditionalLanguage.Visible = False
        cmbReportsAdditionalLanguage.Visible = False
        chkReportsAdditionalLanguage.Checked = False

        ListViewItemRemove(lstInfringements, "16. Speeding >10%")
        ListViewItemRemove(lstInfringements, "17. Speeding Exceeding >10%")

        ' Ensures a legislation type is selected when none is.
        If cmbLegislationType.SelectedIndex = -1 Then
            cmbLegislationType.SelectedIndex = 0
        End If

        lstReports.Height = cmbReportsAdditionalLanguage.Bottom - lstReports.Top

        DataSource = DataSourceType.TISCompact

        ' The detailed list is forced on and hidden, so users cannot turn it off in this mode.
        chkDetailedList.Checked = True
        chkDetailedList.Visible = False

        ' Refills drivers after the columns and DataSource have changed, so the list matches the
        ' TIS Compact layout.
        FillDrivers()

    End Sub

End Class
