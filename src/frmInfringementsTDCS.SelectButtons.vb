' Event handlers for a report wizard form that filter what the reports cover. Select-all and
' select-none buttons drive the site, driver, vehicle, infringement and event lists. Next and
' Previous step through tabWizard, and the wizard type adds or removes tabs. The report type
' rebuilds the report list, and the period controls are kept consistent with each other. FillSites
' reloads sites from the database, keeps earlier site checks, then refills drivers and vehicles.
' Bulk changes to lstSites run with blnFilledData set to False, and it is set back to True
' afterwards.
Imports System.Data.Common
Imports System.Windows.Forms.ListView
Imports System.Windows.Forms.DateTimePicker
Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The flag is lowered only around the uncheck. Drivers and vehicles are then rebuilt here
    ''' once, from the final (empty) site selection.
    ''' </summary>
    Private Sub btnSitesSelectNone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSitesSelectNone.Click
        blnFilledData = False
        ListSelectNone(lstSites)
        blnFilledData = True
        FillDrivers()
        FillVehicles()
    End Sub

    Private Sub btnDriversSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDriversSelectAll.Click
        ListSelectAll(lstDrivers)
    End Sub

    Private Sub btnDriversSelectNone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDriversSelectNone.Click
        ListSelectNone(lstDrivers)
    End Sub

    Private Sub btnVehiclesSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVehiclesSelectAll.Click
        ListSelectAll(lstVehicles)
    End Sub

    Private Sub btnVehiclesSelectNone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVehiclesSelectNone.Click
        ListSelectNone(lstVehicles)
    End Sub

    Private Sub btnInfringementsSelectNone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInfringementsSelectNone.Click
        ListSelectNone(lstInfringements)
    End Sub

    Private Sub btnInfringementsSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInfringementsSelectAll.Click
        ListSelectAll(lstInfringements)
    End Sub

    Private Sub btnFaultsSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFaultsSelectAll.Click
        ListSelectAll(lstEventsFaults)
    End Sub

    Private Sub btnFaultsSelectNone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFaultsSelectNone.Click
        ListSelectNone(lstEventsFaults)
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        ' SelectedIndex stays within 0 to TabCount - 1, so Next on the last tab does nothing.
        If tabWizard.SelectedIndex < tabWizard.TabCount - 1 Then tabWizard.SelectedIndex += 1
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrevious.Click
        ' Previous on the first tab does nothing, so the index never goes below zero.
        If tabWizard.SelectedIndex > 0 Then tabWizard.SelectedIndex -= 1
    End Sub

    Private Sub cmbWizardType_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbWizardType.Click

    End Sub

    ''' <summary>
    ''' Index 0 is a shortcut mode. It selects every site, infringement and event, refreshes drivers
    ''' and vehicles, and hides those tabs. The sites tab is kept when Controller is True. Any other
    ''' index puts the tabs back.
    ''' </summary>
    Private Sub cmbWizardType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbWizardType.SelectedIndexChanged

        If cmbWizardType.SelectedIndex = 0 Then
            ListSelectAll(lstSites)
            FillDrivers()
            FillVehicles()
            ListSelectAll(lstInfringements)
            ListSelectAll(lstEventsFaults)

            If Not Controller And TabExist(tabSites) Then tabWizard.TabPages.Remove(tabSites)
            If TabExist(tabInfringements) Then tabWizard.TabPages.Remove(tabInfringements)
            If TabExist(tabEvents) Then tabWizard.TabPages.Remove(tabEvents)
        Else
            ' Tabs are inserted in ascending position order, so each fixed index counts the pages
            ' restored before it. The layout must already hold enough pages for positions 4 and 5.
            If Not TabExist(tabSites) Then tabWizard.TabPages.Insert(1, tabSites)
            If Not TabExist(tabInfringements) Then tabWizard.TabPages.Insert(4, tabInfringements)
            If Not TabExist(tabEvents) Then tabWizard.TabPages.Insert(5, tabEvents)
        End If

    End Sub

    ''' <summary>
    ''' Checks membership by reference identity against the pages currently in tabWizard. A page
    ''' removed by the wizard-type handler returns False.
    ''' </summary>
    Private Function TabExist(ByVal TP As TabPage) As Boolean

        Dim blnExist = False
        For Each P As TabPage In tabWizard.TabPages
            If P Is TP Then
                blnExist = True
                Exit For
            End If
        Next
        Return blnExist

    End Function

    ''' <summary>
    ''' Example with six pages, including tabEvaluation (indexes 0 to 5): Next shows only on indexes
    ''' 0 to 3, and Create Reports is hidden only on index 5. Without tabEvaluation, Next hides only
    ''' on the last page and Create Reports always shows.
    ''' </summary>
    Private Sub tabWizard_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tabWizard.SelectedIndexChanged

        btnPrevious.Visible = (tabWizard.SelectedIndex > 0)
        btnCreateReports.Visible = Not (tabWizard.SelectedIndex = tabWizard.TabCount - 1 And tabWizard.TabPages.Contains(tabEvaluation))
        If tabWizard.TabPages.Contains(tabEvaluation) Then
            btnNext.Visible = (tabWizard.SelectedIndex < tabWizard.TabCount - 2)
        Else
            btnNext.Visible = (tabWizard.SelectedIndex < tabWizard.TabCount - 1)
        End If

        ' The quick evaluation page overrides the rules above and hides all three buttons.
        If tabWizard.SelectedTab Is tabQuickEvaluation Then
            btnPrevious.Visible = False
            btnNext.Visible = False
            btnCreateReports.Visible = False

        End If
    End Sub

    Private Sub tabWizard_TabIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tabWizard.TabIndexChanged

    End Sub

    Private Sub btnSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSettings.Click

        ' Show on the default form instance brings up the same instance on repeated clicks rather
        ' than a new window each time.
        frmSettings.Show()

    End Sub

    Private Sub btnReportsDB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReportsDB.Click

        frmReportsDB.Show()

    End Sub

    Private Sub btnLegislation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLegislation.Click

        frmLegislation.Show()

    End Sub

    Private Sub cmbReportsType_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbReportsType.Click

    End Sub


    ''' <summary>
    ''' The list is rebuilt from colReports on every change, so items removed for an earlier type
    ''' come back before the new type's removals apply.
    ''' </summary>
    Private Sub cmbReportsType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbReportsType.SelectedIndexChanged

        lstReports.Items.Clear()
        ' The same ListViewItem objects are re-added each time. Items.Clear must run first,
        ' because a ListView rejects an item that already belongs to a list.
        For Each LVI As ListViewItem In colReports
            ' The default group comes from colReportsGroups, looked up by the item's Tag. The
            ' branches below replace it for the consolidated reports.
            Dim _GroupIndex = lstReports.Groups.IndexOf(colReportsGroups(LVI.Tag))
            If LVI.Tag = "ConsolidatedReportTag" Or LVI.Tag = "ConsolidatedTOPReportTag" Then
                _GroupIndex = 0
            ElseIf LVI.Tag = "ConsolidatedReportDriverTag" _
                     Or LVI.Tag = "ConsolidatedTOPReportDriverTag" _
                     Or LVI.Tag = "ConsolidatedReportDriverListTag" _
                     Or LVI.Tag = "ConsolidatedReportSiteDetailTag" _
                     Or LVI.Tag = "ConsolidatedReportVedetteTag" _
                     Then
                _GroupIndex = 2
            End If
            ' lstReports must have at least three groups. Group 0 holds the two site-level
            ' consolidated reports, group 2 the driver-level and vedette consolidated ones, and
            ' every other report keeps its own group.
            LVI.Group = lstReports.Groups(_GroupIndex)
            lstReports.Items.Add(LVI)
        Next
        ' Type 1 drops the per-driver, per-vehicle, remote, local and vedette individual reports.
        ' Type 2 drops the driver performance reports and the driver-level consolidated ones. Any
        ' other index keeps the full list.
        If cmbReportsType.SelectedIndex = 1 Then
            ListViewItemRemove(lstReports, "IndividualReportDriver")
            ListViewItemRemove(lstReports, "IndividualReportDriverStates")
            ListViewItemRemove(lstReports, "IndividualReportVehicle")
            ListViewItemRemove(lstReports, "IndividualReportVehicleStates")
            ListViewItemRemove(lstReports, "IndividualReportDriverVehicle")
            ListViewItemRemove(lstReports, "IndividualReportRemote")
            ListViewItemRemove(lstReports, "IndividualReportRemoteStates")
            ListViewItemRemove(lstReports, "IndividualReportLocal")
            ListViewItemRemove(lstReports, "IndividualReportLocalStates")
            ListViewItemRemove(lstReports, "IndividualReportVedette")
        ElseIf cmbReportsType.SelectedIndex = 2 Then
            ListViewItemRemove(lstReports, "IndividualReportPerformanceDriverCompany")
            ListViewItemRemove(lstReports, "IndividualReportPerformanceDriverMonth")
            ListViewItemRemove(lstReports, "IndividualReportPerformanceDriverCompanyMonth")
            ListViewItemRemove(lstReports, "IndividualReportPerformanceTopDrivers")
            ListViewItemRemove(lstReports, "IndividualReportPerformanceTopDriversPages")
            ListViewItemRemove(lstReports, "ConsolidatedReportDriver")
            ListViewItemRemove(lstReports, "ConsolidatedTOPReportDriver")
            ListViewItemRemove(lstReports, "ConsolidatedReportDriverList")
            ListViewItemRemove(lstReports, "ConsolidatedReportSiteDetail")
        End If

    End Sub

    ''' <summary>
    ''' The individual-range and last-days controls are enabled only for period type 0. Every other
    ''' type disables them.
    ''' </summary>
    Private Sub cmbPeriodType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPeriodType.SelectedIndexChanged

        optPeriodIndividual.Enabled = cmbPeriodType.SelectedIndex = 0
        dtpPeriodIndividualFrom.Enabled = cmbPeriodType.SelectedIndex = 0
        dtpPeriodIndividualTo.Enabled = cmbPeriodType.SelectedIndex = 0
        optPeriodLastDays.Enabled = (cmbPeriodType.SelectedIndex = 0)
        udPeriodLastDays.Enabled = (cmbPeriodType.SelectedIndex = 0)

        ' For type 1 the month option is forced. Checked drivers and vehicles stay checked only if
        ' column 5 shows the translated month text, so every item needs at least six subitems.
        If cmbPeriodType.SelectedIndex = 1 Then
            optPeriodMonth.Checked = True
            Dim _iCol As Integer = 5
            For Each LVI As ListViewItem In lstDrivers.CheckedItems
                ' Example: a checked driver whose column 5 reads the translated month text stays
                ' checked. One with any other text in that column is unchecked.
                LVI.Checked = LVI.SubItems(_iCol).Text = Translate("MonthTag", "")
            Next
            For Each LVI As ListViewItem In lstVehicles.CheckedItems
                LVI.Checked = LVI.SubItems(_iCol).Text = Translate("MonthTag", "")
            Next

        End If

        ' The vehicles period combo mirrors the drivers one, which triggers its own
        ' SelectedIndexChanged handling.
        cmbPeriodTypeVehicles.SelectedIndex = cmbPeriodType.SelectedIndex

    End Sub

    Private Sub dtpPeriodIndividualFrom_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles dtpPeriodIndividualFrom.GotFocus
        ' Focusing a control selects the option it belongs to, so the chosen period mode follows
        ' what the user edits.
        optPeriodIndividual.Checked = True
    End Sub

    Private Sub dtpPeriodIndividualFrom_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpPeriodIndividualFrom.ValueChanged
        ' Month and year follow the start date only in individual mode. NumericUpDown rejects
        ' values outside its Minimum to Maximum range, so the year spinner's range must include
        ' the picked year.
        If optPeriodIndividual.Checked Then
            udPeriodMonth.Value = dtpPeriodIndividualFrom.Value.Month
            udPeriodYear.Value = dtpPeriodIndividualFrom.Value.Year
        End If
        ' If the new start is later than the end, the end moves up to match. The To handler's own
        ' check is then false, so the two handlers do not bounce values back and forth.
        If dtpPeriodIndividualTo.Value < dtpPeriodIndividualFrom.Value Then dtpPeriodIndividualTo.Value = dtpPeriodIndividualFrom.Value
    End Sub

    Private Sub udPeriodMonth_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles udPeriodMonth.GotFocus
        optPeriodMonth.Checked = True
    End Sub

    Private Sub udPeriodYear_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles udPeriodYear.GotFocus
        optPeriodMonth.Checked = True
    End Sub

    Private Sub dtpPeriodIndividualTo_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles dtpPeriodIndividualTo.GotFocus
        optPeriodIndividual.Checked = True
    End Sub

    Private Sub dtpPeriodIndividualTo_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpPeriodIndividualTo.ValueChanged
        ' This mirrors the From handler. An end earlier than the start pulls the start back to it,
        ' keeping From no later than To.
        If dtpPeriodIndividualTo.Value < dtpPeriodIndividualFrom.Value Then dtpPeriodIndividualFrom.Value = dtpPeriodIndividualTo.Value
    End Sub

    Private Sub udPeriodLastDays_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles udPeriodLastDays.GotFocus
        optPeriodLastDays.Checked = True
    End Sub

    ''' <summary>
    ''' Saves the checked site tags, clears and reloads the lists for the current mode, re-checks
    ''' matching tags, refills drivers and vehicles, then auto-checks a lone site.
    ''' </summary>
    Public Sub FillSites()

        Dim oColAutos As Collection
        oColAutos = New Collection
        For Each LVI As ListViewItem In lstSites.CheckedItems
            ' The tags are added without keys, so duplicates are allowed. The restore loop below
            ' matches new items against these tags through CollectionContains.
            oColAutos.Add(LVI.Tag, Nothing, Nothing, Nothing)
        Next

        blnFilledData = False
        lstSites.Items.Clear()
        cmbAssignDriversCompanies.Items.Clear()
        cmbAssignVehiclesCompanies.Items.Clear()
        ' When the connection is not open, the site and company lists stay empty. Drivers and
        ' vehicles are still refilled, and the restore loop finds nothing to check.
        If cnDB.State = ConnectionState.Open Then
            If Not Controller Then
                ' Lists sites, except SiteId 127, that have a vehicle or driver matching filters.
                ' The filter text comes from GetSettingAllUsers and is concatenated straight into
                ' the two WHERE clauses.
                Dim cmdDB As DbCommand = GetCommand( _
                                            "SELECT Sites.SiteId, Sites.SiteName FROM Sites where Sites.SiteId<>127 and siteid in (Select Distinct(SiteId) frOM ((SELECT SiteId FROM Vehicles WHERE (" _
                                            & GetSettingAllUsers("MeasurementD", "True", Security.HardwareIDs()) _
                                            & ")) UNION (SELECT SiteId FROM Drivers WHERE (" _
                                            & GetSettingAllUsers("MeasurementD", "False", Security.HardwareIDs()) _
                                            & "))) as tblSitesList)" _
                                            , cnDB)
                Dim drDB As DbDataReader = cmdDB.ExecuteReader
                While drDB.Read
                    Dim LVI As ListViewItem = New ListViewItem(drDB("SiteName").ToString)
                    ' In this branch the Tag holds the raw SiteId value. The controller branch
                    ' stores it as a string.
                    LVI.Tag = drDB("SiteId")
                    lstSites.Items.Add(LVI)
                End While
                drDB.Close()
            Else
                ' Controller mode lists sites with a level above zero and non-empty equipment.
                ' They are ordered by company, controller type, newest version, then name. Each
                ' row also adds its company name, so a company appears once per site.
                Dim _Company = cmbCompaniesQuick.Text
                cmbCompaniesQuick.Items.Clear()
                ' Only cmbCompaniesQuick gets the translated "All" entry at index 0. The other
                ' company combos hold only the per-row names.
                cmbCompaniesQuick.Items.Add(Translate("AllTag", ""))
                cmbAssignDriversCompaniesQuick.Items.Clear()
                Dim cmdDB As DbCommand = _
                    GetCommand("SELECT SiteName, SiteId, CompanyName, VersionController.Type, Version FROM dbo.Sites INNER JOIN dbo.VersionController ON dbo.Sites.SiteVersionControllerId = dbo.VersionController.Id INNER JOIN dbo.Companies ON dbo.Sites.SiteCompany = dbo.Companies.CompanyId WHERE (dbo.Sites.SiteLevel > 0) AND (dbo.Sites.SiteEquipments <> '') Order By CompanyName,VersionController.Type,Version Desc,SiteName", cnDB)
                Dim drDB As DbDataReader = cmdDB.ExecuteReader
                While drDB.Read
                    Dim LVI As ListViewItem = New ListViewItem(drDB("SiteName").ToString)
                    LVI.Tag = drDB("SiteId").ToString
                    lstSites.Items.Add(LVI)
                    cmbAssignDriversCompanies.Items.Add(drDB("CompanyName").ToString)
                    cmbAssignVehiclesCompanies.Items.Add(drDB("CompanyName").ToString)
                    cmbAssignDriversCompaniesQuick.Items.Add(drDB("CompanyName").ToString)
                    cmbCompaniesQuick.Items.Add(drDB("CompanyName").ToString)
                    ' The previously shown company is restored when its name reappears among the
                    ' reloaded entries.
                    If _Company = cmbCompaniesQuick.Items(cmbCompaniesQuick.Items.Count - 1) Then cmbCompaniesQuick.Text = _Company
                End While
                drDB.Close()
                ' When no company was shown before, the "All" entry is selected.
                If _Company = "" Then cmbCompaniesQuick.SelectedIndex = 0
            End If
        End If
        ' The restore runs before FillDrivers and FillVehicles, so they see the earlier site
        ' selection.
        For Each LVI As ListViewItem In lstSites.Items
            If CollectionContains(oColAutos, LVI.Tag) Then LVI.Checked = True
        Next
        FillDrivers()
        FillVehicles()
        blnFilledData = True

        ' A lone site with nothing checked is checked automatically. This runs after the flag is
        ' back to True, unlike the restore loop above.
        If lstSites.Items.Count = 1 And lstSites.CheckedItems.Count = 0 Then lstSites.Items.Item(0).Checked = True

    End Sub

End Class
