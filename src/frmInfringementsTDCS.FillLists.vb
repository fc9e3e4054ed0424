' Refills the form's driver and vehicle list views from the database whenever the set of checked
' sites changes. FillDrivers and FillVehicles follow the same path: remember the tags of checked
' items, clear the list, turn the checked sites into an IN list, pick a query by whether
' modInfringements.Controller is set, add one row per record, then re-check items whose tags were
' remembered. For controllers each method also rebuilds a second quick list, optionally filtered
' by the company picked in cmbCompaniesQuick. Both read through the shared connection
' modInfringements.cnDB and query nothing unless it is open.
Imports System
Imports System.Windows.Forms

Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    Public Sub FillDrivers()


        ' Tags of drivers checked before the refill, kept because the Clear below drops every
        ' check; they are matched against the new rows at the very end.
        Dim blnHasActivityBefore As New Collection

        Dim objItems As ListViewItem

        For Each item As ListViewItem In lstDrivers.CheckedItems
            'keep a note of checked drivers
            blnHasActivityBefore.Add(item.Tag)
        Next
        lstDrivers.Items.Clear()


        Me.Cursor = Cursors.WaitCursor

        ' strSites holds each checked site tag wrapped in InclusiveQuote for the Driver_Activity
        ' query, while strSites2 holds the bare tags for the Incident query; for sites tagged 3
        ' and 7, strSites2 ends as "3,7".
        Dim strSites As String = ""
        Dim strSites2 As String = ""

        For Each liSites As ListViewItem In lstSites.CheckedItems
            strSites = strSites & modInfringements.InclusiveQuote & liSites.Tag & modInfringements.InclusiveQuote & ","
            strSites2 = strSites2 & liSites.Tag & ","
        Next

        ' Drops the trailing comma; the guard is needed because with no site checked the strings
        ' are empty and Remove at index -1 would throw.
        If lstSites.CheckedItems.Count > 0 Then
            strSites = strSites.Remove(strSites.Length - 1, 1)
            strSites2 = strSites2.Remove(strSites2.Length - 1, 1)
        End If

        Dim cmd As Common.DbCommand
        Dim rd As Common.DbDataReader

        ' With a closed connection nothing is queried and the list stays empty, yet the activity
        ' call and the check restore below still run.
        If cnDB.State = ConnectionState.Open Then
            If Not modInfringements.Controller Then
                If lstSites.CheckedItems.Count > 0 Then
                    'get machine drivers, once each, with their first and last activity at these sites (the First / Last Act. columns)
                    cmd = modInfringements.GetCommand("SELECT Driver.DriverID, Driver.Forename, Driver.Surname, MIN(Driver_Activity.StartTime) AS CardValidFrom, MAX(Driver_Activity.StartTime) AS CardX, Driver.KeyNo" & _
                                    " FROM Driver INNER JOIN Driver_Activity ON Driver.DriverID=Driver_Activity.DriverID" & _
                                    " WHERE Driver_Activity.SiteID IN (" & strSites & ")" & _
                                    " AND ConsideredDriver = " & TrueCharacter & " AND Driver.ProhibitUse = " & FalseCharacter & _
                                    " GROUP BY Driver.DriverID, Driver.Forename, Driver.Surname, Driver.KeyNo" & _
                                    " ORDER BY Driver.Surname,Driver.Forename", modInfringements.cnDB)
                Else
                    'if no sites selected then blank list
                    cmd = modInfringements.GetCommand("SELECT Driver.DriverID, Driver.Forename, Driver.Surname, Driver.StartTime, Driver.KeyNo" & _
                                               " FROM Driver WHERE 1<>1", modInfringements.cnDB)
                End If
            Else
                ' Controllers see drivers with infringements on incidents at the checked sites,
                ' matched by Incident.SiteID against the unquoted list; unlike the other query
                ' this one does not test ConsideredDriver or ProhibitUse, and GROUP BY folds the
                ' rows repeated by the joins back to one per driver.
                If lstSites.CheckedItems.Count = 0 Then
                    ' The condition 1<>1 is never true, so no rows come back; because the loop
                    ' never reads a row, the date columns this query lacks are never asked for.
                    cmd = modInfringements.GetCommand("SELECT DISTINCT Driver.DriverID, Driver.Forename, Driver.Surname, Driver.StartTime, Driver.KeyNo" & _
                                                                " FROM Driver WHERE 1<>1", modInfringements.cnDB)
                Else
                    cmd = modInfringements.GetCommand("SELECT Driver.DriverID, Driver.Forename, Driver.Surname, MIN(Driver_Activity.StartTime) AS CardValidFrom, MAX(Driver_Activity.StartTime) AS CardX, Driver.KeyNo" & _
                                " FROM Driver" & _
                                " INNER JOIN Driver_Activity ON Driver.DriverID=Driver_Activity.DriverID" & _
                                " INNER JOIN Infringements ON Driver.DriverID=Infringements.DriverID" & _
                                " INNER JOIN Incident ON Incident.IncidentID=Infringements.IncidentID" & _
                                " WHERE Incident.SiteID IN (" & strSites2 & ") AND Incident.IncidentID IS NOT NULL" & _
                                " GROUP BY Driver.DriverID, Driver.Forename, Driver.Surname, Driver.KeyNo" & _
                                " ORDER BY Driver.Surname, Driver.Forename", modInfringements.cnDB)
                End If
            End If

            rd = cmd.ExecuteReader
            While rd.Read
                objItems = New ListViewItem(rd.Item("Forename").ToString & " " & rd.Item("Surname").ToString)
                ' The Tag is the bare DriverID, which is what the saved checks are compared with
                ' at the end.
                objItems.Tag = rd.Item("DriverID")
                If lstSites.CheckedItems.Count > 0 Then
                    objItems.SubItems.Add(rd.Item("Keyno").ToString)
                Else
                    objItems.SubItems.Add("")
                End If
                ' A NULL date gives an empty cell; otherwise only the date part is shown, in the
                ' current culture's short date format.
                If Not IsDBNull(rd.Item("CardValidFrom")) Then
                    objItems.SubItems.Add(rd.Item("CardValidFrom").ToShortDateString)
                Else
                    objItems.SubItems.Add("")
                End If
                If Not IsDBNull(rd.Item("CardX")) Then
                    objItems.SubItems.Add(rd.Item("CardX").ToShortDateString)
                Else
                    objItems.SubItems.Add("")
                End If

                ' Four fixed labels, passed through Translate, fill the remaining columns of every
                ' driver row.
                objItems.SubItems.Add(Translate("Previous Infringements", ""))
                objItems.SubItems.Add(Translate("Counseling Notice", ""))
                objItems.SubItems.Add(Translate("Warning Letter", ""))
                objItems.SubItems.Add(Translate("Removed from Duties", ""))
                ' Lets each subitem keep its own colour and font instead of taking the item's
                ' style.
                objItems.UseItemStyleForSubItems = False

                Dim bolAddDriver As Boolean = True

                ' A TDCSMaxDrivers of zero or less means no cap; otherwise rows past the cap are
                ' still read but not added, so with a cap of 50 the 51st row onward is dropped and
                ' which drivers appear follows the surname order of the query.
                If TDCSMaxDrivers > 0 Then
                    If lstDrivers.Items.Count >= TDCSMaxDrivers Then
                        bolAddDriver = False
                    End If
                End If

                If bolAddDriver Then lstDrivers.Items.Add(objItems)

            End While
            rd.Close()

            'Now, if the current user is a controller, add the drivers that work for the same company
            If modInfringements.Controller Then

                ' Checked quick-list tags, saved for the same reason as the main list's.
                Dim blnHasActivityBeforeQuick As New Collection

                For Each item As ListViewItem In lstDriversQuick.CheckedItems
                    'keep a note of checked drivers
                    blnHasActivityBeforeQuick.Add(item.Tag)
                Next
                lstDriversQuick.Items.Clear()

                ' SelectedIndex below 1 covers both no selection (-1) and the first entry (0), and
                ' both list every considered driver; otherwise the company name is matched with
                ' single quotes doubled so a name containing an apostrophe stays inside the SQL
                ' string literal.
                If cmbCompaniesQuick.SelectedIndex < 1 Then
                    cmd = modInfringements.GetCommand("SELECT Driver.DriverID, Driver.Forename, Driver.Surname, Driver.KeyNo FROM Driver WHERE ConsideredDriver = " & TrueCharacter, modInfringements.cnDB)
                Else
                    'Filter by company
                    cmd = modInfringements.GetCommand("SELECT DISTINCT Driver.DriverID, Driver.Forename, Driver.Surname, Driver.KeyNo" & _
                                                      " FROM Driver" & _
                                                      " INNER JOIN Company ON Driver.currentCompanyID = Company.CompanyID" & _
                                                      " WHERE Company.Company = '" & cmbCompaniesQuick.Text.Replace("'", "''") & "' AND ConsideredDriver = " & TrueCharacter, modInfringements.cnDB)
                End If
                rd = cmd.ExecuteReader
                While rd.Read
                    objItems = New ListViewItem(rd.Item("Forename").ToString & " " & rd.Item("Surname").ToString)
                    ' Quick items are tagged "KeyNo : DriverID", so KeyNo 12 and DriverID 40 give
                    ' "12 : 40"; these tags are only compared with the quick list's own saved
                    ' checks, never with the main list.
                    objItems.Tag = rd.Item("Keyno") & " : " & rd.Item("DriverID")

                    'apologies for this:
                    If blnHasActivityBeforeQuick.Count = 0 Then
                        ' When nothing was checked before the refill, every quick item starts
                        ' checked; otherwise items start unchecked and the loop below re-checks
                        ' those whose tag was saved.
                        objItems.Checked = True
                    End If

                    lstDriversQuick.Items.Add(objItems)
                End While
                For Each objItemsQuick As ListViewItem In lstDriversQuick.Items
                    If modInfringements.CollectionContains(blnHasActivityBeforeQuick, objItemsQuick.Tag) Then
                        objItemsQuick.Checked = True
                    End If
                Next
            End If
            ' Closes the reader used last: the quick-list reader for controllers, or the main
            ' reader a second time otherwise.
            rd.Close()

        End If
        Me.Cursor = Cursors.Default

        ' ListDriverHasActivity is called as if lstSites had raised an event, after the cursor is
        ' restored and before the old checks are put back.
        ListDriverHasActivity(lstSites, New EventArgs)

        ' Checks return only for drivers still in the list; a checked driver that no longer
        ' matches the sites, or that fell past the cap, loses its check.
        For Each objItem As ListViewItem In lstDrivers.Items
            If modInfringements.CollectionContains(blnHasActivityBefore, objItem.Tag) Then
                objItem.Checked = True
            End If

        Next

    End Sub


    ''' <summary>
    ''' Same flow as FillDrivers for the vehicle lists, but with no row cap and with the vehicle's
    ''' site carried in each item's tag.
    ''' </summary>
    Public Sub FillVehicles()

        ' Tags of vehicles checked before the refill, matched against the new rows at the end.
        Dim blnHasActivityBefore As New Collection

        Dim objItems As ListViewItem

        For Each item As ListViewItem In lstVehicles.CheckedItems
            'keep a note of checked vehicles
            blnHasActivityBefore.Add(item.Tag)
        Next

        lstVehicles.Items.Clear()

        Me.Cursor = Cursors.WaitCursor

        Dim strSites As String = ""
        Dim strSites2 As String = ""

        For Each liSites As ListViewItem In lstSites.CheckedItems
            strSites = strSites & InclusiveQuote & liSites.Tag & InclusiveQuote & ","
            strSites2 = strSites2 & liSites.Tag & ","
        Next

        ' Same trailing-comma removal as for drivers, guarded so that empty strings are left
        ' alone.
        If lstSites.CheckedItems.Count > 0 Then
            strSites = strSites.Remove(strSites.Length - 1, 1)
            strSites2 = strSites2.Remove(strSites2.Length - 1, 1)
        End If

        Dim cmd As Common.DbCommand
        Dim rd As Common.DbDataReader

        If cnDB.State = ConnectionState.Open Then
            If Not modInfringements.Controller Then
                If lstSites.CheckedItems.Count > 0 Then
                    ' Once each, with the first and last activity and the site it was at (the highest ID if several)
                    cmd = modInfringements.GetCommand("SELECT Vehicle.VehicleID, Vehicle.RegNumber AS Vehicle, MIN(Vehicle_Activity.StartTime) AS CardValidFrom, MAX(Vehicle_Activity.StartTime) AS CardX, MAX(Vehicle_Activity.CurrentSiteID) AS CurrentSiteID, Vehicle.KeyNo" & _
                            " FROM Vehicle" & _
                            " INNER JOIN Vehicle_Activity ON Vehicle.VehicleID=Vehicle_Activity.VehicleID" & _
                            " WHERE Vehicle_Activity.SiteID IN (" & strSites & ")" & _
                            " AND ConsideredCar = " & TrueCharacter & _
                            " GROUP BY Vehicle.VehicleID, Vehicle.RegNumber, Vehicle.KeyNo" & _
                            " ORDER BY Vehicle.RegNumber", modInfringements.cnDB)
                Else
                    ' If no sites are selected, display no results in vehicle list.
                    cmd = modInfringements.GetCommand("SELECT Vehicle.VehicleID, Vehicle.RegNumber AS Vehicle" & _
                                " FROM Vehicle WHERE 1<>1", modInfringements.cnDB)
                End If
            Else
                ' Controllers see vehicles linked through Vehicle_Activity.CurrentIncidentID to
                ' incidents with infringements at the checked sites; unlike the non-controller
                ' query, ConsideredCar is not tested.
                If lstSites.CheckedItems.Count = 0 Then
                    cmd = modInfringements.GetCommand("SELECT Vehicle.VehicleID, Vehicle.RegNumber AS Vehicle, Vehicle.StartTime, Vehicle.KeyNo" & _
                                " FROM Vehicle WHERE 1<>1", modInfringements.cnDB)
                Else
                    cmd = modInfringements.GetCommand("SELECT Vehicle.VehicleID, Vehicle.RegNumber AS Vehicle, MIN(Vehicle_Activity.StartTime) AS CardValidFrom, MAX(Vehicle_Activity.StartTime) AS CardX, MAX(Vehicle_Activity.CurrentSiteID) AS CurrentSiteID, Vehicle.KeyNo" & _
                                                      " FROM Vehicle" & _
                                                      " INNER JOIN Vehicle_Activity ON Vehicle.VehicleID=Vehicle_Activity.VehicleID" & _
                                                      " INNER JOIN Incident ON Vehicle_Activity.CurrentIncidentID=Incident.IncidentID" & _
                                                      " INNER JOIN Infringements ON Incident.IncidentID=Infringements.IncidentID" & _
                                                      " WHERE Incident.SiteID IN (" & strSites2 & ") AND Incident.IncidentID IS NOT NULL" & _
                                                      " GROUP BY Vehicle.VehicleID, Vehicle.RegNumber, Vehicle.KeyNo" & _
                                                      " Order BY Vehicle.RegNumber", modInfringements.cnDB)
                End If
            End If

            rd = cmd.ExecuteReader
            While rd.Read
                objItems = New ListViewItem(rd.Item("Vehicle").ToString)
                ' The tag joins VehicleID and the highest CurrentSiteID, for example "8 : 3", so a
                ' vehicle whose highest site changes between refills no longer matches its saved
                ' tag and is not re-checked.
                objItems.Tag = rd.Item("VehicleID") & " : " & rd.Item("CurrentSiteID")
                If lstSites.CheckedItems.Count > 0 Then
                    objItems.SubItems.Add(rd.Item("Keyno").ToString)
                Else
                    objItems.SubItems.Add("")
                End If
                If Not IsDBNull(rd.Item("CardValidFrom")) Then
                    objItems.SubItems.Add(rd.Item("CardValidFrom").ToShortDateString)
                Else
                    objItems.SubItems.Add("")
                End If
                If Not IsDBNull(rd.Item("CardX")) Then
                    objItems.SubItems.Add(rd.Item("CardX").ToShortDateString)
                Else
                    objItems.SubItems.Add("")
                End If

                ' Two empty subitems follow the dates, where driver rows get four translated
                ' labels.
                objItems.SubItems.Add("")
                objItems.SubItems.Add("")

                objItems.UseItemStyleForSubItems = False

                lstVehicles.Items.Add(objItems)

            End While
            rd.Close()

            'Now, if the current user is a controller, add the vehicles that belong to the same company
            If modInfringements.Controller Then

                Dim blnHasActivityBeforeQuick As New Collection

                For Each item As ListViewItem In lstVehiclesQuick.CheckedItems
                    'keep a note of checked vehicles
                    blnHasActivityBeforeQuick.Add(item.Tag)
                Next
                lstVehiclesQuick.Items.Clear()
                ' With no company chosen every vehicle is listed, with no ConsideredCar test;
                ' otherwise only vehicles whose CompanyID matches the named company, quotes
                ' doubled as for drivers.
                If cmbCompaniesQuick.SelectedIndex < 1 Then
                    cmd = modInfringements.GetCommand("SELECT Vehicle.VehicleID, Vehicle.RegNumber, Vehicle.KeyNo FROM Vehicle", modInfringements.cnDB)
                Else
                    'Filter by company
                    cmd = modInfringements.GetCommand("SELECT DISTINCT Vehicle.VehicleID, Vehicle.RegNumber, Vehicle.KeyNo" & _
                                                              " FROM Vehicle" & _
                                                              " INNER JOIN Company ON Vehicle.CompanyID = Company.CompanyID" & _
                                                              " WHERE Company.Company = '" & cmbCompaniesQuick.Text.Replace("'", "''") & "'", modInfringements.cnDB)

                End If

                rd = cmd.ExecuteReader
                While rd.Read
                    objItems = New ListViewItem(rd.Item("RegNumber").ToString)
                    ' Tagged "KeyNo : VehicleID", a different layout from the main list's
                    ' "VehicleID : CurrentSiteID" tag.
                    objItems.Tag = rd.Item("KeyNo") & " : " & rd.Item("VehicleID")

                    'apologies for this:
                    If blnHasActivityBeforeQuick.Count = 0 Then
                        ' As for drivers, an empty saved set means every quick vehicle starts
                        ' checked.
                        objItems.Checked = True
                    End If

                    lstVehiclesQuick.Items.Add(objItems)

                End While

                For Each objItemsQuick As ListViewItem In lstVehiclesQuick.Items
                    If modInfringements.CollectionContains(blnHasActivityBeforeQuick, objItemsQuick.Tag) Then
                        objItemsQuick.Checked = True
                    End If
                Next
            End If
            rd.Close()

        End If

        Me.Cursor = Cursors.Default

        ' ListVehicleHasActivity runs with lstSites as sender before earlier checks are restored.
        ListVehicleHasActivity(lstSites, New EventArgs)

        ' Only vehicles whose full tag, site part included, was saved get their check back.
        For Each objItem As ListViewItem In lstVehicles.Items
            If modInfringements.CollectionContains(blnHasActivityBefore, objItem.Tag) Then
                objItem.Checked = True
            End If
        Next

    End Sub

    ''' <summary>
    ''' Each check or uncheck of a site rebuilds both lists, drivers first; while blnFilledData is
    ''' False the handler returns at once and no query runs.
    ''' </summary>
    Private Sub lstSites_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstSites.ItemChecked
        If Not blnFilledData Then Exit Sub
        FillDrivers()
        FillVehicles()
    End Sub

End Class
