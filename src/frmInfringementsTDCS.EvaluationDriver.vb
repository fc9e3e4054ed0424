' Fills the evaluation tabs for the driver chosen in lstDriversEvaluation: a per-shift table with
' a totals row, the full activity list, a kilometre check between consecutive charts, a day-by-day
' free-days check and a flag on the speed-chart tab. The selection's Tag is resolved into
' SelectedDriver first, and everything afterwards, including the shift spinner's own handler,
' reads that shared field. While the lists fill, the driver list and status timer are switched
' off, a status-strip progress bar advances per row and Application.DoEvents keeps the window
' painting. On a tab, ImageIndex 0 marks a found problem and -1 clears the mark.
Partial Public Class frmInfringementsTDCS
  Inherits System.Windows.Forms.Form

#Region " Evaluation "

  ''' <summary>
  ''' Also fires when the selection is cleared, which is why the chart spinner and label are reset
  ''' before the selection test.
  ''' </summary>
  Private Sub lstDriversEvaluation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDriversEvaluation.SelectedIndexChanged
    ' changing drivers during evaluation

    udChart.Minimum = 0 : udChart.Maximum = 0 : lblChart.Text = Translate("-", "")

    ' With nothing selected, only that chart reset takes effect and every list keeps its previous
    ' contents.
    If GetSelectedListIndex(lstDriversEvaluation) = -1 Then Exit Sub
    ' The item Tag holds the site index and the driver index joined by "|", and is read back as
    ' Sites(index).Drivers(index).
    Dim arrIds() As String = Split(lstDriversEvaluation.Items(GetSelectedListIndex(lstDriversEvaluation)).Tag, "|")
    If arrIds.Length > 0 Then

      ' Disabling the list stops another selection change from re-entering this handler while
      ' DoEvents pumps messages below; the list and the status timer are re-enabled at the end.
      Me.tmrStatus.Enabled = False
      Me.lstDriversEvaluation.Enabled = False
      Me.ToolStripStatusLabel1.Visible = True
      Me.ToolStripProgressBar1.Visible = True
      Me.Cursor = Cursors.WaitCursor

      ' Repainting stays suspended until the matching EndUpdate calls near the end, so the
      ' BeginUpdate and EndUpdate calls must stay paired.
      Me.lstActivities.BeginUpdate()
      Me.lstShiftsTotal.BeginUpdate()
      Me.lstActivities.BeginUpdate()
      Me.lstKmCheck.BeginUpdate()
      Me.lstFreeDays.BeginUpdate()

      ' refresh pointer

      Me.SelectedDriver = Sites(CInt(arrIds(0))).Drivers(CInt(arrIds(1)))

      ' The shift spinner is 1-based like the Shifts collection; with 5 shifts it runs 1 to 5 and
      ' starts at 1, and with none both limits are 0.
      If Me.SelectedDriver.Shifts.Count > 0 Then
        udShift.Minimum = 1
      Else
        udShift.Minimum = 0
      End If
      udShift.Maximum = Me.SelectedDriver.Shifts.Count
      udShift.Value = udShift.Minimum
      lblShift.Text = Translate("-", "") & "/" & Me.SelectedDriver.Shifts.Count
      ' Called directly so the single-shift view follows the new driver; it depends on
      ' SelectedDriver having been set just above.
      udShift_ValueChanged(sender, e)

      Dim m As Integer, n As Integer, k As Integer
      Dim oDriver As Driver, oItem As ListViewItem
      Dim sGrpc As String, sInfr As String, i As Integer, j As Integer

      Me.ToolStripStatusLabel1.Text = Translate("Getting shifts", "")
      Me.ToolStripProgressBar1.Maximum = Me.SelectedDriver.Shifts.Count
      Me.ToolStripProgressBar1.Value = 0
      Application.DoEvents()

      ' For any other data source, lstShiftsTotal is not cleared and keeps the rows of the
      ' previous driver.
      If DataSource = DataSourceType.TISOffice Or DataSource = DataSourceType.TDCS Then

        ' work shifts
        Me.lstShiftsTotal.Items.Clear()
        oDriver = Me.SelectedDriver
        sGrpc = ""

        ' Shifts and their infringements are indexed from 1, and the row number doubles as the
        ' Tag, so a row leads back to Shifts(Tag).
        For i = 1 To oDriver.Shifts.Count

          Me.ToolStripProgressBar1.Value += 1
          Application.DoEvents()

          oItem = New ListViewItem(i)
          oItem.Tag = i

          oItem.SubItems.Add(oDriver.Shifts(i).TimeDate)
          oItem.SubItems.Add(GetTimeString(oDriver.Shifts(i).Duration))
          oItem.SubItems.Add(GetTimeString(oDriver.Shifts(i).DurationDay))
          oItem.SubItems.Add(GetTimeString(oDriver.Shifts(i).DurationNight))
          oItem.SubItems.Add(GetTimeString(oDriver.Shifts(i).Worktime))
          oItem.SubItems.Add(GetTimeString(oDriver.Shifts(i).IdleTime))
          oItem.SubItems.Add(GetTimeString(oDriver.Shifts(i).Distance))
          oItem.SubItems.Add(IIf(oDriver.Shifts(i).EvaluatedNext, Translate("yes", ""), Translate("no", "")))

          oItem.SubItems.Add(GetTimeString(oDriver.Shifts(i).ActivitiesDuration(Activity.ActivityType.Rest)))
          oItem.SubItems.Add(GetTimeString(oDriver.Shifts(i).ActivitiesDuration(Activity.ActivityType.Passive)))
          oItem.SubItems.Add(GetTimeString(oDriver.Shifts(i).ActivitiesDuration(Activity.ActivityType.Active)))
          oItem.SubItems.Add(GetTimeString(oDriver.Shifts(i).ActivitiesDuration(Activity.ActivityType.Driving)))

          ' Reset for each shift; the column holds one line per infringement, its group then its
          ' duration, and stays empty when the shift has none.
          sGrpc = ""
          For j = 1 To oDriver.Shifts(i).Infringements.Count
            sGrpc = sGrpc & (oDriver.Shifts(i).Infringements(j).Group & " " & GetTimeString(oDriver.Shifts(i).Infringements(j).Duration) & vbNewLine)
          Next j
          oItem.SubItems.Add(sGrpc)

          Me.lstShiftsTotal.Items.Add(oItem)

        Next i

        ' Added only when at least one shift exists; Tag 0 sets it apart from shift rows, which
        ' start at 1. Blank cells keep it aligned under the date, idle time, distance and
        ' evaluated-next columns, and its last cell shows the driver's infringement count instead
        ' of a list.
        If oDriver.Shifts.Count > 0 Then

          oItem = New ListViewItem(Translate("Totals", ""))
          oItem.Tag = 0
          oItem.SubItems.Add("")
          oItem.SubItems.Add(GetTimeString(oDriver.ShiftsTotal(Driver.ShiftsTotalType.Duration, Activity.ActivityType.Unknown)))
          oItem.SubItems.Add(GetTimeString(oDriver.ShiftsTotal(Driver.ShiftsTotalType.DurationDay, Activity.ActivityType.Unknown)))
          oItem.SubItems.Add(GetTimeString(oDriver.ShiftsTotal(Driver.ShiftsTotalType.DurationNight, Activity.ActivityType.Unknown)))
          oItem.SubItems.Add(GetTimeString(oDriver.ShiftsTotal(Driver.ShiftsTotalType.Worktime, Activity.ActivityType.Unknown)))
          oItem.SubItems.Add("")
          oItem.SubItems.Add("")
          oItem.SubItems.Add("")
          oItem.SubItems.Add(GetTimeString(oDriver.ShiftsTotal(Driver.ShiftsTotalType.ActivitiesDuration, Activity.ActivityType.Rest)))
          oItem.SubItems.Add(GetTimeString(oDriver.ShiftsTotal(Driver.ShiftsTotalType.ActivitiesDuration, Activity.ActivityType.Passive)))
          oItem.SubItems.Add(GetTimeString(oDriver.ShiftsTotal(Driver.ShiftsTotalType.ActivitiesDuration, Activity.ActivityType.Active)))
          oItem.SubItems.Add(GetTimeString(oDriver.ShiftsTotal(Driver.ShiftsTotalType.ActivitiesDuration, Activity.ActivityType.Driving)))
          oItem.SubItems.Add(oDriver.Infringements.Count)
          oItem.Font = New Font(oItem.Font, FontStyle.Bold)
          oItem.BackColor = Color.LightGray
          Me.lstShiftsTotal.Items.Add(oItem)

        End If

        oDriver = Nothing

      End If

      ' all activities

      Me.ToolStripStatusLabel1.Text = Translate("Getting activities", "")
      ' The activity pass runs for every data source, unlike the shift and check sections.
      Me.ToolStripProgressBar1.Maximum = Me.SelectedDriver.Activities.Count
      Me.ToolStripProgressBar1.Value = 0
      Application.DoEvents()

      Me.lstActivitiesAll.Items.Clear()
      With Me.SelectedDriver
        For m = 1 To .Activities.Count

          Me.ToolStripProgressBar1.Value += 1
          Application.DoEvents()

          oItem = New ListViewItem(m)
          oItem.Tag = m

          oItem.SubItems.Add(.Activities(m).TimeFrom)
          oItem.SubItems.Add(.Activities(m).TimeTo)

          oItem.SubItems.Add(GetTimeString(.Activities(m).Duration))

          oItem.SubItems.Add(GetTimeString(.Activities(m).DurationDay))
          oItem.SubItems.Add(GetTimeString(.Activities(m).DurationNight))

          ' The first-night value is shown only when part of the activity falls at night;
          ' otherwise the cell is left blank.
          If .Activities(m).DurationNight > 0 Then
            oItem.SubItems.Add(.Activities(m).DurationNightFirst)
          Else
            oItem.SubItems.Add("")
          End If

          sGrpc = ""
          For n = 1 To .Activities(m).Infringements.Count
            sGrpc = sGrpc & (.Activities(m).Infringements(n).Group & " " & GetTimeString(.Activities(m).Infringements(n).Duration) & vbNewLine)
          Next n
          oItem.SubItems.Add(sGrpc)

          ' When infringements exist, a second cell repeating the same group and duration text is
          ' added, so these rows carry one more subitem than rows without infringements.
          If .Activities(m).Infringements.Count > 0 Then
            sInfr = ""
            For k = 1 To .Activities(m).Infringements.Count
              sInfr = sInfr & (.Activities(m).Infringements(k).Group & " " & GetTimeString(.Activities(m).Infringements(k).Duration) & vbNewLine)
            Next k
            oItem.SubItems.Add(sInfr)
          End If

          ' Each row is tinted by its activity type through Activity.ActivityColor.
          oItem.BackColor = Activity.ActivityColor(.Activities(m).Type)

          Me.lstActivitiesAll.Items.Add(oItem)

        Next m

      End With

      ' checks

      If DataSource = DataSourceType.TISOffice Then

        ' kilometers summary
        Dim oDriver2 As Driver
        Dim iErr As Integer
        Dim sDif As String, iDif As Integer

        ' The tab mark is cleared here and set again if any chart pair below fails a check.
        Me.lstKmCheck.Items.Clear()
        Me.tabKmCheck.ImageIndex = -1
        iErr = 0
        iDif = 0

        oDriver2 = Me.SelectedDriver
        For j = 1 To oDriver2.Charts.Count

          oItem = New ListViewItem(j)
          oItem.Tag = j
          oItem.SubItems.Add(oDriver2.Charts(j).DateTime)
          oItem.SubItems.Add(GetTimeString(oDriver2.Charts(j).Interval))
          oItem.SubItems.Add(GetTimeString(oDriver2.Charts(j).IntervalCheck))
          oItem.SubItems.Add(oDriver2.Charts(j).DistanceTakoStart)
          oItem.SubItems.Add(oDriver2.Charts(j).DistanceGPSStart)
          oItem.SubItems.Add(oDriver2.Charts(j).DistanceCheck)

          sDif = ""

          ' Compared with the next chart only when the two are linked, meaning this chart's
          ' IntervalCheck equals the next one's Interval; a lower start reading here colours
          ' subitem 6 red and counts one error.
          If j < oDriver2.Charts.Count Then
            If oDriver2.Charts(j).IntervalCheck = oDriver2.Charts(j + 1).Interval Then
              If oDriver2.Charts(j).DistanceTakoStart < oDriver2.Charts(j + 1).DistanceTakoStart Then
                oItem.SubItems(6).ForeColor = Color.Red : Me.tabKmCheck.ImageIndex = 0
                iErr += 1
              End If
            End If
          End If

          ' Compared with the previous linked chart: when both readings are numeric and this start
          ' exceeds the previous DistanceTakoRange, the gap is shown and summed, e.g. a start of
          ' 1250 after a range of 1200 writes 50 and adds 50 to iDif.
          If 1 < j Then
            If oDriver2.Charts(j).Interval = oDriver2.Charts(j - 1).IntervalCheck Then
              If IsNumeric(oDriver2.Charts(j).DistanceTakoStart) And IsNumeric(oDriver2.Charts(j - 1).DistanceTakoRange) Then
                If oDriver2.Charts(j).DistanceTakoStart > oDriver2.Charts(j - 1).DistanceTakoRange Then
                  oItem.SubItems(5).ForeColor = Color.Red : Me.tabKmCheck.ImageIndex = 0
                  sDif = oDriver2.Charts(j).DistanceTakoStart - oDriver2.Charts(j - 1).DistanceTakoRange
                  iDif += (oDriver2.Charts(j).DistanceTakoStart - oDriver2.Charts(j - 1).DistanceTakoRange)
                End If
              End If
            End If
          End If

          oItem.SubItems.Add(sDif)
          If sDif <> "" Then oItem.SubItems(7).ForeColor = Color.Red
          ' Without this, the per-cell ForeColor set above would be overridden by the row style.
          oItem.UseItemStyleForSubItems = False
          Me.lstKmCheck.Items.Add(oItem)

        Next j

        ' The summary row appears only when iErr is above zero, so gaps summed in iDif are not
        ' summarised when no error was counted.
        If iErr > 0 Then

          oItem = New ListViewItem(Translate("Summary", ""))
          oItem.SubItems.Add(Translate("Errors", "") & ": " & iErr)
          oItem.SubItems.Add("") : oItem.SubItems.Add("")
          oItem.SubItems.Add("") : oItem.SubItems.Add("")
          oItem.SubItems.Add("")
          oItem.SubItems.Add(iDif)
          oItem.Font = New Font(oItem.Font, FontStyle.Bold)
          oItem.BackColor = Color.LightGray
          Me.lstKmCheck.Items.Add(oItem)

        End If

        oDriver2 = Nothing

      End If

      If DataSource = DataSourceType.TISOffice Or DataSource = DataSourceType.TDCS Then

        ' free days
        Me.ToolStripStatusLabel1.Text = Translate("Getting check", "")
        ' Counts calendar days with both ends included, giving one progress step per day the loop
        ' below visits.
        Me.ToolStripProgressBar1.Maximum = DateDiff(DateInterval.Day, Me.SelectedDriver.CheckFrom, Me.SelectedDriver.CheckTo) + 1
        Me.ToolStripProgressBar1.Value = 0
        Application.DoEvents()

        Me.lstFreeDays.Items.Clear()
        Me.tabFreeDays.ImageIndex = -1
        ' i is reused from the shift loop as the count of weekdays without activity.
        i = 0
        Dim oDriver3 As Driver, dCheck As Date, dFrom As Integer, dTo As Integer

        oDriver3 = Me.SelectedDriver
        ' The round trip through a short date string drops the time of day, so the walk runs from
        ' midnight of CheckTo backwards one day at a time and stops once it is earlier than
        ' CheckFrom.
        dCheck = CDate(oDriver3.CheckTo.ToShortDateString)

        j = 1
        Do While dCheck >= oDriver3.CheckFrom

          Me.ToolStripProgressBar1.Value += 1
          Application.DoEvents()

          oItem = New ListViewItem(j)
          oItem.Tag = j
          oItem.SubItems.Add(dCheck)
          oItem.SubItems.Add(Format(CDate(dCheck), "dddd").ToUpper)

          ' On a day with activity, the first and last activity times and the span between them
          ' are shown.
          If oDriver3.HaveActivityDate(dCheck) Then

            dFrom = oDriver3.FirstActivityTimeDate(dCheck)
            dTo = oDriver3.LastActivityTimeDate(dCheck)

            oItem.SubItems.Add(GetTimeString(dFrom))
            oItem.SubItems.Add(GetTimeString(dTo))
            oItem.SubItems.Add(GetTimeString(dTo - dFrom))

          Else

            ' A day without activity is counted and marked red only from Monday to Friday;
            ' Saturdays and Sundays are listed without a mark.
            If dCheck.DayOfWeek <> DayOfWeek.Saturday And dCheck.DayOfWeek <> DayOfWeek.Sunday Then
              oItem.ForeColor = Color.Red : Me.tabFreeDays.ImageIndex = 0
              i = i + 1
            End If

          End If

          Me.lstFreeDays.Items.Add(oItem)

          dCheck = (CDate(dCheck)).AddDays(-1)
          j = j + 1

        Loop

        If i > 0 Then

          oItem = New ListViewItem(Translate("Summary", ""))
          oItem.SubItems.Add(Translate("Activities are missing for", "") & ": " & i)
          oItem.Font = New Font(oItem.Font, FontStyle.Bold)
          oItem.BackColor = Color.LightGray
          Me.lstFreeDays.Items.Add(oItem)

        End If

        oDriver3 = Nothing

        ' speedchart
        If Me.SelectedDriver.OverSpeeds.Count > 0 Then
          Me.tabSpeedChart.ImageIndex = 0
        Else
          Me.tabSpeedChart.ImageIndex = -1
        End If

      End If

      ' These close the BeginUpdate calls above and let the lists repaint with their new rows.
      Me.lstActivities.EndUpdate()
      Me.lstShiftsTotal.EndUpdate()
      Me.lstActivities.EndUpdate()
      Me.lstKmCheck.EndUpdate()
      Me.lstFreeDays.EndUpdate()

      Me.Cursor = Cursors.Default

      Me.ToolStripStatusLabel1.Visible = False
      Me.ToolStripProgressBar1.Visible = False

      ' The driver list is re-enabled and focused only after every list is filled, and the status
      ' timer restarts last.
      Me.lstDriversEvaluation.Enabled = True
      Me.lstDriversEvaluation.Focus()
      Me.tmrStatus.Enabled = True

    End If

  End Sub

#End Region

End Class
