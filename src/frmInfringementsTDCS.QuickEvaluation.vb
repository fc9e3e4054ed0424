' The quick-evaluation tab lets the user check drivers and/or vehicles and name a site, then runs
' the standard wizard for them. Its create-reports handler copies the quick settings into the
' standard controls and can apply a default report and infringement selection. It then finds or
' inserts the site row and assigns the checked drivers and vehicles to that site in the database.
' Next it marks the same site, drivers and vehicles on the standard tabs and calls the standard
' create-reports handler. The other handlers check or clear the quick lists, reload sites, and
' reload the quick lists when the company filter changes.
Imports System.Data.Common

Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form


    Private Sub btnCreateReportsQuick_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateReportsQuick.Click
        ' Validation stops only when both quick lists have nothing checked; either list alone is
        ' enough to continue.
        If lstDriversQuick.CheckedItems.Count = 0 And lstVehiclesQuick.CheckedItems.Count = 0 Then
            MsgBox(Translate("Please chose drivers or vehicles.", ""), MsgBoxStyle.Exclamation)
            lstDriversQuick.Focus()
            Exit Sub
        End If

        ' A site name is required because every checked driver and vehicle is assigned to that
        ' site further down.
        If cmbAssignDriversCompaniesQuick.Text.Length = 0 Then
            MsgBox(Translate("Please enter or chose a site.", ""), MsgBoxStyle.Exclamation)
            cmbAssignDriversCompaniesQuick.Focus()
            Exit Sub
        End If

        'Přenesení nastavení z quick menu do standartního menu
        cmbEvaluatedBy.Text = cmbEvaluatedByQuick.Text
        ' Quick choices are copied into the standard wizard controls before the standard report
        ' path runs at the end of this handler.
        chkImmediateSpeed.Checked = chkImmediateSpeedQuick.Checked
        udImmediateSpeed.Value = udImmediateSpeedQuick.Value
        udImmediateSpeedTime.Value = udImmediateSpeedTimeQuick.Value
        optImmediateSpeedMinutes.Checked = optImmediateSpeedMinutesQuick.Checked
        optImmediateSpeedHours.Checked = optImmediateSpeedHoursQuick.Checked

        tabWizard.SelectedTab = tabReports

        If chkDefaultSettings.Checked Then
            'výběr reports
            For Each reportItem As ListViewItem In lstReports.Items
                ' Driver-based reports are checked only if at least one driver is checked, and the
                ' vehicle exceedance report only if a vehicle is checked. Example: two drivers and
                ' no vehicles checks OUTCASES, BLOBCASES and BLOBTRIPS, leaves VEHICLEEXCEEDANCES
                ' clear, and clears every other report.
                If reportItem.Tag = "OUTCASES" Or reportItem.Tag = "BLOBCASES" Or reportItem.Tag = "BLOBTRIPS" Then
                    reportItem.Checked = lstDriversQuick.CheckedItems.Count > 0
                ElseIf reportItem.Tag = "VEHICLEEXCEEDANCES" Then
                    reportItem.Checked = lstVehiclesQuick.CheckedItems.Count > 0
                Else
                    reportItem.Checked = False
                End If
            Next
            ' The default evaluation period is the last 28 days with the first legislation type.
            optPeriodLastDays.Checked = True
            udPeriodLastDays.Value = 28
            cmbLegislationType.SelectedIndex = 0
            For Each reportItem As ListViewItem In lstInfringements.Items
                ' Exactly these six infringement tags end up checked; every other item is cleared.
                If reportItem.Tag = "UNDERCOUR" Or _
                    reportItem.Tag = "UNDERCOUR1" Or _
                    reportItem.Tag = "OVERDAILY" Or _
                    reportItem.Tag = "OVERWEEK" Or _
                    reportItem.Tag = "NOBREAK" Or _
                    reportItem.Tag = "OVERFOUR" _
                Then
                    reportItem.Checked = True
                Else
                    reportItem.Checked = False
                End If
            Next
            ' The loop below sets Checked on every item again, so the final state depends only on
            ' the text match.
            ListSelectAll(lstEventsFaults)
            For Each reportItem As ListViewItem In lstEventsFaults.Items
                ' This is an exact comparison against each item's displayed Text, so an item whose
                ' text differs in any way stays unchecked.
                If (reportItem.Text = "Continuous driving time" Or reportItem.Text = "Daily driving time" Or reportItem.Text = "Two daily rest periods separated by 3 times the daily rest period" Or reportItem.Text = "At least 4 hours break from driving time (non except.trans.)" Or reportItem.Text = "Rest period while on duty during a 30 hour period") Then
                    reportItem.Checked = True
                Else
                    reportItem.Checked = False
                End If
            Next
        End If

        ' This runs whether or not the default settings are applied: passengers selects driver
        ' type index 1, otherwise index 0.
        If chkPassengers.Checked = True Then
            cmbDriversType.SelectedIndex = 1
        Else
            cmbDriversType.SelectedIndex = 0
        End If

        Dim siteId As Integer = 0

        'ziskani DB idcka site, nebo jeji vytvoreni
        Dim commandCompanySearch As DbCommand = GetCommand("SELECT count(infringementSiteID) FROM Sites where siteName = '" & Replace(cmbAssignDriversCompaniesQuick.Text, "'", "''") & "'", cnDB)
        If commandCompanySearch.ExecuteScalar = 0 Then
            ' Answering No leaves the handler before any database write or cursor change.
            If MsgBox(Replace(Translate("Site {0} is not in the database. Do you want to create a new one?", ""), "{0}", cmbAssignDriversCompaniesQuick.Text), vbQuestion + vbYesNo, cmbAssignDriversCompaniesQuick.Text) = vbNo Then
                Exit Sub
            End If
            ' The new ID is the current maximum plus one. An empty table returns NULL, so siteId
            ' stays 0 and the new site gets ID 1; a maximum of 7 gives 8.
            Dim commandCompany As DbCommand = GetCommand("SELECT max(infringementSiteID) FROM Sites", cnDB)
            Dim readerId As DbDataReader = commandCompany.ExecuteReader
            Do While readerId.Read
                If Not IsDBNull(readerId.Item(0)) Then
                    siteId = readerId.Item(0)
                End If
            Loop
            readerId.Close()

            siteId += 1

            ' No quotes are added around the name here, so accessSafeString must return a complete
            ' SQL literal.
            commandCompany = GetCommand("insert into Sites (infringementSiteID, siteName) Values(" & siteId & ", " & accessSafeString(cmbAssignDriversCompaniesQuick.Text) & ")", cnDB)
            commandCompany.ExecuteNonQuery()
        Else
            ' If several rows share the name, ExecuteScalar returns the ID from the first row.
            commandCompanySearch = GetCommand("SELECT infringementSiteID FROM Sites where siteName = '" & Replace(cmbAssignDriversCompaniesQuick.Text, "'", "''") & "'", cnDB)
            siteId = commandCompanySearch.ExecuteScalar
        End If

        ' The wait cursor stays on until the last line of the handler.
        Cursor = Cursors.WaitCursor

        'Prirazeni ridicu k firme
        For Each driverItem As ListViewItem In lstDriversQuick.CheckedItems
            ' The tag is split on chrTagSeparator, and its first field is the driver ID, converted
            ' to Integer.
            Dim driverArray() As String = Split(driverItem.Tag, chrTagSeparator)
            Dim driverID As Integer = driverArray(0)

            ' Status and site are set in two separate statements for each checked driver.
            Dim commandDriversUpdates As DbCommand = GetCommand("update drivers set driver_statusID = [WorkingOnboard] where driverID = " & driverID, cnDB)
            commandDriversUpdates.ExecuteNonQuery()

            commandDriversUpdates = GetCommand("update drivers set driver_infringementSiteID = " & siteId & " where driverID = " & driverID, cnDB)
            commandDriversUpdates.ExecuteNonQuery()
        Next
        'Prirazeni vozidel k firme
        For Each vehicleItem As ListViewItem In lstVehiclesQuick.CheckedItems
            Dim vehicleArray() As String = Split(vehicleItem.Tag, chrTagSeparator)
            Dim vehicleRegNumber As String = vehicleArray(0)

            ' Vehicles are matched by registration number, the first tag field, with apostrophes
            ' doubled.
            Dim commandVehiclesUpdates As DbCommand = GetCommand("update vehicles set vehicle_statusID = [WorkingOnboard] where registrationNumber = '" & Replace(vehicleRegNumber, "'", "''") & "'", cnDB)
            commandVehiclesUpdates.ExecuteNonQuery()

            commandVehiclesUpdates = GetCommand("update vehicles set vehicle_infringementSiteID = " & siteId & " where registrationNumber = '" & Replace(vehicleRegNumber, "'", "''") & "'", cnDB)
            commandVehiclesUpdates.ExecuteNonQuery()
        Next

        'ziskani CI cisel ridicu a vozidel
        Dim driversIDs As Collection = New Collection
        Dim vehiclesIDs As Collection = New Collection
        For Each driverItem As ListViewItem In lstDriversQuick.CheckedItems
            Dim driverArray() As String = Split(driverItem.Tag, chrTagSeparator)
            driversIDs.Add(driverArray(0))
        Next
        For Each vehicleItem As ListViewItem In lstVehiclesQuick.CheckedItems
            Dim vehicleArray() As String = Split(vehicleItem.Tag, chrTagSeparator)
            vehiclesIDs.Add(vehicleArray(0))
        Next

        tabWizard.SelectedTab = tabSites
        ' FillSites repopulates lstSites; the loop then checks only the item whose Tag equals
        ' siteId.
        FillSites()

        'vybrani firmy
        For Each siteItem As ListViewItem In lstSites.Items
            If siteItem.Tag = siteId Then
                siteItem.Checked = True
            Else
                siteItem.Checked = False
            End If
        Next

        tabWizard.SelectedTab = tabDrivers
        'vybrani ridicu 
        For Each driverItem As ListViewItem In lstDrivers.Items
            Dim driverArray() As String = Split(driverItem.Tag, chrTagSeparator)
            Dim driverID As Integer = driverArray(0)
            ' Only drivers whose ID was checked in the quick list stay checked; all others are
            ' cleared.
            driverItem.Checked = CollectionContains(driversIDs, driverID)
        Next


        tabWizard.SelectedTab = tabVehicles
        'vybrani vozidel 
        For Each vehicleItem As ListViewItem In lstVehicles.Items
            Dim vehicleArray() As String = Split(vehicleItem.Tag, chrTagSeparator)
            Dim vehicleRegNumber As String = vehicleArray(0)
            ' Vehicles are matched by registration number in the same way as drivers.
            vehicleItem.Checked = CollectionContains(vehiclesIDs, vehicleRegNumber)
        Next

        ' The standard report creation handler is called with the same sender and event arguments.
        btnCreateReports_Click(sender, e)

        ' The report window is minimized, and the Slovak controller protocol form is shown only
        ' when ControllerSlovak is set.
        frmReports.WindowState = FormWindowState.Minimized
        If ControllerSlovak Then
            frmProtocolControllerSlovak.Show()
        End If

        Cursor = Cursors.Default
    End Sub

    Private Sub tabQuickEvaluation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabQuickEvaluation.Click

    End Sub

    Private Sub btnQuickEvaluationSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnQuickEvaluationSelectAll.Click
        ' Checks every item in both quick lists.
        ListSelectAll(lstDriversQuick)
        ListSelectAll(lstVehiclesQuick)

    End Sub

    Private Sub btnQuickEvaluationSelectNone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnQuickEvaluationSelectNone.Click
        ' Clears the checks in both quick lists.
        ListSelectNone(lstDriversQuick)
        ListSelectNone(lstVehiclesQuick)

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Cursor = Cursors.WaitCursor
        ' Reloads only the sites list.
        FillSites()
        Cursor = Cursors.Default
    End Sub

    ' Quick
    Private Sub chkImmediateSpeedQuick_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkImmediateSpeedQuick.CheckedChanged
        ' The enabled state of the quick speed controls is handled in ChangeImmediateSpeedQuick.
        ChangeImmediateSpeedQuick()

    End Sub

    Private Sub cmbCompaniesQuick_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCompaniesQuick.SelectedIndexChanged
        ' Both quick lists are reloaded for the chosen company. Index 0 does not copy its text
        ' into the site box; any higher index does.
        FillDrivers()
        FillVehicles()
        If cmbCompaniesQuick.SelectedIndex > 0 Then
            cmbAssignDriversCompaniesQuick.Text = cmbCompaniesQuick.Text
        End If
    End Sub
End Class
