' Reacts to a new choice in the driver list by rebuilding every per-driver view of the evaluation
' form. The selected item's tag locates the driver in Sites, and the result is stored in
' SelectedDriver before udShift_ValueChanged and tabSpeedChart_Enter are invoked. Shift totals,
' the combined activity list, the kilometre check and the free-day list are then refilled, and
' some of them are skipped depending on DataSource. Tabs whose data reveals problems get
' ImageIndex 0 as a warning icon. All refilled lists are wrapped in BeginUpdate/EndUpdate with a
' wait cursor.
#Region " Option Statements "

Option Explicit On 

#End Region

#Region " Imports "

Imports Microsoft.Win32

#End Region

Partial Public Class frmEvaluationDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The item tag is split on TAG_SEPARATOR into a site index and a driver index, so it must
    ''' carry at least two numeric parts for Sites.Item(...).Drivers(...) to resolve.
    ''' </summary>
    Private Sub lstDrivers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDrivers.SelectedIndexChanged

        ' Destroy graph
        udChart.Minimum = 0
        ' The chart selector and its label are reset before the early exits, so with no selection
        ' the chart range is empty and the label shows only the generic caption.
        udChart.Maximum = 0
        lblChart.Text = Translate(LANG_CHARTS)

        ' Driver selected?
        If GetSelectedListIndex(lstDrivers) = -1 Then Exit Sub

        ' Split
        Dim tmp() As String = Split(CType(lstDrivers.Items(GetSelectedListIndex(lstDrivers)).Tag, String), TAG_SEPARATOR)

        ' Data is present?
        If (tmp.Length <= 0) Then Exit Sub

        ' Update list
        Me.Cursor = Cursors.WaitCursor

        ' Each BeginUpdate here is paired with an EndUpdate at the end of the method, and both
        ' early exits happen before this point, so no list is left with drawing suspended on those
        ' paths.
        lstActivities.BeginUpdate()
        lstShiftsTotal.BeginUpdate()
        lstActivities.BeginUpdate()
        lstKmCheck.BeginUpdate()
        lstFreeDays.BeginUpdate()

        ' Get selected driver
        SelectedDriver = Sites.Item(CInt(tmp(0))).Drivers(CInt(tmp(1)))

        ' Set up control
        If (SelectedDriver.Shifts.Count > 0) Then udShift.Minimum = 1 Else udShift.Minimum = 0
        ' With shifts the range is 1..Count, otherwise 0..0; for example five shifts give 1..5,
        ' and Value then starts at 1, the first shift.
        udShift.Maximum = SelectedDriver.Shifts.Count
        udShift.Value = udShift.Minimum

        ' Show total
        lblShift.Text = Translate(LANG_EVAL_SHIFT) & COLON_SPACED & CStr(SelectedDriver.Shifts.Count)

        ' Refresh data
        udShift_ValueChanged(sender, e)

        ' Fill shift total and week overview
        If (DataSource = DataSourceType.TISOffice) Or (DataSource = DataSourceType.TDCS) Then
            ' The shift summary table is only built for the TISOffice and TDCS sources; for other
            ' sources it keeps its old rows.
            lstShiftsTotal.Items.Clear()

            With SelectedDriver

                Dim strDriverState As String = ""

                ' Rows follow the 1-based shift collection, and Tag holds the shift number so the
                ' summary row can be told apart by its Tag of 0.
                For i As Integer = 1 To .Shifts.Count
                    ' Put data into list
                    Dim objItem As New ListViewItem(CType(i, String))
                    objItem.Tag = i
                    objItem.SubItems.Add(.Shifts.Item(i).Date)

                    objItem.SubItems.Add(GetTimeString(.Shifts.Item(i).BeginTime))
                    objItem.SubItems.Add(GetTimeString(.Shifts.Item(i).EndTime))

                    objItem.SubItems.Add(GetTimeString(.Shifts.Item(i).TotalDuration))
                    objItem.SubItems.Add(GetTimeString(.Shifts.Item(i).TotalDurationDay))
                    objItem.SubItems.Add(GetTimeString(.Shifts.Item(i).TotalDurationNight))
                    objItem.SubItems.Add(GetTimeString(.Shifts.Item(i).TotalWorktime))

                    ' The OK column is translated from the shift's IsOK flag.
                    objItem.SubItems.Add(IIf(.Shifts.Item(i).IsOK, Translate("OK"), Translate("NOK")))

                    objItem.SubItems.Add(GetTimeString(.Shifts.Item(i).ActivityTotalDuration(Activity.ActivityType.Rest)))
                    objItem.SubItems.Add(GetTimeString(.Shifts.Item(i).ActivityTotalDuration(Activity.ActivityType.Passive)))
                    objItem.SubItems.Add(GetTimeString(.Shifts.Item(i).ActivityTotalDuration(Activity.ActivityType.Active)))
                    objItem.SubItems.Add(GetTimeString(.Shifts.Item(i).ActivityTotalDuration(Activity.ActivityType.Driving)))

                    ' Each activity of the shift appends its DriverStateStart, DASH, its formatted
                    ' duration and SPACE, so the string keeps a trailing separator.
                    strDriverState = ""
                    For ii As Integer = 1 To .Shifts.Item(i).Activities.Count
                        strDriverState = strDriverState & .Shifts.Item(i).Activity(ii).DriverStateStart & DASH & GetTimeString(.Shifts.Item(i).Activity(ii).Duration) & SPACE
                    Next

                    objItem.SubItems.Add(strDriverState)

                    lstShiftsTotal.Items.Add(objItem)
                Next

                ' The summary row is added only when there is at least one shift. Date, begin, end
                ' and OK columns stay blank to keep the columns aligned. Totals for durations use
                ' ActivityType.Unknown as a neutral argument, while the activity columns pass each
                ' type. The last column holds the infringement count instead of a state string.
                If (.Shifts.Count > 0) Then
                    Dim objItem As New ListViewItem(Translate(LANG_TOTAL))
                    objItem.Tag = 0
                    objItem.SubItems.Add("")
                    objItem.SubItems.Add("")
                    objItem.SubItems.Add("")

                    objItem.SubItems.Add(GetTimeString(.ShiftsTotal(Driver.ShiftsTotalType.Duration, Activity.ActivityType.Unknown)))
                    objItem.SubItems.Add(GetTimeString(.ShiftsTotal(Driver.ShiftsTotalType.DurationDay, Activity.ActivityType.Unknown)))
                    objItem.SubItems.Add(GetTimeString(.ShiftsTotal(Driver.ShiftsTotalType.DurationNight, Activity.ActivityType.Unknown)))
                    objItem.SubItems.Add(GetTimeString(.ShiftsTotal(Driver.ShiftsTotalType.Worktime, Activity.ActivityType.Unknown)))

                    objItem.SubItems.Add("")

                    objItem.SubItems.Add(GetTimeString(.ShiftsTotal(Driver.ShiftsTotalType.ActivitiesDuration, Activity.ActivityType.Rest)))
                    objItem.SubItems.Add(GetTimeString(.ShiftsTotal(Driver.ShiftsTotalType.ActivitiesDuration, Activity.ActivityType.Passive)))
                    objItem.SubItems.Add(GetTimeString(.ShiftsTotal(Driver.ShiftsTotalType.ActivitiesDuration, Activity.ActivityType.Active)))
                    objItem.SubItems.Add(GetTimeString(.ShiftsTotal(Driver.ShiftsTotalType.ActivitiesDuration, Activity.ActivityType.Driving)))

                    objItem.SubItems.Add(CType(.Infringements.Count, String))

                    ' Bold text on a light gray background marks the summary row in both the shift
                    ' and kilometre lists.
                    objItem.Font = New Font(objItem.Font, FontStyle.Bold)
                    objItem.BackColor = Color.LightGray

                    lstShiftsTotal.Items.Add(objItem)
                End If

            End With
        End If

        ' Load activity data (for all activities, that is put into one ListView)
        lstActivitiesAll.Items.Clear()

        ' The combined activity list is filled for every data source, unlike the other tables.
        With SelectedDriver
            For i As Integer = 1 To .Activities.Count
                Dim objItem As New ListViewItem(CType(i, String))
                objItem.Tag = i
                objItem.SubItems.Add(.Activities.Item(i).StateStart)
                objItem.SubItems.Add(.Activities.Item(i).StateEnd)
                objItem.SubItems.Add(GetTimeString(.Activities.Item(i).BeginTime))
                objItem.SubItems.Add(GetTimeString(.Activities.Item(i).EndTime))
                objItem.SubItems.Add(GetTimeString(.Activities.Item(i).TotalDuration))

                ' A distance of zero or less leaves the column blank.
                If (.Activities.Item(i).Distance > 0) Then
                    objItem.SubItems.Add(.Activities.Item(i).Distance)
                Else
                    objItem.SubItems.Add("")
                End If

                Dim strDriverStates As String = ""

                ' Journeys are joined the same way as shift activities: state, DASH, duration,
                ' SPACE.
                For ii As Integer = 1 To .Activities.Item(i).Journeys.Count
                    strDriverStates = strDriverStates & .Activities.Item(i).Journeys(ii).DriverStateStart & DASH & GetTimeString(.Activities.Item(i).Journeys(ii).Duration()) & SPACE
                Next

                objItem.SubItems.Add(strDriverStates)

                ' The kilometre column is only added when kilometre entries exist, so such rows
                ' have one subitem fewer. Each entry pairs kilometre ii's Distance with the
                ' duration of journey ii at the same position.
                If (.Activities.Item(i).Kilometers.Count > 0) Then
                    Dim strDistance As String = ""
                    For ii As Integer = 1 To .Activities.Item(i).Kilometers.Count
                        strDistance = strDistance & .Activities.Item(i).Kilometers(ii).Distance & DASH & GetTimeString(.Activities.Item(i).Journeys(ii).Duration()) & SPACE
                    Next
                    objItem.SubItems.Add(strDistance)
                End If

                ' The row background comes from the activity type, converted from Typ to
                ' ActivityType.
                objItem.BackColor = Activity.ActivityColor(CType(.Activities.Item(i).Typ, Activity.ActivityType))
                lstActivitiesAll.Items.Add(objItem)
            Next
        End With

        ' Fill kilometer check
        If (DataSource = DataSourceType.TISOffice) Then

            ' The kilometre check runs only for TISOffice. The tab icon is cleared here and set to
            ' 0 as soon as any mismatch is found.
            lstKmCheck.Items.Clear()
            tabKmCheck.ImageIndex = -1
            ' intKmCheckOk counts hits of the comparison with the next chart, and intKmDiff sums
            ' the differences found against the previous chart.
            Dim intKmCheckOk As Integer = 0
            Dim intKmDiff As Integer = 0

            With SelectedDriver

                Dim strArchieving As String

                For i As Integer = 1 To .Charts.Count
                    Dim objItem As New ListViewItem(CType(i, String))
                    objItem.Tag = i
                    objItem.SubItems.Add(.Charts.Item(i).Date)
                    objItem.SubItems.Add(GetTimeString(.Charts.Item(i).FromTime))
                    objItem.SubItems.Add(GetTimeString(.Charts.Item(i).ToTime))
                    objItem.SubItems.Add(.Charts.Item(i).Vehicle)
                    objItem.SubItems.Add(.Charts.Item(i).KmStart)
                    objItem.SubItems.Add(.Charts.Item(i).KmEnd)

                    strArchieving = DASH

                    ' In subitem numbering, 0 is the row number, 5 is KmStart, 6 is KmEnd and 7 is
                    ' the difference column added below. The next chart is only compared when it
                    ' belongs to the same vehicle.
                    If (i < .Charts.Count) Then
                        If (.Charts.Item(i).Vehicle = .Charts.Item(i + 1).Vehicle) Then
                            If (.Charts.Item(i).KmStart < .Charts.Item(i + 1).KmEnd) Then
                                objItem.SubItems(6).ForeColor = Color.Red
                                tabKmCheck.ImageIndex = 0
                                intKmCheckOk += 1
                            End If
                        End If
                    End If

                    ' Against the previous chart of the same vehicle, a KmEnd above that chart's
                    ' KmStart is flagged. For example, a KmEnd of 1050 against 1000 shows 50 and
                    ' adds 50 to intKmDiff. The IsNumeric guard skips charts with non-numeric
                    ' readings.
                    If (i > 1) Then
                        If (.Charts.Item(i).Vehicle = .Charts.Item(i - 1).Vehicle) Then
                            If (IsNumeric(.Charts.Item(i).KmEnd) And IsNumeric(.Charts.Item(i - 1).KmStart)) Then
                                If (.Charts.Item(i).KmEnd > .Charts.Item(i - 1).KmStart) Then
                                    objItem.SubItems(5).ForeColor = Color.Red
                                    tabKmCheck.ImageIndex = 0
                                    strArchieving = CStr(.Charts.Item(i).KmEnd - .Charts.Item(i - 1).KmStart)
                                    intKmDiff += (.Charts.Item(i).KmEnd - .Charts.Item(i - 1).KmStart)
                                End If
                            End If
                        End If
                    End If

                    ' Column 7 holds DASH unless the backward comparison found a difference.
                    objItem.SubItems.Add(strArchieving)

                    If (strArchieving <> DASH) Then objItem.SubItems(7).ForeColor = Color.Red

                    ' Without this, the item's own style would override the per-subitem red
                    ' ForeColor set above.
                    objItem.UseItemStyleForSubItems = False
                    lstKmCheck.Items.Add(objItem)
                Next

                ' Add data about violations
                If (intKmCheckOk > 0) Then
                    Dim objItem As New ListViewItem(Translate(LANG_TOTAL))
                    objItem.SubItems.Add(Translate(LANG_EVAL_INFRINGEMENTS) & COLON_SPACED & CType(intKmCheckOk, String))
                    objItem.SubItems.Add("")
                    objItem.SubItems.Add("")
                    objItem.SubItems.Add("")
                    objItem.SubItems.Add("")
                    objItem.SubItems.Add("")
                    objItem.SubItems.Add(CType(intKmDiff, String))

                    objItem.Font = New Font(objItem.Font, FontStyle.Bold)
                    objItem.BackColor = Color.LightGray

                    lstKmCheck.Items.Add(objItem)
                End If

            End With
        End If

        ' Fill free days
        If (DataSource = DataSourceType.TISOffice) Or (DataSource = DataSourceType.TDCS) Then
            ' The free-day list is built for the same sources as the shift table, and its tab icon
            ' is reset before checking.
            lstFreeDays.Items.Clear()
            tabFreeDays.ImageIndex = -1
            Dim intFreeDaysOK As Integer = 0

            With SelectedDriver

                ' The round trip through ToShortDateString drops the time of day. The loop
                ' therefore walks from midnight of CheckTo backwards one day at a time while the
                ' date is not before CheckFrom. For example, CheckTo at day 10 15:00 and CheckFrom
                ' at day 8 00:00 give rows for days 10, 9 and 8, newest first.
                Dim objActDate As Date = CType(.CheckTo.ToShortDateString, Date)
                Dim intIndex As Integer = 1

                While (objActDate >= .CheckFrom)

                    Dim objItem As New ListViewItem(CType(intIndex, String))
                    objItem.Tag = intIndex
                    objItem.SubItems.Add(CType(objActDate, String))
                    objItem.SubItems.Add(Format(objActDate, "dddd").ToUpper)

                    ' Days with activity show the first and last activity time and their
                    ' difference. Only weekdays without activity are turned red and counted;
                    ' weekends without activity are never flagged.
                    If .HaveActivityDate(objActDate) Then
                        objItem.SubItems.Add(GetTimeString(.FirstActivityTimeDate(objActDate)))
                        objItem.SubItems.Add(GetTimeString(.LastActivityTimeDate(objActDate)))
                        objItem.SubItems.Add(GetTimeString(.LastActivityTimeDate(objActDate) - .FirstActivityTimeDate(objActDate)))

                    Else
                        If (objActDate.DayOfWeek <> DayOfWeek.Saturday) And (objActDate.DayOfWeek <> DayOfWeek.Sunday) Then
                            objItem.ForeColor = Color.Red
                            tabFreeDays.ImageIndex = 0
                            intFreeDaysOK = intFreeDaysOK + 1
                        End If
                    End If

                    lstFreeDays.Items.Add(objItem)

                    objActDate = objActDate.AddDays(-1)
                    intIndex = intIndex + 1
                End While

                ' Add data about violations
                If (intFreeDaysOK > 0) Then
                    Dim objItem As New ListViewItem(Translate(LANG_TOTAL))
                    objItem.SubItems.Add(Translate(LANG_EVAL_INFRINGEMENTS) & COLON_SPACED & CType(intFreeDaysOK, String))
                    objItem.Font = New Font(objItem.Font, FontStyle.Bold)
                    objItem.BackColor = Color.LightGray
                    lstFreeDays.Items.Add(objItem)
                End If

            End With

            ' Over speeds chart
            If (SelectedDriver.OverSpeeds.Count > 0) Then
                ' The speed chart tab gets the warning icon whenever the driver has any over-speed
                ' records.
                tabSpeedChart.ImageIndex = 0
            Else
                tabSpeedChart.ImageIndex = -1
            End If
        End If

        ' While this tab stays selected, switching driver does not enter it again, so its handler
        ' is called directly to redraw for the new driver.
        If (tabActivitiesShifts.SelectedTab Is tabSpeedChart) Then _
            tabSpeedChart_Enter(sender, e)

        ' End of updating list
        lstActivities.EndUpdate()
        ' These EndUpdate calls pair with the BeginUpdate calls above, so the lists are redrawn
        ' only once each after filling.
        lstShiftsTotal.EndUpdate()
        lstActivities.EndUpdate()
        lstKmCheck.EndUpdate()
        lstFreeDays.EndUpdate()

        Me.Cursor = Cursors.Default

    End Sub

End Class
