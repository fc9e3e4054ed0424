' Sets up the main form when it opens, reacts to activation and closing, and saves generated
' reports. Loading sets the title and version label, and it adjusts controls for Controller or
' standard builds. It then copies the report list into two collections, counts down runs for
' unregistered copies, and opens the database connection. Controller builds also get seeded
' database rows, and ControllerSlovak builds move files older than today into "Old" folders. Load
' restores the selections that FormClosing saves, and the status timer runs only while the form is
' active.
Option Explicit On

Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Infringements.NReco.PdfGenerator
Imports System.IO

Imports Microsoft.Win32

Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbCompaniesQuick As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents udMinimumOverspeed As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkPassengers As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCreateReports As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Filled once in Load with every item left in lstReports. The Controller-only removals happen
    ''' before that, so those protocol reports never enter this collection.
    ''' </summary>
    Dim colReports As Collection
    ' The designer group of each report, by tag (a list view drops an item's group when cleared)
    Dim colReportsGroups As Collection

#Region "REPORTING"

    Private WithEvents PrintDocument As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Does nothing unless the AutoSaveReports setting is true, which is the default when no value
    ''' is stored. Each saved report gets the next intReportID. That ID is both the file name under
    ''' AppPath\Generated and the ReportID of the new row in dsReps' Reports table. ExportToDisk is
    ''' called late-bound on Object, so rpt must be a report object that has that method.
    ''' </summary>
    Private Sub SaveReport(ByVal rpt As Object, ByVal ReportType As String)
        If GetSetting(My.Application.Info.AssemblyName, "Options", "AutoSaveReports", True) Then
            ' Incremented before the export, so the file name and the row's ReportID share the
            ' same new number.
            intReportID += 1

            rpt.ExportToDisk(AppPath & "\Generated\" & intReportID, True)

            Dim datReport As DataRow = dsReps.Tables("Reports").NewRow
            datReport("ReportID") = intReportID
            datReport("ReportType") = ReportType
            datReport("ReportPeriodFrom") = datReportFrom
            datReport("ReportPeriodTo") = datReportTo
            datReport("DriverGroupID") = intDriverGroupID
            datReport("ReportDateTime") = Now
            datReport("User") = cmbEvaluatedBy.Text
            ' Stores a Boolean: True only when the second period type (index 1) is selected,
            ' otherwise False.
            datReport("PeriodReport") = cmbPeriodType.SelectedIndex = 1
            dsReps.Tables("Reports").Rows.Add(datReport)
        End If
    End Sub

#End Region


    Private Sub frmInfringementsTDCS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Cursor = Cursors.WaitCursor
        tmrStatus.Enabled = True
        ' The default here is False, while SaveReport defaults to True. With no stored value,
        ' saving is on but sites are not refilled on activation.
        If GetSetting(My.Application.Info.AssemblyName, "Options", "AutoSaveReports", False) Then
            FillSites()
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Stopping the timer here means status updates only run while this form is the active window.
    ''' </summary>
    Private Sub frmInfringementsTDCS_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        tmrStatus.Enabled = False
    End Sub

    Private Sub frmInfringementsTDCS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Persists the selections that LoadSelectedItems restores during the next Load.
        SaveSelectedItems()

    End Sub

    Private Sub frmInfringementsTDCS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim SPLIT_VERSION As String()

        ' Translation runs first, so the titles and labels set below are not overwritten by it.
        TranslateForm(Me, ToolTip1)

        Text = "Infringements TDCS - " & Translate("Profesionálna verzia", "")

        ' With both TDCSDrivers and TDCSInfringements, the infringements part is appended to the
        ' professional title. With TDCSDrivers alone, the whole title is replaced.
        If TDCSDrivers = True Then
            If TDCSInfringements Then
                Text &= " + " & Translate("Priestupky/nehody", "")
            Else
                Text = "Infringements TDCS - " & Translate("Aeris 1.5", "")
            End If

        End If

        SPLIT_VERSION = Split(Application.ProductVersion, ".")
        lblVersion.Text = Translate("Verzia", "") & ": " & SPLIT_VERSION(0) & "." & SPLIT_VERSION(1) & SPLIT_VERSION(2) & ".0"

        If strLanguage = "Slovencina" Then
            cmbLegislationType.Items(0) = "Slovenská legislatíva"
        End If

        ' Controller builds show the company assignment controls, fix the wizard type at index 1
        ' and hide both type selectors. They also drop the legal protocol reports from the list.
        ' Other builds hide the company and protocol buttons and the quick evaluation tab instead.
        If Controller = True Then

            lblVersion.Text += " + Controller"

            tabSites.Text = Translate("Kamerové systémy", "")
            If ControllerSlovak Then
                lblVersion.Text += " " & "Slovak"
            End If

            lblAssignDriversCompanies.Visible = True
            cmbAssignDriversCompanies.Visible = True
            btnAssignDrivers.Visible = True

            lblAssignVehiclesCompanies.Visible = True
            cmbAssignVehiclesCompanies.Visible = True
            btnAssignVehicles.Visible = True
            cmbWizardType.SelectedIndex = 1
            cmbWizardType.Visible = False
            cmbReportsType.Visible = False

            ListViewItemRemove(lstReports, "rptProtocol")
            ListViewItemRemove(lstReports, "rptLegalProtocol1Evaluation")
            ListViewItemRemove(lstReports, "rptLegalProtocol2Decision")
            ListViewItemRemove(lstReports, "rptLegalProtocol3Response")
            ListViewItemRemove(lstReports, "rptLegalProtocol4Answer")
            ListViewItemRemove(lstReports, "rptLegalProtocol5Answer")
            ListViewItemRemove(lstReports, "rptLegalProtocol6NotificationFirst")
            ListViewItemRemove(lstReports, "rptLegalProtocol7NotificationSecond")
            ListViewItemRemove(lstReports, "rptLegalProtocol8Notification")

        Else

            btnCompanies.Visible = False
            btnProtocol.Visible = False
            btnProtocols.Visible = False

            tabWizard.TabPages.Remove(tabQuickEvaluation)

        End If

        ' The same sorter instance is shared by three lists, so its sort column and order apply to
        ' whichever list uses it next.
        lstDrivers.ListViewItemSorter = lvwColumnSorter
        lstVehicles.ListViewItemSorter = lvwColumnSorter

        lstDriversEvaluation.ListViewItemSorter = lvwColumnSorter

        ' Store the reports list view items in a collection for future filtering
        colReports = New Microsoft.VisualBasic.Collection
        colReportsGroups = New Microsoft.VisualBasic.Collection
        For Each ListViewItem As ListViewItem In lstReports.Items
            colReports.Add(ListViewItem)
            ' Collection keys must be unique, so two report items with the same Tag would make Add
            ' throw here and stop the load.
            colReportsGroups.Add(ListViewItem.Group, ListViewItem.Tag)
        Next

        ' Counts down the encrypted DebugRuns value. If it is missing or not numeric, 30 is stored
        ' as is, without decrementing. A stored 5 becomes 4. A stored 0 gives -1, which is not
        ' saved, so the value stays at 0.
        If Not Security.IsRegistered(False) Then

            Dim Runs As Integer = 30
            If IsNumeric(Security.DecryptString128Bit(GetSettingAllUsers("Options", "DebugRuns", ""), "ENCRYPTION_KEY_PLACEHOLDER")) Then
                Runs = Security.DecryptString128Bit(GetSettingAllUsers("Options", "DebugRuns", ""), "ENCRYPTION_KEY_PLACEHOLDER") - 1
            End If

            If Runs >= 0 Then SaveSettingAllUsers("Options", "DebugRuns", Security.EncryptString128Bit(CStr(Runs), "ENCRYPTION_KEY_PLACEHOLDER"))
        End If

        ' This is a separate registration check from the run counter. Failing it marks the title
        ' as a trial and caps TDCSMaxDrivers at 4, which the label below then shows.
        If Not Security.IsRegistered(True) Then
            Text += " " & Translate("TRIAL VERSION", "")
            TDCSMaxDrivers = 4
        End If

        If TDCSMaxDrivers > 0 Then lblVersion.Text += " Prevádzka do " & TDCSMaxDrivers & " evidovaných vodičov"

        ' SQL mode is on whenever an OwnerName is stored for all users.
        TDCSSql = (GetSettingAllUsers("Options", "OwnerName", "") <> "")

        ' Database connection
        Try
            ' A failed connection only shows a message, and Load carries on. UpgradeDBController
            ' therefore checks that the connection is open before running any query.
            cnDB = GetConnection(ConnectionString)
            cnDB.Open()
        Catch ex As Exception
            MsgBox(Translate("Nepodarilo sa nadviazať spojenie s databázou", ""), MsgBoxStyle.Critical)
        End Try

        If Controller Then
            UpgradeDBController()
        End If

        ' The period selectors start at the current month and year.
        udPeriodMonth.Value = Today.Month
        udPeriodYear.Value = Today.Year

        ' Detail speed report interval
        dtpDetailSpeedFrom.Value = Now.AddHours(-24)

        FillSites()

        FillEventsFaults()

        FillEvaluatedBy()

        LoadSelectedItems()

        tabWizard.TabPages.Remove(tabEvaluation)     'nutné kvôli zmene stavu Vyhodnotený

        ' Only in ControllerSlovak builds, and only while UpgradedLogs is true (default True).
        ' Files in the bitmaps and reports folders created on an earlier day than today are moved
        ' into an "Old" subfolder. Same-named files there are overwritten. GetFiles does not
        ' recurse, so files already in "Old" are left alone. Any error stops the archiving without
        ' a message.
        If ControllerSlovak Then
            Try

                If GetSetting(My.Application.Info.AssemblyName, "Options", "UpgradedLogs", True) Then
                    Dim BitmapsDirectory As String = GetSettingAllUsers("Options", "BitmapsDirectory", "")
                    Dim ReportsDirectory As String = GetSettingAllUsers("Options", "ReportsDirectory", "")

                    If Not My.Computer.FileSystem.DirectoryExists(BitmapsDirectory & "\Old") Then
                        My.Computer.FileSystem.CreateDirectory(BitmapsDirectory & "\Old")
                    End If
                    If Not My.Computer.FileSystem.DirectoryExists(ReportsDirectory & "\Old") Then
                        My.Computer.FileSystem.CreateDirectory(ReportsDirectory & "\Old")
                    End If

                    For Each strBmpFile In Directory.GetFiles(BitmapsDirectory)
                        If DateDiff(DateInterval.DayOfYear, (My.Computer.FileSystem.GetFileInfo(strBmpFile)).CreationTime, Date.Now) > 0 Then
                            My.Computer.FileSystem.MoveFile(strBmpFile, BitmapsDirectory & "\Old\" & My.Computer.FileSystem.GetFileInfo(strBmpFile).Name, True)
                        End If
                    Next

                    For Each strRepFile In Directory.GetFiles(ReportsDirectory)
                        If DateDiff(DateInterval.DayOfYear, (My.Computer.FileSystem.GetFileInfo(strRepFile)).CreationTime, Date.Now) > 0 Then
                            My.Computer.FileSystem.MoveFile(strRepFile, ReportsDirectory & "\Old\" & My.Computer.FileSystem.GetFileInfo(strRepFile).Name, True)
                        End If
                    Next

                End If
            Catch ex As Exception
            End Try
        End If

        ' Calling the tab handler directly makes the currently selected tab initialise as if the
        ' user had just chosen it.
        tabWizard_SelectedIndexChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Seeds Controller data with three inserts. Each runs only when a count query finds none of
    ''' the rows it would add, which keeps repeated loads from inserting them again. None of them
    ''' run unless the connection is open.
    ''' </summary>
    Private Sub UpgradeDBController()
        If cnDB.State = ConnectionState.Open Then
            ' Copies the listed records into INFO_INCIDENTY_ZAZNAM_ID with POZMENZAZNAMU,
            ' INTERVALRUN and UPRAVIL fixed at 1. This is skipped once any row with code '332' is
            ' present.
            If GetCommand("SELECT COUNT(*) FROM INFO_INCIDENTY_ZAZNAM_ID WHERE ZAZNAMKOD = '332'", cnDB).ExecuteScalar = 0 Then
                GetCommand("INSERT INTO INFO_INCIDENTY_ZAZNAM_ID " & _
                     "SELECT " & _
                     "DISTINCT INFO_INCIDENTY_ZAZNAM.ZAZNAMID AS ZAZNAMID, " & _
                     "INFO_INCIDENTY_ZAZNAM.KOD AS ZAZNAMKOD, " & _
                     "1 AS POZMENZAZNAMU, INFO_INCIDENTY_ZAZNAM.INFRINGEMENT AS INFRINGEMENT, " & _
                     "INFO_INCIDENTY_ZAZNAM.PREVIOSEVIDENCE AS PREVIOSEVIDENCE, " & _
                     "1 AS INTERVALRUN, " & _
                     "INFO_INCIDENTY_ZAZNAM.INFRINGEMENTVALIDTO AS INFRINGEMENTVALIDTO, " & _
                     "1 AS UPRAVIL " & _
                     "FROM INFO_INCIDENTY_ZAZNAM " & _
                     "WHERE ZAZNAMID in (" & _
                     "71," & _
                     "76," & _
                     "77," & _
                     "78," & _
                     "79," & _
                     "80," & _
                     "81," & _
                     "82," & _
                     "83," & _
                     "225, " & _
                     "226, " & _
                     "227, " & _
                     "320, " & _
                     "321, " & _
                     "322, " & _
                     "323, " & _
                     "324, " & _
                     "325, " & _
                     "326, " & _
                     "327, " & _
                     "328, " & _
                     "329, " & _
                     "330, " & _
                     "331)", cnDB).ExecuteNonQuery
            End If

            ' Adds mapping rows that give records with code '72' or '75' the new code '73'. This
            ' is skipped once any mapping to '73' exists.
            If GetCommand("SELECT COUNT(*) FROM INFO_INCIDENTY_ZAZNAM_ZAZNAM WHERE ZAZNAMKODNEW = '73'", cnDB).ExecuteScalar = 0 Then
                GetCommand("INSERT INTO INFO_INCIDENTY_ZAZNAM_ZAZNAM " & _
                     "SELECT " & _
                     "INFO_INCIDENTY_ZAZNAM.ZAZNAMID AS ZAZNAMID, " & _
                     "INFO_INCIDENTY_ZAZNAM.ZAZNAMIDNEW AS ZAZNAMIDNEW, " & _
                     "INFO_INCIDENTY_ZAZNAM.KOD AS ZAZNAMKOD, " & _
                     "'73' AS ZAZNAMKODNEW, " & _
                     "1 AS POZMENZAZNAMU, " & _
                     "1 AS UPRAVIL " & _
                     "FROM INFO_INCIDENTY_ZAZNAM " & _
                     "WHERE INFO_INCIDENTY_ZAZNAM.KOD in " & _
                     "('72', '75')", cnDB).ExecuteNonQuery
            End If

            ' Likewise maps records with code '13' to the new code '13a', only while no '13a'
            ' mapping exists.
            If GetCommand("SELECT COUNT(*) FROM INFO_INCIDENTY_ZAZNAM_ZAZNAM WHERE ZAZNAMKODNEW = '13a'", cnDB).ExecuteScalar = 0 Then
                GetCommand("INSERT INTO INFO_INCIDENTY_ZAZNAM_ZAZNAM " & _
                     "SELECT " & _
                     "INFO_INCIDENTY_ZAZNAM.ZAZNAMID AS ZAZNAMID, " & _
                     "INFO_INCIDENTY_ZAZNAM.ZAZNAMIDNEW AS ZAZNAMIDNEW, " & _
                     "INFO_INCIDENTY_ZAZNAM.KOD AS ZAZNAMKOD, " & _
                     "'13a' AS ZAZNAMKODNEW, " & _
                     "1 AS POZMENZAZNAMU, " & _
                     "1 AS UPRAVIL " & _
                     "FROM INFO_INCIDENTY_ZAZNAM " & _
                     "WHERE INFO_INCIDENTY_ZAZNAM.KOD in " & _
                     "('13')", cnDB).ExecuteNonQuery
            End If
        End If
    End Sub


End Class
