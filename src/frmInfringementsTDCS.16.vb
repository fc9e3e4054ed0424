Imports System.Data.Common
Imports System.IO

Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Evaluates the checked drivers over the chosen period and shows the results.
    ''' </summary>
    Friend Sub btnCreateReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateReports.Click
        If Not CanEvaluate(lstDrivers, lstInfringements) Then Exit Sub

        SaveSelectedItems()
        SaveEvaluatedBy()
        FillEvaluatedBy()
        GetSelectedDate(datReportFrom, datReportTo)
        blnUTC = chkUTC.Checked

        ' Escape stops the run; the status timer would overwrite the progress text meanwhile.
        KeyPreview = True
        blnfWaitCancel = False
        tmrStatus.Enabled = False
        Cursor = Cursors.WaitCursor
        Dim blnEvaluated As Boolean = EvaluateDrivers(lstSites, lstDrivers, lstInfringements, datReportFrom, datReportTo, cmbDriversType.SelectedIndex = 1, ShowDailyRest, ToolStripStatusLabel1, ToolStripProgressBar1, blnfWaitCancel)
        Cursor = Cursors.Default
        tmrStatus.Enabled = True
        If Not blnEvaluated Then Exit Sub

        If Not tabWizard.TabPages.Contains(tabEvaluation) Then tabWizard.TabPages.Add(tabEvaluation)
        tabWizard.SelectedTab = tabEvaluation
        FillEvaluation()

        ' The report windows for the checked reports
        ShowCheckedReports()
    End Sub

    Private Sub frmInfringementsTDCS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then blnfWaitCancel = True
    End Sub
End Class

''' <summary>
''' The evaluation both main forms run: btnCreateReports_Click (TDCS) and btnPreview_Click.
''' </summary>
Module modEvaluation

    ' The rules of Driver.EvaluateInfringement, in the order of the infringements lists
    Private ReadOnly strRules() As String = {"TotalWorkTime", "MaxContinuousDrivingTime", "MaxContinuousDriving", "BreaksSequences", "WorkBreaks", _
        "MinDailyBreak", "MaxDailyPeriod", "DailyRestCompensation", "MinWeeklyBreak", "MaxPeriodBetweenWeeklyRests", "WeeklyRestCompensation", _
        "MaxWeekWorkTime", "MaxAverageWeekWorkTime", "UnknownActivities", "OverlappingActivities"}

    ''' <summary>
    ''' False, after telling the user, when no driver or no infringement is checked, or more drivers
    ''' than an unregistered program evaluates.
    ''' </summary>
    Public Function CanEvaluate(ByVal lstDrivers As ListView, ByVal lstInfringements As ListView) As Boolean
        If lstDrivers.CheckedItems.Count = 0 Then
            MsgBox(Translate("Please choose drivers.", ""), MsgBoxStyle.Exclamation)
            Return False
        End If
        If lstInfringements.CheckedItems.Count = 0 Then
            MsgBox(Translate("Please choose infringements.", ""), MsgBoxStyle.Exclamation)
            Return False
        End If
        If TDCSMaxDrivers > 0 And lstDrivers.CheckedItems.Count > TDCSMaxDrivers Then
            MsgBox(String.Format(Translate("The trial version evaluates at most {0} drivers.", ""), TDCSMaxDrivers), MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills Sites with the checked sites and their checked drivers, reads the drivers'
    ''' activities, creates their shifts and runs the checked rules. False when Escape stopped it,
    ''' or when the uncertain daily rests went to frmDailyRests first (its Continue evaluates
    ''' again).
    ''' </summary>
    Public Function EvaluateDrivers(ByVal lstSites As ListView, ByVal lstDrivers As ListView, ByVal lstInfringements As ListView, ByVal datFrom As Date, ByVal datTo As Date, _
                                    ByVal blnInternationalCarriageOfPassengers As Boolean, ByVal blnShowDailyRest As Boolean, _
                                    ByVal lblStatus As ToolStripStatusLabel, ByVal pbStatus As ToolStripProgressBar, ByRef blnCancel As Boolean) As Boolean
        blnSecurityBreakFromPassive = GetSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsSecurityBreakFromPassive", False)
        blnSecurityBreakFromActive = GetSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsSecurityBreakFromActive", False)
        blnSecurityBreak2DriversFromPassive = GetSetting(gc_strAppRegistryKey, gc_strAppRegistrySection, "SettingsSecurityBreak2DriversFromPassive", False)

        ' The daily rests the user decided in frmDailyRests
        dsDR = New DataSet
        With dsDR.Tables.Add(TABLEID_DRIVER_DAILYRESTS).Columns
            .Add("Driver ID", GetType(Integer))
            .Add("Start Date", GetType(Date))
            .Add("Start Time", GetType(Integer))
            .Add("Daily Rest", GetType(Boolean))
        End With
        If File.Exists(AppPath & "\dsDR.xml") Then dsDR.ReadXml(AppPath & "\dsDR.xml")

        Sites = New Collection
        For Each liSite As ListViewItem In lstSites.CheckedItems
            Sites.Add(New Site(liSite.Tag, liSite.Text))
        Next
        ' A driver goes to the first checked site he has activities at.
        For Each liDriver As ListViewItem In lstDrivers.CheckedItems
            For Each S As Site In Sites
                Dim cmd As Object = GetCommand("SELECT COUNT(*) FROM Driver_Activity WHERE DriverID = @DriverID AND SiteID = @SiteID", cnDB)
                cmd.Parameters.AddWithValue("@DriverID", liDriver.Tag)
                cmd.Parameters.AddWithValue("@SiteID", S.ID)
                If cmd.ExecuteScalar > 0 Then
                    Dim D As New Driver(liDriver.Tag, liDriver.Text)
                    D.Site = S
                    D.CheckFrom = datFrom.Date
                    D.CheckTo = datTo.Date
                    S.Drivers.Add(D)
                    Exit For
                End If
            Next
        Next

        ' Two steps per driver: reading with shifts, then the rules
        pbStatus.Value = 0
        pbStatus.Maximum = 2 * lstDrivers.CheckedItems.Count
        pbStatus.Visible = True
        lblStatus.Visible = True
        For Each S As Site In Sites
            For Each D As Driver In S.Drivers
                lblStatus.Text = Translate("Reading activities", "") & ": " & D.Name
                Application.DoEvents()
                If blnCancel Then pbStatus.Visible = False : Return False
                LoadActivities(D, datFrom.Date, datTo.Date)
                D.CreateShifts()
                pbStatus.Value += 1
            Next
        Next

        If blnShowDailyRest Then
            SitesSetDailyRest = New Collection
            For Each S As Site In Sites
                Dim SR As New Site(S.ID, S.Name)
                For Each D As Driver In S.Drivers
                    If D.SetDailyRestNumber > 0 Then SR.Activities.Add(D)
                Next
                If SR.Activities.Count > 0 Then SitesSetDailyRest.Add(SR)
            Next
            If SitesSetDailyRest.Count > 0 Then
                pbStatus.Visible = False
                frmDailyRests.Show()
                Return False
            End If
        End If

        For Each S As Site In Sites
            For Each D As Driver In S.Drivers
                lblStatus.Text = Translate("Evaluating", "") & ": " & D.Name
                Application.DoEvents()
                If blnCancel Then pbStatus.Visible = False : Return False
                ' Each checked item k of the list is rule k.
                For Each liInfringement As ListViewItem In lstInfringements.CheckedItems
                    D.EvaluateInfringement(strRules(liInfringement.Index), liInfringement.Index, blnInternationalCarriageOfPassengers)
                Next
                pbStatus.Value += 1
            Next
        Next
        pbStatus.Visible = False
        Return True
    End Function

    ''' <summary>
    ''' Reads the driver's activities from datFrom to datTo into Activities, and the same with the
    ''' 4 weeks after into FutureActivities (the weekly rules look ahead up to 27 days).
    ''' </summary>
    Private Sub LoadActivities(ByVal D As Driver, ByVal datFrom As Date, ByVal datTo As Date)
        Dim cmd As Object = GetCommand("SELECT StartTime, Duration, Activity, RegNumber, TwoDrivers FROM Driver_Activity" & _
                                       " WHERE DriverID = @DriverID AND StartTime >= @DateFrom AND StartTime < @DateTo ORDER BY StartTime", cnDB)
        cmd.Parameters.AddWithValue("@DriverID", D.ID)
        cmd.Parameters.AddWithValue("@DateFrom", datFrom)
        cmd.Parameters.AddWithValue("@DateTo", datTo.AddDays(29))
        Dim rd As DbDataReader = cmd.ExecuteReader
        While rd.Read
            ' Two lists of their own objects: CreateShifts joins and fills each list apart.
            D.FutureActivities.Add(NewActivity(rd))
            If rd("StartTime") < datTo.AddDays(1) Then D.Activities.Add(NewActivity(rd))
        End While
        rd.Close()
    End Sub

    Private Function NewActivity(ByVal rd As DbDataReader) As Activity
        Dim datStart As Date = rd("StartTime")
        Dim A As New Activity(Activity.GetActivityType(rd("Activity").ToString), datStart.Date, GetTime(datStart), rd("Duration"))
        A.Vehicle = rd("RegNumber").ToString
        A.TwoDrivers = rd("TwoDrivers")
        Return A
    End Function
End Module
