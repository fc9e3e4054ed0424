' Event handlers of the infringements form that assign checked drivers and vehicles to a site in
' the database, manage driver folders on disk, and switch the report list between two views.
' Assigning either uses the ID stored in a site item's Tag or creates a new tblHistory row. It
' then closes each open driver or vehicle link before inserting the new one, and reloads the
' lists. The blnFilledData flag is cleared around bulk checking, so the item-check handlers switch
' their option buttons to "Selected" only for checks the user makes. CheckLegislationType runs on
' every legislation change and every infringement check, keeping the AETR checkbox and certain
' infringements consistent with the chosen legislation.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Management

Partial Public Class frmInfringements
    Inherits System.Windows.Forms.Form

    Private Sub btnAssignDrivers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignDrivers.Click
        Dim liSite As ListViewItem
        Dim liDriver As ListViewItem
        Dim liVehicle As ListViewItem
        Dim cmdDB As SqlCommand
        Dim blnInsert As Boolean
        Dim lSiteID As Integer

        ' Either a checked driver or a checked vehicle is enough, but a site name must always be
        ' entered.
        If lstDrivers.CheckedItems.Count = 0 And lstVehicles.CheckedItems.Count = 0 Then
            MsgBox(Translate("Select a driver or vehicle", ""), MsgBoxStyle.Exclamation)
            lstDrivers.Focus()
            Exit Sub
        ElseIf cmbAssignDriversCompanies.Text.Length = 0 Then
            MsgBox(Translate("Select a site", ""), MsgBoxStyle.Exclamation)
            cmbAssignDriversCompanies.Focus()
            Exit Sub
        End If

        ' -1 marks "no site matched"; the loop below replaces it with the ID stored in the Tag of
        ' the lstSites item whose text equals the combo text.
        lSiteID = -1
        blnInsert = False

        For Each liSite In lstSites.Items
            If liSite.Text = cmbAssignDriversCompanies.Text Then
                'site does exist
                lSiteID = liSite.Tag
                Exit For
            End If
        Next

        If lSiteID = -1 Then
            'site does not exist, add it
            If MsgBox(Translate("Site not found. Add it?", ""), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, cmbAssignDriversCompanies.Text) = MsgBoxResult.No Then
                Exit Sub
            Else
                ' Before a new history period starts for this site name, any period still open
                ' (null SiteFinishDate) gets today's finish date.
                cmdDB = New SqlCommand("UPDATE tblHistory SET SiteFinishDate = getdate() WHERE SiteFinishDate is null and SitesID in (select SitesID from tblSites " & "WHERE SiteName = @SiteName)", cnDB)
                cmdDB.Parameters.AddWithValue("@SiteName", cmbAssignDriversCompanies.Text)
                cmdDB.ExecuteNonQuery()
                ' The batch inserts a history row for the named site and returns its identity.
                ' ExecuteScalar yields that value, and Option Strict Off converts it implicitly to
                ' the Integer site ID used for the links below.
                cmdDB = New SqlCommand("INSERT INTO tblHistory (SitesID) SELECT SitesID FROM tblSites WHERE SiteName = @SiteName; SELECT SCOPE_IDENTITY()", cnDB)
                cmdDB.Parameters.AddWithValue("@SiteName", cmbAssignDriversCompanies.Text)
                lSiteID = cmdDB.ExecuteScalar()
                blnInsert = True
            End If
        End If

        For Each liDriver In lstDrivers.CheckedItems
            ' The open link is finished before the new one is inserted; in the reverse order the
            ' update would also stamp the new row with a finish date.
            cmdDB = New SqlCommand("UPDATE DriversXHistory SET DFinishDate = getdate() WHERE DriversID = @DriversID AND DFinishDate IS NULL", cnDB)
            cmdDB.Parameters.AddWithValue("@DriversID", liDriver.Tag)
            cmdDB.ExecuteNonQuery()
            cmdDB = New SqlCommand("INSERT INTO DriversXHistory (DriversID, HistoryID) VALUES (@DriversID, @HistoryID)", cnDB)
            cmdDB.Parameters.AddWithValue("@DriversID", liDriver.Tag)
            cmdDB.Parameters.AddWithValue("@HistoryID", lSiteID)
            cmdDB.ExecuteNonQuery()
        Next

        ' Each checked vehicle is linked to the same lSiteID as the drivers, with its open link
        ' closed first for the same reason.
        For Each liVehicle In lstVehicles.CheckedItems
            cmdDB = New SqlCommand("UPDATE VehiclesXHistory SET VFinishDate = getdate() WHERE VehiclesID = @VehiclesID AND VFinishDate IS NULL", cnDB)
            cmdDB.Parameters.AddWithValue("@VehiclesID", liVehicle.Tag)
            cmdDB.ExecuteNonQuery()
            cmdDB = New SqlCommand("INSERT INTO VehiclesXHistory (VehiclesID, HistoryID) VALUES (@VehiclesID, @HistoryID)", cnDB)
            cmdDB.Parameters.AddWithValue("@VehiclesID", liVehicle.Tag)
            cmdDB.Parameters.AddWithValue("@HistoryID", lSiteID)
            cmdDB.ExecuteNonQuery()
        Next

        ' Sites are reloaded only when a history row was added; drivers and vehicles are always
        ' reloaded so their lists reflect the new links.
        If blnInsert Then
            FillSites()
        End If

        FillDrivers()
        FillVehicles()
    End Sub

    Private Sub btnArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArchive.Click
        Dim frmArchive As frmArchive

        ' An unregistered copy continues only when both demo mode and a hardware key are present.
        ' For example, unregistered with demo mode but no key ends at IsRegistered(True) and
        ' exits.
        If Not Security.IsRegistered(False) Then
            If Not Security.DemoMode() Or Not Security.HWKeyFound() Then
                Security.IsRegistered(True)
                Exit Sub
            End If
        End If

        If lstSites.CheckedItems.Count = 0 Then
            MsgBox(Translate("Please select site(s)", ""), MsgBoxStyle.Exclamation)
            lstSites.Focus()
            Exit Sub
        ElseIf lstDrivers.CheckedItems.Count = 0 And lstVehicles.CheckedItems.Count = 0 Then
            MsgBox(Translate("Please select driver(s) or vehicle(s)", ""), MsgBoxStyle.Exclamation)
            lstDrivers.Focus()
            Exit Sub
        End If

        ' The archive form is shown modeless, so this form stays usable while it is open.
        frmArchive = New frmArchive
        frmArchive.Show()
    End Sub

    Private Sub lstVehicles_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstVehicles.ColumnClick
        ' Order alternates between Ascending and Descending; a newly chosen column starts at
        ' Ascending.
        If e.Column = lvwColumnSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If (lvwColumnSorter.Order <> System.Windows.Forms.SortOrder.Ascending) Then
                ' Any current order other than Ascending, including None, goes to Ascending.
                lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
            Else
                lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Descending
            End If
        Else
            ' Set the column number that is to be sorted.
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        lstVehicles.Sort()
    End Sub

    Private Sub optVehiclesAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVehiclesAll.CheckedChanged
        ' With the flag cleared, the checks made by ListSelectAll do not switch the option to
        ' "Selected"; the flag is restored afterwards.
        blnFilledData = False
        If optVehiclesAll.Checked Then ListSelectAll(lstVehicles)
        blnFilledData = True
    End Sub

    Private Sub optVehiclesSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVehiclesSelected.CheckedChanged
        ' The flag is left unchanged here, unlike the All and None handlers.
        If optVehiclesSelected.Checked Then ListSelectIndividual(lstVehicles)
    End Sub

    Private Sub optVehiclesNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVehiclesNone.CheckedChanged
        blnFilledData = False
        If optVehiclesNone.Checked Then ListSelectNone(lstVehicles)
        blnFilledData = True
    End Sub

    Private Sub lstDrivers_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstDrivers.ItemChecked
        Dim ColumnIDNo As Integer

        ' A manual check moves the option to "Selected"; during bulk filling the flag is False and
        ' the option stays as it is.
        If blnFilledData Then optDriversSelected.Checked = True

        If optDriversClose.Checked Then
            ' The status column is index 6, or 5 for TDCS and TISCompact sources. In "Close" mode,
            ' a newly checked driver stays checked only if that column reads the translated
            ' "Close".
            ColumnIDNo = 6
            If DataSource = DataSourceType.TDCS Or DataSource = DataSourceType.TISCompact Then ColumnIDNo = 5

            If e.Item.Checked Then
                ' Setting Checked to False raises this event again, but then e.Item.Checked is
                ' False and the inner block is skipped, so it does not repeat.
                e.Item.Checked = e.Item.SubItems(ColumnIDNo).Text = Translate("Close", "")
            End If
        End If
    End Sub

    Private Sub lstDrivers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDrivers.SelectedIndexChanged

    End Sub

    Private Sub cmbLegislationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLegislationType.SelectedIndexChanged
        CheckLegislationType()
    End Sub

    Private Sub CheckLegislationType()
        Dim liInf As ListViewItem

        ' TIS Office Basic allows AETR selection only for legislation index 0; other sources allow
        ' indexes 0 and 1. For example, index 2 disables the box, and the next line then clears
        ' it.
        If DataSource = DataSourceType.TISOffice And BasicVersion Then
            chkDisplayAETRSelection.Enabled = cmbLegislationType.SelectedIndex = 0
        Else
            chkDisplayAETRSelection.Enabled = cmbLegislationType.SelectedIndex = 0 Or cmbLegislationType.SelectedIndex = 1
        End If

        If Not chkDisplayAETRSelection.Enabled Then chkDisplayAETRSelection.Checked = False

        For Each liInf In lstInfringements.Items
            ' For legislation indexes 1 and 2, infringements tagged "710", "713" and "718" are
            ' unchecked. Unchecking one raises lstInfringements_ItemChecked, which calls this
            ' method again and finds it already unchecked.
            If cmbLegislationType.SelectedIndex = 1 Or cmbLegislationType.SelectedIndex = 2 Then
                If liInf.Tag = "710" Or liInf.Tag = "713" Or liInf.Tag = "718" Then liInf.Checked = False
            End If
        Next
    End Sub

    Private Sub lstInfringements_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstInfringements.ItemChecked
        ' The legislation rules are applied first, so a check that is not allowed is removed
        ' before the option moves to "Selected".
        CheckLegislationType()
        If blnFilledData Then optInfringementsSelected.Checked = True
    End Sub

    Private Sub btnControllerSlovakProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnControllerSlovakProtocol.Click
        ' The Slovak controller protocol forms are shown through their default instances, both
        ' modeless.
        frmProtocolControllerSlovak.Show()
    End Sub

    Private Sub btnControllerSlovakProtocolDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnControllerSlovakProtocolDB.Click
        frmProtocolControllerSlovakDB.Show()
    End Sub

    Private Sub btnAddDriver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDriver.Click
        Dim sDriverName As String
        Dim objPath As Object

        ' Driver folders live under the configured objects path, which defaults to
        ' AppPath\Objects; each driver is one subfolder named as entered.
        objPath = GetSettingAllUsers("Infringements.Config", "ObjectsPath", AppPath & "\Objects")

        If Not System.IO.Directory.Exists(objPath) Then
            MsgBox(Translate("Folder structure for objects path does not exist", ""), MsgBoxStyle.Critical, objPath)
            Exit Sub
        End If

        sDriverName = InputBox(Translate("Enter Driver Name", ""))

        ' An empty entry, which is also what a cancelled InputBox returns, adds nothing.
        If sDriverName.Length = 0 Then Exit Sub

        ' An existing folder is left untouched and only reported; the driver list is reloaded
        ' either way.
        If Not System.IO.Directory.Exists(objPath & "\" & sDriverName) Then System.IO.Directory.CreateDirectory(objPath & "\" & sDriverName) Else MsgBox(Translate("Driver's folder exists.", ""), MsgBoxStyle.Information)

        Call FillDrivers()
    End Sub

    Private Sub btnDeleteDriver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDriver.Click
        Dim liCheck As ListViewItem
        Dim ld As Object

        ld = GetSettingAllUsers("Infringements.Config", "ObjectsPath", AppPath & "\Objects")

        If Not System.IO.Directory.Exists(ld) Then
            MsgBox(Translate("Folder structure for objects path does not exist", ""), MsgBoxStyle.Critical, ld)
            Exit Sub
        End If

        If lstDrivers.CheckedItems.Count = 0 Then
            MsgBox(Translate("Please select the driver's folder you want to delete.", ""), MsgBoxStyle.Exclamation)
            lstDrivers.Focus()
            Exit Sub
        End If

        For Each liCheck In lstDrivers.CheckedItems
            ' Answering No stops the whole loop, so later checked drivers are kept, while folders
            ' already deleted stay deleted.
            If MsgBox(Translate("Are you sure you want to delete this folder?", "") & vbCrLf & liCheck.Text, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit For
            ' The recursive delete removes the folder together with all its contents.
            If System.IO.Directory.Exists(ld & "\" & liCheck.Text) Then System.IO.Directory.Delete(ld & "\" & liCheck.Text, True)
        Next

        Call FillDrivers()
    End Sub

    Private Sub btnRefreshDrivers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshDrivers.Click
        FillDrivers()
        FillVehicles()
    End Sub

    Private Sub btnInfringementsPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfringementsPlus.Click
        Dim sMessage As String
        sMessage = ""
        ' The checks run in order and only the first match is shown. For example, TDCS with
        ' TDCSInfringements False gives the configuration message whatever TDCSDrivers is; if none
        ' match, the box shows an empty message.
        If DataSource = DataSourceType.TISOffice And BasicVersion Then
            sMessage = "TIS Office Basic version does not accept Slovak Tachograph infringements."
        ElseIf DataSource = DataSourceType.TDCS And Not TDCSInfringements Then
            sMessage = "TDCS application is not configured for this view."
        ElseIf DataSource = DataSourceType.TDCS And Not TDCSDrivers Then
            sMessage = "Driver Journeys Planner is not supported on TDCS Application."
        End If
        MsgBox(sMessage, MsgBoxStyle.Information)
    End Sub

    Private Sub btnInfringementsDrivers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfringementsDrivers.Click
        ChangeInfringementsDriversView()
    End Sub

    ''' <summary>
    ''' The current value of ShowTDCSInfringements selects the view to show, and the last step
    ''' inverts it, so each call shows the other view.
    ''' </summary>
    Private Sub ChangeInfringementsDriversView()
        Dim li As ListViewItem
        Dim Group As String

        ' A width of 0 hides the two comparison columns outside the infringements view.
        colDriversCompDR.Width = IIf(ShowTDCSInfringements, 70, 0)
        colDriversCompWR.Width = IIf(ShowTDCSInfringements, 70, 0)

        lstReports.Items.Clear()
        lstReports.Groups.Add("Drivers", Translate("Drivers", ""))
        lstReports.Groups.Add("Vehicles", Translate("Vehicles", ""))
        lstReports.Groups.Add("Journeys", Translate("Journeys", ""))
        ' Reports are grouped by Tag: "54" and "50" go to Drivers; "1", "2", "5" and "8" to
        ' Vehicles; every other tag to Journeys.
        For Each li In ShowTDCSReports
            If li.Tag = "54" Or li.Tag = "50" Then
                Group = "Drivers"
            ElseIf li.Tag = "1" Or li.Tag = "2" Or li.Tag = "5" Or li.Tag = "8" Then
                Group = "Vehicles"
            Else
                Group = "Journeys"
            End If
            li.Group = lstReports.Groups(Group)
            lstReports.Items.Add(li)
        Next

        If ShowTDCSInfringements Then
            ' The full set from ShowTDCSReports is added first, then the reports that belong to
            ' the other view are taken out by name.
            ListViewItemRemove(lstReports, "EIR")
            ListViewItemRemove(lstReports, "Vehicle EIR")
            ListViewItemRemove(lstReports, "Driver EIR")
            ListViewItemRemove(lstReports, "Driver Comparison EIR")
            ListViewItemRemove(lstReports, "Company EIR")
            ListViewItemRemove(lstReports, "Company Activity - Cards Downloaded")
            ListViewItemRemove(lstReports, "Company Activity - Infringements")
            ListViewItemRemove(lstReports, "EC561 & AETR Infringements By Group")
            ListViewItemRemove(lstReports, "EC561 & AETR Infringements")
            ListViewItemRemove(lstReports, "Infringements EC561 & AETR Infringements Summary")
            ' The width leaves the same gap before gpbInfringements as the left margin. For
            ' example, Left 8 and gpbInfringements.Left 500 give width 484, so the right edge is
            ' at 492.
            gpbDriversVehicles.Width = gpbInfringements.Left - gpbDriversVehicles.Left * 2
            btnInfringementsDrivers.Text = Translate("Drivers and Vehicles", "")
            btnInfringementsDrivers.ImageIndex = 7
        Else
            ListViewItemRemove(lstReports, "Drivers")
            ListViewItemRemove(lstReports, "Vehicles")
            ListViewItemRemove(lstReports, "Driver Activity Infringements")
            ListViewItemRemove(lstReports, "Tachograph Card Download")
            ListViewItemRemove(lstReports, "Non-Recorded Driving")
            ListViewItemRemove(lstReports, "Vehicle Tachographs")
            ListViewItemRemove(lstReports, "Tachograph Compliance")
            ' Here the group box stretches up to picTDCS instead, since gpbInfringements is hidden
            ' in this view.
            gpbDriversVehicles.Width = picTDCS.Left - gpbDriversVehicles.Left * 2
            btnInfringementsDrivers.Text = Translate("Driver Performance Infringements", "")
            btnInfringementsDrivers.ImageIndex = 6
        End If
        picTDCS.Visible = Not ShowTDCSInfringements
        gpbInfringements.Visible = ShowTDCSInfringements
        ' After the flip, the flag holds the view the next call will show, not the one now
        ' visible.
        ShowTDCSInfringements = Not ShowTDCSInfringements
        Me.Refresh()
    End Sub

End Class
