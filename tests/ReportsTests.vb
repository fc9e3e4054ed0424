Imports CrystalDecisions.CrystalReports.Engine
Imports Infringements.My

''' <summary>
''' Report windows (the checked reports with their data) and the reports database.
''' </summary>
Public Class ReportsTests

    ''' <summary>
    ''' Driver Novak of "Site A", evaluated from 4 to 6 March 2024: two shifts on the 4th and 5th, a
    ''' daily rest over the night, the 6th free, and two infringements (rules 0 and 3).
    ''' </summary>
    Private Shared Function EvaluatedSites() As Collection
        ' Loaded first because Expand later reads translated rule names from the main form's
        ' lists.
        LanguageTests.LoadShippedTexts("English")
        Dim drv As New Driver(1, "Novak")
        drv.CheckFrom = DateSerial(2024, 3, 4) : drv.CheckTo = DateSerial(2024, 3, 6)
        ' Each Activity takes type, day, start in minutes after midnight and duration. The driving
        ' on the 3rd falls before CheckFrom. On the 4th: driving 06:00–10:30, active to 11:15,
        ' driving to 16:15, passive to 17:15, then 780 minutes of rest to 06:15 on the 5th.
        ' Driving 06:15–08:15 follows, then a 2385-minute rest that ends at midnight after the
        ' 6th, leaving the 6th free.
        Dim acts() As Activity = {
            New Activity(Activity.ActivityType.Driving, DateSerial(2024, 3, 3), 360, 60),
            New Activity(Activity.ActivityType.Driving, DateSerial(2024, 3, 4), 360, 270),
            New Activity(Activity.ActivityType.Active, DateSerial(2024, 3, 4), 630, 45),
            New Activity(Activity.ActivityType.Driving, DateSerial(2024, 3, 4), 675, 300),
            New Activity(Activity.ActivityType.Passive, DateSerial(2024, 3, 4), 975, 60),
            New Activity(Activity.ActivityType.Rest, DateSerial(2024, 3, 4), 1035, 780),
            New Activity(Activity.ActivityType.Driving, DateSerial(2024, 3, 5), 375, 120),
            New Activity(Activity.ActivityType.Rest, DateSerial(2024, 3, 5), 495, 2385)}
        For i As Integer = 0 To 7
            ' Indexes 0–3 get BA-123, 4 and 6 get KE-9, and the two rests get no vehicle; the
            ' passive hour on KE-9 is the RVehicles row 16:15–17:15.
            acts(i).Vehicle = If(i < 4, "BA-123", If(i = 4 Or i = 6, "KE-9", Nothing))
            drv.Activities.Add(acts(i))
        Next
        ' Marks the whole 13-hour overnight rest as a daily rest, which RDetail shows as Rest Time
        ' 13:00.
        acts(5).ActivityParts.Add(New Activity.ActivityPart(Activity.ActivityPartType.DailyRest, 780))
        Dim s1 As New Shift With {.StartDate = DateSerial(2024, 3, 4), .StartTime = 360}
        ' Shift 1 takes activities 1 to 4, leaving out the earlier driving and the rest that
        ' follows; shift 2 holds only the driving on the 5th.
        For i As Integer = 1 To 4
            s1.Activities.Add(acts(i))
        Next
        Dim s2 As New Shift With {.StartDate = DateSerial(2024, 3, 5), .StartTime = 375}
        s2.Activities.Add(acts(6))
        drv.Shifts.Add(s1)
        drv.Shifts.Add(s2)
        ' StartTime 945 is 15:45; with Duration 30 the breach ends at 16:15, as the RInfringements
        ' and RDrivingActivity rows expect.
        drv.Infringements.Add(New Infringement With {.Type = 0, .StartDate = DateSerial(2024, 3, 4), .StartTime = 945, .Duration = 30, .Description = "Greater than 9h per working day"})
        drv.Infringements.Add(New Infringement With {.Type = 3, .StartDate = DateSerial(2024, 3, 5), .StartTime = 375, .Duration = 15, .Description = "Continuous driving time exceeded"})
        Dim objSite As New Site(1, "Site A")
        objSite.Drivers.Add(drv)
        Dim colSites As New Collection
        colSites.Add(objSite)
        Return colSites
    End Function

    ''' <summary>{4}, {5}, {6}: March dates; {R0}, {R3}: rule texts; {M}: March 2024; {d6}: day name.</summary>
    Private Shared Function Expand(ByVal s As String) As String
        ' Dates, month and day names are formatted with the current culture, so the expected
        ' strings match whatever culture the tests run under.
        For d As Integer = 4 To 6
            s = s.Replace("{" & d & "}", DateSerial(2024, 3, d).ToShortDateString)
        Next
        For Each r As Integer In {0, 3}
            ' Rule names come from the default instance of the main form, which My.Forms creates
            ' on first use.
            s = s.Replace("{R" & r & "}", MyProject.Forms.frmInfringementsTDCS.lstInfringements.Items(r).Text)
        Next
        Return s.Replace("{M}", Format(DateSerial(2024, 3, 1), "MMMM yyyy")).Replace("{d6}", Format(DateSerial(2024, 3, 6), "dddd"))
    End Function

    ''' <summary>
    ''' Each row gives a report tag, the expected row count of its table, the index of the row
    ''' checked and that row's fields joined with "|". RYearly's 11:30 of driving is 270+300+120
    ''' minutes, so the driving on the 3rd is excluded; its 52:45 of rest is 780+2385 minutes.
    ''' </summary>
    <Theory>
    <InlineData("RInfringements", 2, 0, "Novak|Site A|{R0}|{4} 15:45|{4} 16:15|00:30|Greater than 9h per working day")>
    <InlineData("RDrivingActivity", 4, 1, "Novak|{R0}||{4} 15:45|{4} 16:15|00:30|Greater than 9h per working day")>
    <InlineData("RDailyActivities", 2, 0, "Novak|{4} 06:00|{4} 17:15|09:30|00:45|01:00|00:00")>
    <InlineData("RDetail", 7, 4, "Novak|{4} 17:15|{5} 06:15|Rest Time|13:00|")>
    <InlineData("RDailyDrivers", 3, 0, "Novak|{4}|09:30|00:45|06:45|13:00|1")>
    <InlineData("RYearly", 1, 0, "Novak|{M}|11:30|00:45|01:00|52:45")>
    <InlineData("RVehicles", 3, 1, "Novak|KE-9|{4}|16:15|17:15")>
    <InlineData("RGraph", 3, 1, "Novak|{5}|00:00-06:15 Rest Time, 06:15-08:15 Driving, 08:15-24:00 Rest Time")>
    <InlineData("RFreeDays", 1, 0, "Novak|{6}|{d6}")>
    Public Sub ReportDataHoldsTheEvaluatedDriver(ByVal Tag As String, ByVal Rows As Integer, ByVal Row As Integer, ByVal Expected As String)
        ' ReportData builds a DataSet holding a table named after the tag, filled from the given
        ' sites.
        Dim t As DataTable = ReportData(Tag, EvaluatedSites()).Tables(Tag)
        Assert.Equal(Rows, t.Rows.Count)
        ' String.Join writes a null field as nothing, which is why RDetail's expected row ends in
        ' "|".
        Assert.Equal(Expand(Expected), String.Join("|", t.Rows(Row).ItemArray))
    End Sub

    <Fact>
    Public Sub CheckedReportsOpenInFrmReportsWithASecondLanguageCopy()
        ' Report windows that earlier tests' Create reports left open go first
        MyProject.Forms.frmReports.Dispose()
        ' Sites is the shared state ShowCheckedReports reads; it is cleared at the end so later
        ' tests do not see this driver.
        Sites = EvaluatedSites()
        ' A Slovak name for one column
        Dim rowDriver As DataRow = dsLanguage.Tables("Strings").NewRow
        rowDriver("EN") = "Driver" : rowDriver("English") = "Driver" : rowDriver("SK") = "Vodič" : rowDriver("Slovak") = "Vodič"
        dsLanguage.Tables("Strings").Rows.Add(rowDriver)
        Dim frm As frmInfringementsTDCS = MyProject.Forms.frmInfringementsTDCS
        For Each item As ListViewItem In frm.lstReports.Items
            ' Exactly these four tags are checked and every other report is unchecked, so
            ' leftovers from earlier tests cannot add windows.
            item.Checked = Array.IndexOf({"RInfringements", "RDetail", "RDailyActivities", "RBigReports"}, item.Tag) >= 0
        Next
        If Not frm.cmbReportsAdditionalLanguage.Items.Contains("Slovak") Then frm.cmbReportsAdditionalLanguage.Items.Add("Slovak")
        frm.cmbReportsAdditionalLanguage.SelectedItem = "Slovak"
        ' With the second language on, each report opens a second window whose title ends in
        ' "(Slovak)".
        frm.chkReportsAdditionalLanguage.Checked = True
        frm.ShowCheckedReports()
        ' Lets pending window messages run so the report windows exist as MDI children before they
        ' are counted.
        Application.DoEvents()

        ' Disposed, not closed: closing asks before it closes several windows.
        Using reports As frmReports = MyProject.Forms.frmReports
            Dim children() As Form = reports.MdiChildren
            Assert.True(reports.Visible)
            Assert.Equal(6, children.Length)
            For Each child As frmReport In children
                Dim rpt As ReportDocument = child.CrystalReportViewer1.ReportSource
                Dim blnCopy As Boolean = child.Text.EndsWith("(Slovak)")
                ' Only the Slovak copies carry the translated header Vodič; the originals keep
                ' Driver.
                Assert.Equal(If(blnCopy, "Vodič", "Driver"), rpt.DataSet.Tables(0).Columns(0).ColumnName)
                ' Or evaluates both flags, so this passes only when both the export and print
                ' buttons are hidden.
                Assert.False(child.CrystalReportViewer1.ShowExportButton Or child.CrystalReportViewer1.ShowPrintButton)
            Next
            Dim counts() As Integer = Array.ConvertAll(children, Function(c) CType(CType(c, frmReport).CrystalReportViewer1.ReportSource, ReportDocument).DataSet.Tables(0).Rows.Count)
            ' Sorted because the order of the MDI children is not relied on; the counts 2 and 7
            ' pair up with the RInfringements, RDailyActivities and RDetail row counts in the
            ' theory above.
            Array.Sort(counts)
            Assert.Equal({2, 2, 2, 2, 7, 7}, counts)
        End Using
        ' Resets the main form's second-language switch, which outlives the test on the default
        ' instance.
        frm.chkReportsAdditionalLanguage.Checked = False
        Sites = Nothing
    End Sub

    <Theory>
    <InlineData("", "Monthly A,Monthly A,Monthly B")>
    <InlineData("Report", "Monthly B")>
    <InlineData("Month", "Monthly A")>
    <InlineData("Period", "Monthly B")>
    Public Sub ReportsDatabaseFilters(ByVal Filter As String, ByVal Expected As String)
        LanguageTests.LoadShippedTexts("English")
        Dim ds As New dsReports
        Dim t As DataTable = ds.Tables("tblInfringementsReports")
        ' Three monthly rows share the last two fields' values; the Other row differs in them and
        ' is missing from every expected list, even with no filter.
        t.Rows.Add(Nothing, "Monthly A", DateSerial(2024, 3, 1), DateSerial(2024, 3, 31), DateSerial(2024, 4, 1), "1", "N1", Nothing, True)
        t.Rows.Add(Nothing, "Monthly B", DateSerial(2024, 4, 1), DateSerial(2024, 4, 30), DateSerial(2024, 5, 1), "1", "N1", Nothing, True)
        t.Rows.Add(Nothing, "Monthly A", DateSerial(2024, 5, 1), DateSerial(2024, 5, 31), DateSerial(2024, 6, 1), "1", "N1", Nothing, True)
        t.Rows.Add(Nothing, "Other", DateSerial(2024, 3, 5), DateSerial(2024, 3, 10), DateSerial(2024, 3, 11), "2", "N2", Nothing, False)
        IO.Directory.CreateDirectory(AppPath)
        ' The table is written as rep.xml under AppPath, which is created first in case no earlier
        ' test made it.
        ds.WriteXml(AppPath & "\rep.xml")

        Dim frm As New frmReportsDB
        frm.Show()
        ' Month keeps only the March copy of Monthly A. Period spans 10 April to 10 May, yet
        ' Monthly B alone is listed although the May row's range also overlaps it; only Monthly
        ' B's third date falls inside the period.
        Select Case Filter
            Case "Report"
                frm.cmbReports.SelectedItem = "Monthly B"
                frm.chkReport.Checked = True
            Case "Month"
                frm.udPeriodMonth.Value = 3
                frm.udPeriodYear.Value = 2024
                frm.chkMonth.Checked = True
            Case "Period"
                frm.dtpPeriodFrom.Value = DateSerial(2024, 4, 10)
                frm.dtpPeriodTo.Value = DateSerial(2024, 5, 10)
                frm.chkPeriod.Checked = True
        End Select
        Dim names As New List(Of String)
        For Each item As ListViewItem In frm.lstReports.Items
            names.Add(item.Text)
        Next
        ' The names are collected before Dispose, and joining keeps duplicates and list order, so
        ' the two Monthly A entries both count.
        frm.Dispose()
        Assert.Equal(Expected, String.Join(",", names))
    End Sub
End Class
