' Sets up the infringements form for TDCS mode, creates any missing database tables, and fills the
' site, event/fault and "evaluated by" lists. Data comes either from SQL Server through cnDB
' (TISOffice) or from XML files (TDCS). ShowTDCSItems trims the layout and report list according
' to TDCSDrivers and TDCSInfringements, then ends by calling FillDrivers. CreateTables must create
' DriversList and VehiclesList before the tables whose foreign keys point at them, and it needs an
' existing Customers table. FillSites keeps blnFilledData False while it fills and sets it True at
' the end unless it exits because the TDCS import folder is missing.
Imports System.Data.SqlClient
Imports System.Globalization, System.IO
Imports System.Linq

Partial Public Class frmInfringements
    Inherits System.Windows.Forms.Form

#Region "Infringements plus"

    ''' <summary>
    ''' Switches the form into TDCS presentation. The title depends on both flags: with both set it
    ''' names both features; with drivers only it reads "Profiles of drivers"; with infringements
    ''' only it stays "TC Driver Card System".
    ''' </summary>
    Public Sub ShowTDCSItems()
        Panel1.BackColor = Color.LightBlue

        ' Each call appends the suffix again, so calling this method twice shows it twice.
        lblVersion.Text &= " TDCS"

        Text = "Infringements - " & Translate("TC Driver Card System", "")
        If TDCSDrivers Then
            If TDCSInfringements Then
                Text &= ", " & Translate("Infringements detection", "")
            Else
                Text = "Infringements - " & Translate("Profiles of drivers", "")
            End If
        End If
        btnRefreshDrivers.Visible = True

        ' Stretches the driver list down to the bottom edge of the add-driver button.
        lstDrivers.Height = btnAddDriver.Bottom - lstDrivers.Top

        ' Removes the last-download columns by column object. Removing a column already gone from
        ' the collection does nothing, because ListView column removal by object ignores absent
        ' columns.
        lstDrivers.Columns.Remove(colDriversLastDownload)
        lstVehicles.Columns.Remove(colVehicleLastDownload)

        ' Driver-profile-only mode turns the shared button into a DD1 save action and drops the
        ' reports that need DD1 infringement data.
        If TDCSInfringements = False Then 'So just drivers profile
            btnInfringementsPlus.Text = Translate("Save DD1 file...", "")
            btnInfringementsPlus.Visible = True
            lstDrivers.Columns.Remove(colDriversCompDR)
            lstDrivers.Columns.Remove(colDriversCompWR)

            ListViewItemRemove(lstReports, "29102801") '1 DD1+WR+DR picture - dlgInfringements
            ListViewItemRemove(lstReports, "29102804") ' 1 DD1 file - dlgInfringements
            ListViewItemRemove(lstReports, "09030104") '1 DD1 file - dlgInfringements
            ListViewItemRemove(lstReports, "09030101") '6 DD1+WR+DR+Charts picture - dlgInfringements
            ListViewItemRemove(lstReports, "09030102") '12 DD1+WR+DR+Charts picture - dlgInfringements
            ListViewItemRemove(lstReports, "09030103") '6 DD1 and DR+WR+Charts picture - dlgInfringements
            ListViewItemRemove(lstReports, "09030112") '12 DD1 and DR+WR+Charts picture - dlgInfringements
            picTDCS.Visible = True

            gpbInfringements.Visible = False
            ' The group is widened up to picTDCS, keeping a margin twice its left offset; for
            ' example picTDCS.Left 500 and Left 8 give a width of 484.
            gpbDriversVehicles.Width = picTDCS.Left - gpbDriversVehicles.Left * 2
        End If

        ' Infringements-only mode turns the same button into a DDD restore action and drops the
        ' driver-activity and chart reports. If both flags are False this block runs after the one
        ' above, so its button text wins.
        If TDCSDrivers = False Then 'Only infringements - no drivers
            btnInfringementsPlus.Text = Translate("Restore DDD file...", "")
            btnInfringementsPlus.Visible = True

            ListViewItemRemove(lstReports, "12062701") '6 Drivers infringements and activities- dlgInfringements
            ListViewItemRemove(lstReports, "12062702") ' 12 Drivers infringements and activities - dlgInfringements
            ListViewItemRemove(lstReports, "12070701") '6 Drivers infringements and activities with charts - dlgInfringements
            ListViewItemRemove(lstReports, "12070702") '12 Drivers infringements and activities with charts - dlgInfringements
            ListViewItemRemove(lstReports, "290128") '6 Driver and WR charts - dlgInfringements
            ListViewItemRemove(lstReports, "290129") '6 Driver and WR charts - dlgInfringements
            ListViewItemRemove(lstReports, "290130") '6 Driver and WR charts - dlgInfringements
            ListViewItemRemove(lstReports, "290131") '6 Driver and WR charts - dlgInfringements
            ' Also removes the item keyed by the literal "ReportID".
            ListViewItemRemove(lstReports, "ReportID")
        End If

        'List of reports
        ListViewItemRemove(lstReports, "290123") '6 Driver and WR charts - dlgInfringements
        ' The reports still in the list after all removals are collected into ShowTDCSReports as
        ' item references.
        For Each ReportItem As ListViewItem In lstReports.Items
            ShowTDCSReports.Add(ReportItem)
        Next

        ' The additional-language option is hidden and also unchecked, so a value left from
        ' earlier cannot carry into reports.
        chkReportsAdditionalLanguage.Visible = False
        cmbReportsAdditionalLanguage.Visible = False
        chkReportsAdditionalLanguage.Checked = False

        ' A SelectedIndex of -1 means nothing is chosen; the first legislation type becomes the
        ' default.
        If cmbLegislationType.SelectedIndex = -1 Then cmbLegislationType.SelectedIndex = 0
        ' The report list grows into the space freed by the hidden language controls.
        lstReports.Height = cmbReportsAdditionalLanguage.Bottom - lstReports.Top

        chkUTC.Visible = True

        ' The drivers-profile view button appears only when both features are on and the all-users
        ' setting allows it, which defaults to True.
        If TDCSInfringements And TDCSDrivers And GetSettingAllUsers("Infringements", "InfringementsDriversProfileView", True) Then
            btnInfringementsDrivers.Visible = True
            ChangeInfringementsDriversView()
        End If

        ' Drivers are filled last, after the columns have been removed and the view has been
        ' chosen.
        FillDrivers()
    End Sub

#End Region


    ''' <summary>
    ''' Each block counts sysobjects rows with the table's name and creates the table only when that
    ''' count is 0. A table that already exists is skipped as a whole, so changing a CREATE
    ''' statement here does not alter existing databases.
    ''' </summary>
    Private Sub CreateTables()
        Dim mySqlCmd As SqlCommand

        mySqlCmd = New SqlCommand("SELECT Count(Name) FROM sysobjects WHERE [Name] = N'DriversList'", cnDB)

        ' ExecuteScalar returns an Object, and comparing it with 0 depends on late-bound
        ' conversion.
        If mySqlCmd.ExecuteScalar = 0 Then
            mySqlCmd = New SqlCommand("CREATE TABLE [dbo].[DriversList] (" & _
                    "[DriverID] [int] IDENTITY (1, 1) NOT NULL ," & _
                    "[CustomerID] [int] NOT NULL ," & _
                    "[DD1] [image] NULL ," & _
               "[LastDownload] [datetime] NULL" & _
            ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]", cnDB)

            mySqlCmd.ExecuteNonQuery()

            ' The key and the foreign key to Customers.CustomersID are added in a separate
            ' statement. WITH NOCHECK skips validating existing rows, and a new table has none.
            mySqlCmd = New SqlCommand("ALTER TABLE [dbo].[DriversList] WITH NOCHECK ADD " & _
                    "CONSTRAINT [PK_DriversList] PRIMARY KEY  NONCLUSTERED " & _
                    "(" & _
                            "[DriverID]" & _
                    ")  ON [PRIMARY] , " & _
                    "CONSTRAINT [FK_DriversList_Customers] FOREIGN KEY " & _
                    "(" & _
                            "[CustomerID]" & _
                    ") REFERENCES [dbo].[Customers] (" & _
                            "[CustomersID]" & _
                    ")", cnDB)

            mySqlCmd.ExecuteNonQuery()

        End If

        mySqlCmd = New SqlCommand("SELECT Count(Name) FROM sysobjects WHERE [Name] = N'VehiclesList'", cnDB)

        If mySqlCmd.ExecuteScalar = 0 Then

            ' VIN and Registration are required here, while LastDownload may be null until a first
            ' download is recorded.
            mySqlCmd = New SqlCommand("CREATE TABLE [dbo].[VehiclesList] (" & _
                        "[VehicleId] [int] IDENTITY (1, 1) NOT NULL ," & _
                        "[VIN] [nvarchar] (50) NOT NULL ," & _
                        "[Registration] [nvarchar] (50) NOT NULL ," & _
                        "[CustomerID] [int] NOT NULL ," & _
                        "[LastDownload] [datetime] NULL" & _
                    ") ON [PRIMARY]", cnDB)
            mySqlCmd.ExecuteNonQuery()

            mySqlCmd = New SqlCommand("ALTER TABLE [dbo].[VehiclesList] WITH NOCHECK ADD " & _
                    "CONSTRAINT [PK_VehiclesList] PRIMARY KEY  NONCLUSTERED " & _
                    "(" & _
                            "[VehicleId]" & _
                    ")  ON [PRIMARY] , " & _
                    "CONSTRAINT [FK_VehiclesList_Customers] FOREIGN KEY " & _
                    "(" & _
                            "[CustomerID]" & _
                    ") REFERENCES [dbo].[Customers] (" & _
                            "[CustomersID]" & _
                    ")", cnDB)
            mySqlCmd.ExecuteNonQuery()

        End If

        mySqlCmd = New SqlCommand("SELECT Count(Name) FROM sysobjects WHERE [Name] = N'DriversInfringements'", cnDB)

        If mySqlCmd.ExecuteScalar = 0 Then
            ' DriversInfringements has no primary key, so identical rows can be stored. Its
            ' Country column allows null, unlike the vehicle table below.
            mySqlCmd = New SqlCommand("CREATE TABLE [dbo].[DriversInfringements] (" & _
                    "[DriverID] [int] NOT NULL ," & _
                    "[Country] [varchar] (3)  NULL," & _
                    "[Infringement] [nvarchar] (255)  NULL," & _
                    "[FromDate] [datetime] NULL," & _
                    "[ToDate] [datetime] NULL," & _
                    "CONSTRAINT [FK_DriversInfringements_DriversList] FOREIGN KEY " & _
                            "( " & _
                                    "[DriverID] " & _
                            ") REFERENCES [dbo].[DriversList] (" & _
                                "[DriverID]" & _
                            ")" & _
                        ")", cnDB)

            mySqlCmd.ExecuteNonQuery()

            ' The composite index starts with DriverID, so it serves lookups by driver, then by
            ' infringement and period.
            mySqlCmd = New SqlCommand("CREATE INDEX [IX_DriversInfringements] ON [dbo].[DriversInfringements]([DriverID], [Infringement], [FromDate], [ToDate]) ON [PRIMARY]", cnDB)
            mySqlCmd.ExecuteNonQuery()
        End If

        mySqlCmd = New SqlCommand("SELECT Count(Name) FROM sysobjects WHERE [Name] = N'VehiclesInfringements'", cnDB)

        If mySqlCmd.ExecuteScalar = 0 Then
            ' Requires VehiclesList to exist already, because of the foreign key on VehicleID.
            mySqlCmd = New SqlCommand("CREATE TABLE [dbo].[VehiclesInfringements] (" & _
                    "[VehicleID] [int] NOT NULL ," & _
                    "[Country] [varchar] (3) NOT NULL," & _
                    "[Infringement] [nvarchar] (255)  NULL," & _
                    "[FromDate] [datetime] NULL," & _
                    "[ToDate] [datetime] NULL," & _
                    "CONSTRAINT [FK_VehiclesInfringements_VehiclesList] FOREIGN KEY " & _
                            "( " & _
                                    "[VehicleID] " & _
                            ") REFERENCES [dbo].[VehiclesList] (" & _
                                "[VehicleId]" & _
                            ")" & _
                        ")", cnDB)

            mySqlCmd.ExecuteNonQuery()

            mySqlCmd = New SqlCommand("CREATE INDEX [IX_VehiclesInfringements] ON [dbo].[VehiclesInfringements]([VehicleID], [Infringement], [FromDate], [ToDate]) ON [PRIMARY]", cnDB)
            mySqlCmd.ExecuteNonQuery()

        End If

        mySqlCmd = New SqlCommand("SELECT Count(Name) FROM sysobjects WHERE [Name] = N'DroppedTracks'", cnDB)

        If mySqlCmd.ExecuteScalar = 0 Then
            ' Holds driving periods per driver, from Drivingfrom to Drivingto, keyed to
            ' DriversList.
            mySqlCmd = New SqlCommand("CREATE TABLE [dbo].[DroppedTracks] (" & _
                    "[DriverID] [int] NOT NULL ," & _
                    "[Drivingfrom] [datetime] NULL," & _
                    "[Drivingto] [datetime] NULL," & _
                    "CONSTRAINT [FK_DroppedTracks_DriversList] FOREIGN KEY " & _
                            "( " & _
                                    "[DriverID] " & _
                            ") REFERENCES [dbo].[DriversList] (" & _
                                "[DriverID]" & _
                            ")" & _
                        ")", cnDB)

            mySqlCmd.ExecuteNonQuery()

            mySqlCmd = New SqlCommand("CREATE INDEX [IX_DroppedTracks] ON [dbo].[DroppedTracks]([DriverID]) ON [PRIMARY]", cnDB)
            mySqlCmd.ExecuteNonQuery()

        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the site list. In TISOffice mode each item's Tag is the CustomersID value as read
    ''' from the database; in TDCS mode it is a string. Code that reads Tag must allow for both.
    ''' </summary>
    Public Sub FillSites()
        Dim mySQLCommand As SqlCommand
        Dim mySQLDR As SqlDataReader
        Dim s As String
        Dim TDCSDataPath As String, PathFileSitesCustomers As String, PathFileSitesCards As String
        Dim mySiteCustomerRows As DataRow(), mySitesCardsRows As DataRow()
        Dim myCustomers As klienti.zoznamKlientovDataTable
        Dim mySites As klienti.opravneniaDataTable
        Dim LW As ListViewItem
        Dim HardwareID As String

        ' Stays False if the method leaves early because the TDCS folder is missing.
        blnFilledData = False

        'This code will fill the sites and cards IDs for drivers profile
        lstSites.Items.Clear()
        cmbAssignDriversCompanies.Items.Clear()

        If DataSource = DataSourceType.TISOffice Then
            ' With a closed connection the lists stay empty, yet blnFilledData is still set True.
            If cnDB.State = ConnectionState.Open Then
                If SitesTISOffice Then 'Just sites where we can edit drivers/vehicles
                    ' SitesTISOffice limits the list to customers flagged for editing; otherwise
                    ' it lists customers flagged for DD1/DDD search.
                    s = "SELECT CustomersID, CompanyName FROM Customers WHERE UserEdit=1 ORDER BY CompanyName" 'Sites we can edit/create new drivers
                Else
                    s = "SELECT CustomersID, CompanyName FROM Customers WHERE UserDD1=1 ORDER BY CompanyName" 'All sites we search DDD/DD1 files for
                End If

                mySQLCommand = New SqlCommand(s, cnDB)
                mySQLDR = mySQLCommand.ExecuteReader
                While mySQLDR.Read
                    LW = New ListViewItem(mySQLDR("CompanyName").ToString)
                    LW.Tag = mySQLDR("CustomersID")
                    lstSites.Items.Add(LW)
                    ' The combo gets the same names in the same order as lstSites, but without the
                    ' IDs.
                    cmbAssignDriversCompanies.Items.Add(mySQLDR("CompanyName").ToString)
                End While
                mySQLDR.Close()
            End If
        ElseIf DataSource = DataSourceType.TDCS Then
            'And filling now TDCS
            TDCSDataPath = GetSettingAllUsers("Infringements", "TDCIntegrateFolder", "")
            ' The import folder is the integrate folder plus a sub-folder from settings; both
            ' default to empty.
            If My.Computer.FileSystem.DirectoryExists(TDCSDataPath & "\" & GetSettingAllUsers("Infringements", "TDCImportSubFolder", "")) Then
                TDCImportFolder = TDCSDataPath & "\" & GetSettingAllUsers("Infringements", "TDCImportSubFolder", "")

                PathFileSitesCustomers = TDCImportFolder & "\zoznamKlientov.xml" 'Table with customers
                PathFileSitesCards = TDCImportFolder & "\opravnenia.xml" '"Info about the permissions

                ' Both XML files are required. If either is missing, the list stays empty and no
                ' message is shown.
                If My.Computer.FileSystem.FileExists(PathFileSitesCustomers) And My.Computer.FileSystem.FileExists(PathFileSitesCards) Then
                    'first Let's have sites under cards
                    mySites = New klienti.opravneniaDataTable
                    myCustomers = New klienti.zoznamKlientovDataTable
                    mySites.ReadXml(PathFileSitesCards)
                    myCustomers.ReadXml(PathFileSitesCustomers)

                    ' The hardware ID setting falls back to Security.HardwareIDs.
                    HardwareID = GetSettingAllUsers("Infringements", "ToolHardwareID", Security.HardwareIDs)
                    ' The tool's own site comes first: only the first customer row whose
                    ' HardwareID matches is used, and the value is placed in the filter between
                    ' quotes.
                    mySiteCustomerRows = myCustomers.Select("HardwareID='" & HardwareID & "'")
                    If mySiteCustomerRows.Length > 0 Then
                        LW = New ListViewItem(mySiteCustomerRows(0).Item("Firma").ToString)
                        LW.Tag = mySiteCustomerRows(0).Item("CustomerID").ToString
                        lstSites.Items.Add(LW)
                    End If
                    ' Permission rows are matched with an unquoted TCRID filter, so the ID is
                    ' compared as a number. Each matching KlientID is then looked up among the
                    ' customers. For ID 17 with permissions for customers 3 and 5, the list shows
                    ' the own site, then 3 and 5. A customer can appear twice because duplicates
                    ' are not removed.
                    mySitesCardsRows = mySites.Select("TCRID=" & GetSettingAllUsers("Infringements", "ToolHardwareID", Security.HardwareIDs) & "")

                    For Each LinePermissions As DataRow In mySitesCardsRows
                        mySiteCustomerRows = myCustomers.Select("CustomerID=" & LinePermissions("KlientID") & "")
                        If mySiteCustomerRows.Length > 0 Then
                            LW = New ListViewItem(mySiteCustomerRows(0).Item("Firma").ToString)
                            LW.Tag = mySiteCustomerRows(0).Item("CustomerID").ToString
                            lstSites.Items.Add(LW)
                        End If
                    Next
                End If
            Else
                ' The early exit leaves blnFilledData False and the lists already cleared.
                MsgBox(Translate("No TCS integrate folder", ""), vbCritical)
                Exit Sub
            End If
        End If

        blnFilledData = True

        ' When exactly one site is listed, it is checked automatically.
        If lstSites.Items.Count = 1 Then lstSites.Items(0).Checked = True
    End Sub
    ''' <summary>
    ''' Appends each event/fault code with its text translated from English to strLanguage, checked
    ''' by default. The list is not cleared first, so each call adds every code again.
    ''' </summary>
    Private Sub FillEventsFaults()
        Dim mySQLCommand As SqlCommand
        Dim mySQLDR As SqlDataReader
        Dim LW As ListViewItem

        If DataSource = DataSourceType.TISOffice Then
            If cnDB.State = ConnectionState.Open Then
                mySQLCommand = New SqlCommand("SELECT * FROM EventCode ORDER BY ProfileName", cnDB)
                mySQLDR = mySQLCommand.ExecuteReader
                While mySQLDR.Read
                    LW = New ListViewItem(mySQLDR("RCode").ToString)
                    LW.SubItems.Add(TranslateFromTo(mySQLDR("EventCodeText"), "ENGLISH", strLanguage, ""))
                    LW.Checked = True
                    lstEventsFaults.Items.Add(LW)
                End While
                mySQLDR.Close()
            End If
        ElseIf DataSource = DataSourceType.TDCS Then
            ' The TDCS lookup file must sit beside the executable and contain an EventCodesTable
            ' table. ReadXml adds to whatever dsEventsFaults already holds.
            dsEventsFaults.ReadXml(Application.StartupPath & "/LookupTablesEN.xml")
            For Each row As DataRow In dsEventsFaults.Tables("EventCodesTable").Rows
                LW = New ListViewItem(row.Item("RCode").ToString)
                LW.SubItems.Add(TranslateFromTo(row.Item("EventCodeText"), "ENGLISH", strLanguage, ""))
                LW.Checked = True
                lstEventsFaults.Items.Add(LW)
            Next

        End If
    End Sub
    ''' <summary>
    ''' Reloads the evaluator names from EvaluatedBy.xml and leaves the combo unchanged if the file
    ''' does not exist.
    ''' </summary>
    Public Sub FillEvaluatedBy()
        Dim strOldText As String
        If System.IO.File.Exists(AppPath & "\EvaluatedBy.xml") Then
            ' Clearing the dataset first stops ReadXml from adding to rows from an earlier load.
            dsEvaluatedBy.Clear()
            dsEvaluatedBy.ReadXml(AppPath & "\EvaluatedBy.xml")
            ' The text is saved before Items.Clear and restored afterwards, so a name the user
            ' typed or chose survives the reload.
            strOldText = cmbEvaluatedBy.Text
            cmbEvaluatedBy.Items.Clear()
            For Each row As DataRow In dsEvaluatedBy.Tables("EvaluatedBy").Rows
                cmbEvaluatedBy.Items.Add(row("Name"))
            Next
            cmbEvaluatedBy.Text = strOldText
        End If
    End Sub


End Class
