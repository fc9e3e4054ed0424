Imports Infringements.My

''' <summary>
''' Create reports (frmInfringementsTDCS) and Evaluate (frmInfringements): the checked drivers
''' evaluated from the catalog, the results on the evaluation tab.
''' </summary>
Public Class EvaluationTests

    ' A week of Lukáš Baláž's in the example data: 5 h continuous driving on 1.12., 11 h driving on
    ' 2.12. and a 7 h daily rest from 3.12. 22:00.
    Private Shared ReadOnly Week() As String = {
        "2026-11-30 06:00 2/15 1/150 6/45 1/120 2/30 5/30 6/45 1/135 2/30",
        "2026-12-01 06:00 2/15 1/300 6/45 1/120 2/30",
        "2026-12-02 05:00 2/15 1/240 6/45 1/240 6/45 1/180 2/15",
        "2026-12-03 10:00 2/15 1/180 6/45 1/180 5/60 6/45 1/150 2/45",
        "2026-12-04 05:00 2/15 1/120 6/45 1/120 2/30 5/30 6/45 1/135 2/30",
        "2026-12-07 00:00"}

    ' The program started as a user starts it; the catalog holds the week for driver 6 at site 2,
    ' and the wizard has them checked, with the week as the period.
    Private Shared Function Started() As frmInfringementsTDCS
        Dim frm As frmInfringementsTDCS = WizardTests.OpenProgram()
        WizardTests.Exec("DELETE FROM Driver_Activity")
        CheckWeek(frm.lstSites, frm.lstDrivers, frm.dtpPeriodIndividualFrom, frm.dtpPeriodIndividualTo)
        frm.optPeriodIndividual.Checked = True
        ListSelectAll(frm.lstInfringements)
        For Each P As PlannedActivity In PlannedActivity.Days(Week)
            WizardTests.Exec("INSERT INTO Driver_Activity (DriverID, SiteID, StartTime, Duration, Activity) VALUES (6, 2, @p0, @p1, @p2)", P.Start, P.Minutes, P.Code)
        Next
        Return frm
    End Function

    ' Site 2 and driver 6 checked (the wizard lists fill them from the catalog), the week as the period
    Private Shared Sub CheckWeek(ByVal lstSites As ListView, ByVal lstDrivers As ListView, ByVal dtpFrom As DateTimePicker, ByVal dtpTo As DateTimePicker)
        lstSites.Items.Clear()
        lstSites.Items.Add(New ListViewItem("Košice") With {.Tag = 2}).Checked = True
        lstDrivers.Items.Clear()
        lstDrivers.Items.Add(New ListViewItem("Lukáš Baláž") With {.Tag = 6}).Checked = True
        dtpFrom.Value = #11/30/2026#
        dtpTo.Value = #12/6/2026#
    End Sub

    <Fact>
    Public Sub CreateReportsShowsTheDriversInfringementsAndShifts()
        Dim frm As frmInfringementsTDCS = Started()
        Try
            frm.cmbEvaluatedBy.Text = "Tester"
            frm.btnCreateReports.PerformClick()

            Assert.True(frm.cmbEvaluatedBy.Items.Contains("Tester"))
            Assert.Same(frm.tabEvaluation, frm.tabWizard.SelectedTab)
            Assert.Equal(1, frm.lstDriversEvaluation.Items.Count)
            Assert.Equal("Lukáš Baláž", frm.lstDriversEvaluation.Items(0).Text)
            Assert.Equal("3", frm.lstDriversEvaluation.Items(0).SubItems(2).Text)

            frm.lstDriversEvaluation.Items(0).Selected = True
            Application.DoEvents()
            ' Five shifts and the totals; the first shift's nine activities and its graph
            Assert.Equal(6, frm.lstShiftsTotal.Items.Count)
            ' The totals stand under the shifts' columns: the total duration under Duration
            Assert.Equal(GetTimeString(frm.SelectedDriver.ShiftsTotal(Driver.ShiftsTotalType.Duration, Activity.ActivityType.Unknown)), frm.lstShiftsTotal.Items(5).SubItems(2).Text)
            Assert.Equal(9, frm.lstActivities.Items.Count)
            Assert.StartsWith("Lukáš Baláž ", frm.ShiftGraph1.Caption)
            Assert.Equal(44, frm.lstActivitiesAll.Items.Count)
            frm.udShift.Value = 3
            Assert.Equal(7, frm.lstActivities.Items.Count)
            ' A header click sorts the list ascending, a second click descending
            Dim OnColumnClick As Reflection.MethodInfo = GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            OnColumnClick.Invoke(frm.lstDriversEvaluation, {New ColumnClickEventArgs(2)})
            Assert.Equal(SortOrder.Ascending, CType(frm.lstDriversEvaluation.ListViewItemSorter, ListViewColumnSorter).Order)
            OnColumnClick.Invoke(frm.lstDriversEvaluation, {New ColumnClickEventArgs(2)})
            Assert.Equal(SortOrder.Descending, CType(frm.lstDriversEvaluation.ListViewItemSorter, ListViewColumnSorter).Order)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CreateReportsRefusesWithoutDrivers()
        Dim frm As frmInfringementsTDCS = Started()
        Dim intMessages As Integer = 0
        Dim tmr As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In System.Windows.Forms.Application.OpenForms
                                     If f.GetType.Name = "MessageBoxForm" Then intMessages += 1 : f.Close() : Exit For
                                 Next
                             End Sub
        Try
            ListSelectNone(frm.lstDrivers)
            frm.btnCreateReports.PerformClick()

            Assert.Equal(1, intMessages)
            Assert.False(frm.tabWizard.TabPages.Contains(frm.tabEvaluation))
        Finally
            tmr.Dispose()
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UncertainDailyRestsAreAskedFirst()
        SaveSetting("Infringements", "Driver", "SetDailyRestByDefault", True)
        Dim frm As frmInfringementsTDCS = Started()
        Try
            frm.btnCreateReports.PerformClick()
            ' The 7 h rest may be a daily rest: frmDailyRests asks, and its Continue evaluates.
            Assert.True(MyProject.Forms.frmDailyRests.Visible)
            Assert.False(frm.tabWizard.TabPages.Contains(frm.tabEvaluation))

            MyProject.Forms.frmDailyRests.btnContinue.PerformClick()

            Assert.Same(frm.tabEvaluation, frm.tabWizard.SelectedTab)
            Assert.Equal(1, frm.lstDriversEvaluation.Items.Count)
        Finally
            DeleteSetting("Infringements", "Driver", "SetDailyRestByDefault")
            IO.File.Delete(AppPath & "\dsDR.xml")
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EvaluateEvaluatesFrmInfringementsLists()
        Started().Close()
        Dim frm As New frmInfringements
        CheckWeek(frm.lstSites, frm.lstDrivers, frm.dtpPeriodIndividualFrom, frm.dtpPeriodIndividualTo)
        frm.optPeriodIndividual.Checked = True

        frm.btnPreview_Click(Nothing, Nothing)

        Assert.Equal(3, Sites(1).Driver(1).Infringements.Count)
        Assert.True(frm.btnEvaluationDetails.Enabled)
        frm.Dispose()
    End Sub
End Class
