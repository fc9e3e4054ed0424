' Keeps the driver and vehicle lists of the infringements form in step with the chosen reporting
' period. It also builds the period range, an events/faults list and a status summary. Whenever a
' period control on the main tab changes, two handlers each call GetSelectedDate to turn the
' checked option into a from/to range. Each then rewrites coloured yes/no/unknown cells in every
' row by comparing that row's own start and end dates with the range, and copies the period
' settings to the vehicle tab's controls. Column positions depend on the form-level datasource
' value, and DisplayStatus reuses GetSelectedDate so its summary shows the same range.
Option Strict On
Option Explicit On

Partial Public Class frmInfringementsTDCS

    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Recomputes the status columns of every driver row for the selected period, whenever a period
    ''' value or option changes.
    ''' </summary>
    Private Sub ListDriverHasActivity(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        udPeriodYear.ValueChanged, _
        udPeriodMonth.ValueChanged, _
        udPeriodLastDays.ValueChanged, _
        optPeriodLastDays.CheckedChanged, _
        dtpPeriodIndividualTo.ValueChanged, _
        dtpPeriodIndividualFrom.ValueChanged, _
        optPeriodIndividual.CheckedChanged, _
        optPeriodMonth.CheckedChanged
        Dim datFrom As Date, datTo As Date
        Dim lstlvi As ListViewItem
        Dim i As Integer
        Dim intHasActivityColumnIndex As Integer
        Dim datDriverTachoFrom As Date, datDriverTachoTo As Date
        Dim intFirstWeekVIUColumnIndex As Integer
        Dim intSecondWeekVIUColumnIndex As Integer
        ' datFrom and datTo are filled ByRef from whichever period option is checked.
        GetSelectedDate(datFrom, datTo)
        For Each lstlvi In lstDrivers.Items
            ' Rows with no subitems beyond their own text are skipped. Any other row must hold
            ' every status column for the current datasource, or the indexed writes below throw.
            If lstlvi.SubItems.Count > 1 Then
                ' The start date sits in column 2 for TISOffice and TDCS and in column 1
                ' otherwise, and the end date is always the next column.
                If datasource = DataSourceType.TISOffice Or datasource = DataSourceType.TDCS Then
                    intHasActivityColumnIndex = 2
                Else
                    intHasActivityColumnIndex = 1
                End If
                ' Status is worked out only when both the start and end cells parse as dates.
                ' Otherwise every status cell is set to unknown in the Else branch.
                If IsDate(lstlvi.SubItems(intHasActivityColumnIndex).Text) And IsDate(lstlvi.SubItems(intHasActivityColumnIndex + 1).Text) Then
                    ' And binds tighter than Or, so this holds when the row's span covers datFrom,
                    ' or its start or its end lies within datFrom..datTo. Example: a span from the
                    ' 10th to the 20th against a range from the 15th to the 30th passes both the
                    ' first test and the third.
                    If MyCDate(lstlvi.SubItems(intHasActivityColumnIndex).Text) <= datFrom And MyCDate(lstlvi.SubItems(intHasActivityColumnIndex + 1).Text) >= datFrom Or MyCDate(lstlvi.SubItems(intHasActivityColumnIndex).Text) >= datFrom And MyCDate(lstlvi.SubItems(intHasActivityColumnIndex).Text) <= datTo Or MyCDate(lstlvi.SubItems(intHasActivityColumnIndex + 1).Text) >= datFrom And MyCDate(lstlvi.SubItems(intHasActivityColumnIndex + 1).Text) <= datTo Then
                        ' The same variable is reused, now pointing at the has-activity column: 5
                        ' for TISOffice, 4 for TDCS, 3 otherwise.
                        If datasource = DataSourceType.TISOffice Then
                            intHasActivityColumnIndex = 5
                        ElseIf datasource = DataSourceType.TDCS Then
                            intHasActivityColumnIndex = 4
                        Else
                            intHasActivityColumnIndex = 3
                        End If
                        lstlvi.SubItems(intHasActivityColumnIndex).Text = Translate("S_HAS_ACTIVITY_YES", "")
                        lstlvi.SubItems(intHasActivityColumnIndex).ForeColor = Color.Green
                    Else
                        If datasource = DataSourceType.TISOffice Then
                            intHasActivityColumnIndex = 5
                        ElseIf datasource = DataSourceType.TDCS Then
                            intHasActivityColumnIndex = 4
                        Else
                            intHasActivityColumnIndex = 3
                        End If
                        lstlvi.SubItems(intHasActivityColumnIndex).Text = Translate("S_HAS_ACTIVITY_NO", "")
                        lstlvi.SubItems(intHasActivityColumnIndex).ForeColor = Color.Red
                    End If
                    ' The variable points back at the end-date column. Data counts as downloaded
                    ' only when the row ends strictly after datTo, so an end exactly equal to
                    ' datTo shows no.
                    If datasource = DataSourceType.TISOffice Or datasource = DataSourceType.TDCS Then
                        intHasActivityColumnIndex = 3
                    Else
                        intHasActivityColumnIndex = 2
                    End If
                    If MyCDate(lstlvi.SubItems(intHasActivityColumnIndex).Text) > datTo Then
                        ' The data-downloaded column sits one to the right of has-activity: 6, 5
                        ' or 4.
                        If datasource = DataSourceType.TISOffice Then
                            intHasActivityColumnIndex = 6
                        ElseIf datasource = DataSourceType.TDCS Then
                            intHasActivityColumnIndex = 5
                        Else
                            intHasActivityColumnIndex = 4
                        End If
                        lstlvi.SubItems(intHasActivityColumnIndex).Text = Translate("S_HAS_DATA_DOWNLOADED_YES", "")
                        lstlvi.SubItems(intHasActivityColumnIndex).ForeColor = Color.Green
                    Else
                        If datasource = DataSourceType.TISOffice Then
                            intHasActivityColumnIndex = 6
                        ElseIf datasource = DataSourceType.TDCS Then
                            intHasActivityColumnIndex = 5
                        Else
                            intHasActivityColumnIndex = 4
                        End If
                        lstlvi.SubItems(intHasActivityColumnIndex).Text = Translate("S_HAS_DATA_DOWNLOADED_NO", "")
                        lstlvi.SubItems(intHasActivityColumnIndex).ForeColor = Color.Red
                    End If
                    ' DatePart with Monday as the first day gives 1 for Monday through 7 for
                    ' Sunday, so subtracting (weekday - 1) days lands on the Monday of datTo's
                    ' week. Adding 7 then gives the following Monday. Example: datTo on Wednesday
                    ' the 15th gives weekday 3, so Monday the 13th, then Monday the 20th.
                    datDriverTachoFrom = datTo.AddDays(CDbl(0 - DatePart(DateInterval.Weekday, datTo, FirstDayOfWeek.Monday) + 1))
                    datDriverTachoFrom = datDriverTachoFrom.AddDays(7)
                    If datasource = DataSourceType.TISOffice Or datasource = DataSourceType.TDCS Then
                        intHasActivityColumnIndex = 3
                    Else
                        intHasActivityColumnIndex = 2
                    End If
                    ' The first-week cell is yes only when the row's end date is later than that
                    ' following Monday. It lives at column 7, 6 or 5 by datasource.
                    If MyCDate(lstlvi.SubItems(intHasActivityColumnIndex).Text) > datDriverTachoFrom Then
                        If datasource = DataSourceType.TISOffice Then
                            intFirstWeekVIUColumnIndex = 7
                        ElseIf datasource = DataSourceType.TDCS Then
                            intFirstWeekVIUColumnIndex = 6
                        Else
                            intFirstWeekVIUColumnIndex = 5
                        End If
                        lstlvi.SubItems(intFirstWeekVIUColumnIndex).Text = Translate("S_IS_DOWNLOADED_YES", "")
                        lstlvi.SubItems(intFirstWeekVIUColumnIndex).ForeColor = Color.Green
                    Else
                        If datasource = DataSourceType.TISOffice Then
                            intFirstWeekVIUColumnIndex = 7
                        ElseIf datasource = DataSourceType.TDCS Then
                            intFirstWeekVIUColumnIndex = 6
                        Else
                            intFirstWeekVIUColumnIndex = 5
                        End If
                        lstlvi.SubItems(intFirstWeekVIUColumnIndex).Text = Translate("S_IS_DOWNLOADED_NO", "")
                        lstlvi.SubItems(intFirstWeekVIUColumnIndex).ForeColor = Color.Red
                    End If
                    datDriverTachoTo = datTo.AddDays(CDbl(0 - DatePart(DateInterval.Weekday, datTo, FirstDayOfWeek.Monday) + 1))
                    ' The second-week threshold is 21 days after the following Monday, which is 28
                    ' days after the Monday of datTo's week. In the example above, the 20th moves
                    ' on three weeks.
                    datDriverTachoTo = datDriverTachoFrom.AddDays(21)
                    If datasource = DataSourceType.TISOffice Or datasource = DataSourceType.TDCS Then
                        intHasActivityColumnIndex = 3
                    Else
                        intHasActivityColumnIndex = 2
                    End If
                    ' The second-week cell, at column 8, 7 or 6, is yes only when the end date
                    ' passes this later threshold.
                    If MyCDate(lstlvi.SubItems(intHasActivityColumnIndex).Text) > datDriverTachoTo Then
                        If datasource = DataSourceType.TISOffice Then
                            intSecondWeekVIUColumnIndex = 8
                        ElseIf datasource = DataSourceType.TDCS Then
                            intSecondWeekVIUColumnIndex = 7
                        Else
                            intSecondWeekVIUColumnIndex = 6
                        End If
                        lstlvi.SubItems(intSecondWeekVIUColumnIndex).Text = Translate("S_IS_DOWNLOADED_YES", "")
                        lstlvi.SubItems(intSecondWeekVIUColumnIndex).ForeColor = Color.Green
                    Else
                        If datasource = DataSourceType.TISOffice Then
                            intSecondWeekVIUColumnIndex = 8
                        ElseIf datasource = DataSourceType.TDCS Then
                            intSecondWeekVIUColumnIndex = 7
                        Else
                            intSecondWeekVIUColumnIndex = 6
                        End If
                        lstlvi.SubItems(intSecondWeekVIUColumnIndex).Text = Translate("S_IS_DOWNLOADED_NO", "")
                        lstlvi.SubItems(intSecondWeekVIUColumnIndex).ForeColor = Color.Red
                    End If
                Else
                    If datasource = DataSourceType.TISOffice Then
                        intHasActivityColumnIndex = 5
                    ElseIf datasource = DataSourceType.TDCS Then
                        intHasActivityColumnIndex = 4
                    Else
                        intHasActivityColumnIndex = 3
                    End If
                    ' Unknown fills four adjacent cells starting at the has-activity column:
                    ' activity, data downloaded, first week and second week.
                    i = intHasActivityColumnIndex
                    While i <= intHasActivityColumnIndex + 3
                        lstlvi.SubItems(i).Text = Translate("S_HAS_ACTIVITY_UNKNOWN", "")
                        lstlvi.SubItems(i).ForeColor = Color.Red
                        i += 1
                    End While
                End If
            End If
        Next

        ' Copies the period settings onto the vehicle tab's controls so both tabs show one range.
        ' ListVehicleHasActivity makes the same assignments on the same events.
        optPeriodMonthVehicles.Checked = optPeriodMonth.Checked
        optPeriodIndividualVehicles.Checked = optPeriodIndividual.Checked
        optPeriodLastDaysVehicles.Checked = optPeriodLastDays.Checked
        udPeriodMonthVehicles.Value = udPeriodMonth.Value
        udPeriodYearVehicles.Value = udPeriodYear.Value
        dtpPeriodIndividualFromVehicles.Value = dtpPeriodIndividualFrom.Value
        dtpPeriodIndividualToVehicles.Value = dtpPeriodIndividualTo.Value
        udPeriodLastDaysVehicles.Value = udPeriodLastDays.Value
    End Sub

    ''' <summary>
    ''' Vehicle counterpart of ListDriverHasActivity, wired to the same period events. Start and end
    ''' dates are fixed at columns 2 and 3. Only has-activity and data-downloaded are written: at
    ''' columns 4 and 5 for TDCS, and 5 and 6 for any other datasource.
    ''' </summary>
    Private Sub ListVehicleHasActivity(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        udPeriodYear.ValueChanged, _
        udPeriodMonth.ValueChanged, _
        udPeriodLastDays.ValueChanged, _
        optPeriodLastDays.CheckedChanged, _
        dtpPeriodIndividualTo.ValueChanged, _
        dtpPeriodIndividualFrom.ValueChanged, _
        optPeriodIndividual.CheckedChanged, _
        optPeriodMonth.CheckedChanged
        Dim datFrom As Date, datTo As Date
        Dim lstlvi As ListViewItem
        Dim intHasActivityColumnIndex As Integer
        Dim i As Integer
        Dim intHasDataDownloadedColumnIndex As Integer
        GetSelectedDate(datFrom, datTo)
        For Each lstlvi In lstVehicles.Items
            If lstlvi.SubItems.Count > 1 Then
                If IsDate(lstlvi.SubItems(2).Text) And IsDate(lstlvi.SubItems(3).Text) Then
                    ' IIf returns Object, so CInt turns the chosen column number back into an
                    ' Integer under Option Strict.
                    intHasActivityColumnIndex = CInt(IIf(datasource = DataSourceType.TDCS, 4, 5))
                    ' Same overlap test as the driver list: the span covers datFrom, or its start
                    ' or end falls inside the range.
                    If MyCDate(lstlvi.SubItems(2).Text) <= datFrom And MyCDate(lstlvi.SubItems(3).Text) >= datFrom Or MyCDate(lstlvi.SubItems(2).Text) >= datFrom And MyCDate(lstlvi.SubItems(2).Text) <= datTo Or MyCDate(lstlvi.SubItems(3).Text) >= datFrom And MyCDate(lstlvi.SubItems(3).Text) <= datTo Then
                        lstlvi.SubItems(intHasActivityColumnIndex).Text = Translate("S_HAS_ACTIVITY_YES", "")
                        lstlvi.SubItems(intHasActivityColumnIndex).ForeColor = Color.Green
                    Else
                        lstlvi.SubItems(intHasActivityColumnIndex).Text = Translate("S_HAS_ACTIVITY_NO", "")
                        lstlvi.SubItems(intHasActivityColumnIndex).ForeColor = Color.Red
                    End If
                    intHasDataDownloadedColumnIndex = CInt(IIf(datasource = DataSourceType.TDCS, 5, 6))
                    ' Downloaded only when the vehicle's end date is strictly after datTo.
                    If MyCDate(lstlvi.SubItems(3).Text) > datTo Then
                        lstlvi.SubItems(intHasDataDownloadedColumnIndex).Text = Translate("S_HAS_DATA_DOWNLOADED_YES", "")
                        lstlvi.SubItems(intHasDataDownloadedColumnIndex).ForeColor = Color.Green
                    Else
                        lstlvi.SubItems(intHasDataDownloadedColumnIndex).Text = Translate("S_HAS_DATA_DOWNLOADED_NO", "")
                        lstlvi.SubItems(intHasDataDownloadedColumnIndex).ForeColor = Color.Red
                    End If
                Else
                    ' Unknown covers the activity column through the downloaded column, which is
                    ' two cells for either datasource.
                    intHasActivityColumnIndex = CInt(IIf(datasource = DataSourceType.TDCS, 4, 5))
                    intHasDataDownloadedColumnIndex = CInt(IIf(datasource = DataSourceType.TDCS, 5, 6))
                    i = intHasActivityColumnIndex
                    While i <= intHasDataDownloadedColumnIndex
                        lstlvi.SubItems(i).Text = Translate("S_HAS_ACTIVITY_UNKNOWN", "")
                        lstlvi.SubItems(i).ForeColor = Color.Red
                        i += 1
                    End While
                End If
            End If
        Next
        ' Same mirroring of period settings to the vehicle tab as in the driver handler.
        optPeriodMonthVehicles.Checked = optPeriodMonth.Checked
        optPeriodIndividualVehicles.Checked = optPeriodIndividual.Checked
        optPeriodLastDaysVehicles.Checked = optPeriodLastDays.Checked
        udPeriodMonthVehicles.Value = udPeriodMonth.Value
        udPeriodYearVehicles.Value = udPeriodYear.Value
        dtpPeriodIndividualFromVehicles.Value = dtpPeriodIndividualFrom.Value
        dtpPeriodIndividualToVehicles.Value = dtpPeriodIndividualTo.Value
        udPeriodLastDaysVehicles.Value = udPeriodLastDays.Value
    End Sub

    ''' <summary>
    ''' Turns the checked period option into a from/to pair. If none of the three options is
    ''' checked, neither argument is assigned and both keep whatever the caller passed in.
    ''' </summary>
    Public Sub GetSelectedDate(ByRef datFrom As Date, ByRef datTo As Date)
        If optPeriodMonth.Checked Then
            ' Month mode runs from the 1st to the month's last day, both at midnight. DaysInMonth
            ' handles leap years, so a leap-year February ends on the 29th.
            datFrom = DateSerial(CInt(udPeriodYear.Value), CInt(udPeriodMonth.Value), 1)
            datTo = DateSerial(CInt(udPeriodYear.Value), CInt(udPeriodMonth.Value), DateTime.DaysInMonth(CInt(udPeriodYear.Value), CInt(udPeriodMonth.Value)))
        ElseIf optPeriodIndividual.Checked Then
            ' Individual mode takes the picker values as they are, so any time of day they carry
            ' stays in the later comparisons.
            datFrom = dtpPeriodIndividualFrom.Value
            datTo = dtpPeriodIndividualTo.Value
        ElseIf optPeriodLastDays.Checked Then
            ' Last-days mode runs from N days before today through today. For example, N = 7 spans
            ' eight calendar dates.
            datFrom = Today.AddDays(-udPeriodLastDays.Value)
            datTo = Today
        End If
    End Sub

    Private Sub lstSites_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstSites.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Loads the event and fault codes from an XML file next to the executable and lists each one
    ''' as a checked item with its translated name.
    ''' </summary>
    Private Sub FillEventsFaults()
        Dim lstLvwItm As ListViewItem
        ' ReadXml adds the file's tables and rows to dsEventsFaults. The loop then reads the table
        ' named EventsFaults from it.
        dsEventsFaults.ReadXml(Application.StartupPath & "\dat\EventsFaults.xml")
        For Each drwSpeed As DataRow In dsEventsFaults.Tables("EventsFaults").Rows
            ' Code becomes the item text. Name, passed to TranslateFromTo with "EventsFaults" and
            ' strLanguage, becomes the second column.
            lstLvwItm = New ListViewItem(drwSpeed("Code").ToString)
            lstLvwItm.SubItems.Add(TranslateFromTo(CStr(drwSpeed("Name")), "EventsFaults", strLanguage, ""))
            ' Every entry starts checked, so DisplayStatus counts all of them until the user
            ' unchecks some.
            lstLvwItm.Checked = True
            ' Items are appended to whatever lstEventsFaults already holds.
            lstEventsFaults.Items.Add(lstLvwItm)
        Next
    End Sub

    ''' <summary>
    ''' Builds a multi-line summary of the current selections and shows it in the status strip. It
    ''' gives checked counts for the reports, sites, drivers, vehicles, infringements and
    ''' events/faults lists, plus the selected date range.
    ''' </summary>
    Private Sub DisplayStatus()
        Dim strStatus As String
        Dim datFrom As Date, datTo As Date
        Dim intNumberofWorksheets As Integer
        ' The header is followed by a blank line. Each later entry starts on a new line with a tab
        ' and a dash.
        strStatus = Translate("S_STATUS_MESSAGE", "") & vbLf & vbLf
        intNumberofWorksheets = 0
        ' Each count is read in its own Try, so a failure on one list reports 0 for that list and
        ' the rest still run. The one counter variable is reused for every list.
        Try
            intNumberofWorksheets = lstReports.CheckedItems.Count
        Catch ex As Exception
            intNumberofWorksheets = 0
        End Try
        strStatus &= vbTab & "- " & Translate("S_NUMBER_OF_WORKSHEETS_DISPLAYED", "") & " " & intNumberofWorksheets
        ' The range line uses GetSelectedDate, so it matches the period the driver and vehicle
        ' status columns were computed for.
        GetSelectedDate(datFrom, datTo)
        strStatus &= vbCrLf & vbTab & "- " & Translate("S_NUMBER_OF_ACTIVITIES_DISPLAYED", "") & " " & datFrom.ToShortDateString & " - " & datTo.ToShortDateString
        Try
            intNumberofWorksheets = lstSites.CheckedItems.Count
        Catch ex As Exception
            intNumberofWorksheets = 0
        End Try
        strStatus &= vbCrLf & vbTab & "- " & Translate("S_NUMBER_OF_CONTROLS_DISPLAYED", "") & " " & intNumberofWorksheets
        Try
            intNumberofWorksheets = lstDrivers.CheckedItems.Count
        Catch ex As Exception
            intNumberofWorksheets = 0
        End Try
        strStatus &= vbCrLf & vbTab & "- " & Translate("S_NUMBER_OF_DRIVERS_DISPLAYED", "") & " " & intNumberofWorksheets
        Try
            intNumberofWorksheets = lstVehicles.CheckedItems.Count
        Catch ex As Exception
            intNumberofWorksheets = 0
        End Try
        strStatus &= vbCrLf & vbTab & "- " & Translate("S_NUMBER_OF_VEHICLES_DISPLAYED", "") & " " & intNumberofWorksheets

        Try
            intNumberofWorksheets = lstInfringements.CheckedItems.Count
        Catch ex As Exception
            intNumberofWorksheets = 0
        End Try
        strStatus &= vbCrLf & vbTab & "- " & Translate("S_NUMBER_OF_INFRINGEMENTS_DISPLAYED", "") & " " & intNumberofWorksheets
        Try
            intNumberofWorksheets = lstEventsFaults.CheckedItems.Count
        Catch ex As Exception
            intNumberofWorksheets = 0
        End Try
        strStatus &= vbCrLf & vbTab & "- " & Translate("S_NUMBER_OF_EVENTSFAULTS_DISPLAYED", "") & " " & intNumberofWorksheets

        ' The whole summary goes into a single status label, which is made visible here.
        ToolStripStatusLabel1.Text = strStatus
        ToolStripStatusLabel1.Visible = True
    End Sub

End Class
