''' <summary>
''' Lets the user decide which activities flagged with SetDailyRest really count as daily rests,
''' then records those choices and reruns the infringement report. On load, every driver of every
''' site in SitesSetDailyRest is listed. Selecting a driver stores it in SelectedDriver and fills
''' lstDailyRests with its flagged activities. Ticking an item rewrites that activity's parts.
''' Continue copies each flagged activity's state into the shared dsDR table, saves it to XML and
''' reruns the report on the matching infringements form. Print builds a separate report from the
''' same activities.
''' </summary>
Public Class frmDailyRests

#Region "Forms"

    ''' <summary>
    ''' Set only by lstDrivers_SelectedIndexChanged and read by lstDailyRests_ItemChecked, whose
    ''' item tags index into this driver's Activities.
    ''' </summary>
    Private SelectedDriver As Driver

    ''' <summary>
    ''' True while lstDailyRests is being refilled, so that setting Checked on new items does not
    ''' rewrite the activities' parts.
    ''' </summary>
    Private blnFillingDailyRests As Boolean = False

#End Region

#Region "Form Buttons"

    ''' <summary>
    ''' Walks every driver of every site, and for each flagged activity keeps exactly one dsDR "DR"
    ''' row keyed by driver ID, start date and start time.
    ''' </summary>
    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click

        Me.Cursor = Cursors.WaitCursor
        Dim sel As DataRow
        Dim arr() As DataRow

        ' Outside TDCS the driver option is set to None and then to Selected, before each listed
        ' driver is passed to SelectDriver below.
        If DataSource <> DataSourceType.TDCS Then
            frmInfringements.optDriversNone.Checked = True
            frmInfringements.optDriversSelected.Checked = True
        End If

        For s As Integer = 1 To SitesSetDailyRest.Count
            For i As Integer = 1 To SitesSetDailyRest(s).Activities.Count
                For Each act As Activity In SitesSetDailyRest(s).Activities(i).Activities
                    If act.SetDailyRest = True Then
                        ' The date is compared as a quoted short-date string and the time
                        ' unquoted. Removing the matches first stops repeated Continue clicks from
                        ' adding duplicate rows.
                        arr = dsDR.Tables("DR").Select("[Driver ID]=" & SitesSetDailyRest(s).Activities(i).Id & " AND [Start Date]='" & act.StartDate.ToShortDateString & "' AND [Start Time]=" & act.StartTime)
                        For Each sel In arr
                            dsDR.Tables("DR").Rows.Remove(sel)
                        Next
                        Dim row As DataRow = dsDR.Tables("DR").NewRow
                        row("Driver ID") = SitesSetDailyRest(s).Activities(i).Id
                        row("Start Date") = act.StartDate
                        row("Start Time") = act.StartTime
                        ' True only when the activity has a positive DailyRest part, which
                        ' lstDailyRests_ItemChecked creates when its item is ticked.
                        row("Daily Rest") = (act.PartDuration(Activity.ActivityPartType.DailyRest) > 0)
                        dsDR.Tables("DR").Rows.Add(row)
                    End If
                Next
                If DataSource <> DataSourceType.TDCS Then frmInfringements.SelectDriver(SitesSetDailyRest(s).Activities(i).Id)
            Next
        Next

        ' The whole table is persisted, including rows for drivers not touched in this session.
        dsDR.WriteXml(AppPath & "\dsDR.xml")
        frmReports.Hide()
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        ' ShowDailyRest is cleared only for the duration of the report call and restored to True
        ' afterwards.
        If DataSource <> DataSourceType.TDCS Then
            frmInfringements.ShowDailyRest = False
            frmInfringements.btnPreview_Click(sender, e)
            frmInfringements.ShowDailyRest = True
        Else
            frmInfringementsTDCS.ShowDailyRest = False
            frmInfringementsTDCS.btnCreateReports_Click(Nothing, Nothing)
            frmInfringementsTDCS.ShowDailyRest = True
        End If
        Me.Close()

    End Sub

    ''' <summary>
    ''' Tooltip activity follows whichever infringements form matches DataSource. Each driver row is
    ''' tagged "site;driver" with the two 1-based collection indexes, which the selection handler
    ''' splits to find the driver again.
    ''' </summary>
    Private Sub frmDailyRests_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TranslateForm(Me, ToolTip1)
        ToolTip1.ToolTipTitle = Translate(ToolTip1.ToolTipTitle, "")

        If DataSource = DataSourceType.TDCS Then
            ToolTip1.Active = frmInfringementsTDCS.ToolTip1.Active
        Else
            ToolTip1.Active = frmInfringements.ToolTip1.Active
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim li As ListViewItem
        For s As Integer = 1 To SitesSetDailyRest.Count
            For i As Integer = 1 To SitesSetDailyRest(s).Activities.Count
                Dim drv As Driver = SitesSetDailyRest(s).Activities(i)
                li = New ListViewItem(drv.Name)
                li.Tag = CStr(s) & ";" & CStr(i)
                li.SubItems.Add(SitesSetDailyRest(s).Name)
                li.SubItems.Add(CStr(drv.SetDailyRestNumber()))
                lstDrivers.Items.Add(li)
            Next
        Next

        ' The UTC note is shown only for the TISOffice source.
        If DataSource = DataSourceType.TISOffice Then
            lblUTC.Text = Translate("All time values are in UTC/GMT.", "")
        End If
        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Drivers"

    Private Sub lstDrivers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDrivers.SelectedIndexChanged

        If GetSelectedListIndex(lstDrivers) = -1 Then Exit Sub
        ' Split always returns at least one element, so a selected row proceeds to indexing its
        ' tag parts.
        If Split(lstDrivers.Items(GetSelectedListIndex(lstDrivers)).Tag, ";").Length <= 0 Then Exit Sub
        blnFillingDailyRests = True
        Me.Cursor = Cursors.WaitCursor
        lstDailyRests.Items.Clear()

        ' Band shading: dtStart begins at 1900, so the first activity always opens a new band.
        ' That flips switch to False, leaving the first band white.
        Dim switch As Boolean = True
        Dim dtStart As Date = DateSerial(1900, 1, 1)

        Dim ar() As String = Split(lstDrivers.Items(GetSelectedListIndex(lstDrivers)).Tag, ";")
        SelectedDriver = SitesSetDailyRest(CInt(ar(0))).Activities(CInt(ar(1)))
        For i As Integer = 1 To SelectedDriver.Activities.Count
            Dim act As Activity = SelectedDriver.Activities(i)
            If (act.SetDailyRest = True) Then
                Dim li As ListViewItem = New ListViewItem("")
                ' Index into SelectedDriver.Activities, used by lstDailyRests_ItemChecked.
                li.Tag = i
                li.SubItems.Add(act.StartDate.ToShortDateString & " " & GetTimeString(act.StartTime))
                li.SubItems.Add(act.EndDate(False, False).ToShortDateString & " " & GetTimeString(act.EndTime(False, False)))
                li.SubItems.Add(GetTimeString(act.Duration))
                ' Set while blnFillingDailyRests is True, so the ItemChecked handler ignores it.
                li.Checked = (act.PartDuration(Activity.ActivityPartType.DailyRest) > 0)
                Dim date1 As Date = MyCDate(act.StartDate.ToShortDateString & " " & GetTimeString(act.StartTime))
                'If more then 15 hours gap between activities's starts, the grey flag is placed and helps to find activities with more then 15 hours gap
                If DateDiff(DateInterval.Hour, dtStart, date1) > 15 Then
                    dtStart = date1
                    switch = Not switch
                End If
                If switch Then li.BackColor = Color.LightGray
                li.UseItemStyleForSubItems = True
                lstDailyRests.Items.Add(li)
            End If
        Next
        Me.Cursor = Cursors.Default
        blnFillingDailyRests = False

    End Sub

    Private Sub lstDailyRests_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstDailyRests.ItemChecked

        If blnFillingDailyRests = False Then
            ' Replaces all existing parts of the activity. Unticked leaves none, so PartDuration
            ' reads 0. Ticked adds a single DailyRest part spanning the whole Duration.
            SelectedDriver.Activities(e.Item.Tag).ActivityParts = New Collection
            If e.Item.Checked Then
                SelectedDriver.Activities(e.Item.Tag).ActivityParts.Add(New Activity.ActivityPart(Activity.ActivityPartType.DailyRest, SelectedDriver.Activities(e.Item.Tag).Duration))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Left empty; selection changes in this list have no effect.
    ''' </summary>
    Private Sub lstDailyRests_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDailyRests.SelectedIndexChanged
    End Sub

#End Region

#Region "Printing"

    ''' <summary>
    ''' Builds one dsDailyRestsReport row for every flagged activity of every driver and shows it in
    ''' a report viewer window with the group tree enabled.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Me.Cursor = Cursors.WaitCursor
        Dim ds As New dsDailyRestsReport
        Dim frmRpt As frmReport
        Dim rpt As rptDailyRests

        For s As Integer = 1 To SitesSetDailyRest.Count
            For i As Integer = 1 To SitesSetDailyRest(s).Activities.Count
                Dim drv As Driver = SitesSetDailyRest(s).Activities(i)
                ' The banding restarts for each driver, using the same 15-hour rule as the
                ' on-screen list.
                Dim dateStart As Date = DateSerial(1900, 1, 1)
                Dim switch As Boolean = True
                For a As Integer = 1 To drv.Activities.Count
                    Dim act As Activity = drv.Activities(a)
                    If act.SetDailyRest Then
                        Dim row As DataRow = ds.Tables("DR").NewRow()
                        row("Driver") = drv.Name
                        row("Site") = drv.Site.Name
                        row("Date From") = drv.CheckFrom.ToShortDateString
                        row("Date To") = drv.CheckTo.ToShortDateString
                        row("Start") = act.StartDate.ToShortDateString & " " & GetTimeString(act.StartTime)
                        row("End") = act.EndDate(False, False).ToShortDateString & " " & GetTimeString(act.EndTime(False, False))
                        row("Duration") = GetTimeString(act.Duration)
                        Dim date1 As Date = MyCDate(act.StartDate.ToShortDateString & " " & GetTimeString(act.StartTime))
                        If DateDiff(DateInterval.Hour, dateStart, date1) > 15 Then
                            dateStart = date1
                            switch = Not switch
                        End If
                        ' Lets the report alternate shading by band instead of by row.
                        row("Alternate Colours") = switch
                        ds.Tables("DR").Rows.Add(row)
                    End If
                Next
            Next
        Next

        rpt = New rptDailyRests
        TranslateReport(rpt, "Daily Rests")
        rpt.SetDataSource(ds)
        frmRpt = New frmReport
        frmRpt.CrystalReportViewer1.ReportSource = rpt
        ' The evaluation details button is hidden in this viewer.
        frmRpt.btnEvaluationDetails.Visible = False
        frmRpt.CrystalReportViewer1.ShowGroupTreeButton = True
        frmRpt.CrystalReportViewer1.DisplayGroupTree = True
        frmRpt.Show()
        Me.Cursor = Cursors.Default

    End Sub

#End Region

End Class
