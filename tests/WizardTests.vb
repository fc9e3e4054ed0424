Imports Infringements.My

''' <summary>
''' The wizard of frmInfringementsTDCS filled from the TDCS catalog (the stand-in's, made from the
''' schema), with a few rows the tests add through the program's connection.
''' </summary>
Public Class WizardTests

    ''' <summary>
    ''' The flag is set once AddRows has run, so the rows go into the shared catalog only once
    ''' however many tests open the wizard.
    ''' </summary>
    Private Shared blnRows As Boolean

    ' Opens the program as a user does; the registration dialog is answered with demo mode.
    Friend Shared Function OpenProgram() As frmInfringementsTDCS
        ' The start form hands over to the TDCS window during DoEvents, and the registration
        ' dialog is answered only while the closer is live.
        Using New DialogCloser("frmRegistration", "btnContinueInDemoMode")
            MyProject.Forms.frmInfringements.Show()
            Application.DoEvents()
        End Using
        Return MyProject.Forms.frmInfringementsTDCS
    End Function

    Private Shared Function OpenWizard() As frmInfringementsTDCS
        Dim frm As frmInfringementsTDCS = OpenProgram()
        If Not blnRows Then AddRows()
        ' FillSites runs after AddRows, so the site list includes the added rows.
        frm.FillSites()
        Return frm
    End Function

    Friend Shared Sub Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        ' Parameters are named @p0, @p1 and so on by their position in values, matching the
        ' placeholders written in sql.
        Dim cmd As Common.DbCommand = GetCommand(sql, cnDB)
        For i As Integer = 0 To values.Length - 1
            Dim p As Common.DbParameter = cmd.CreateParameter
            p.ParameterName = "@p" & i
            p.Value = values(i)
            cmd.Parameters.Add(p)
        Next
        cmd.ExecuteNonQuery()
    End Sub

    ' Site 901 with five drivers and a vehicle; site 902 only with a driver whose status
    ' (MeasurementD: driver_statusID = 1) keeps the site out of the list. Driver 901 ("Wa") works
    ' two days ago (twice), the others in March 2020. An incident at site 901 holds infringements of
    ' driver 902 (twice) and points at the vehicle's activities.
    Private Shared Sub AddRows()
        Exec("INSERT INTO Sites (SiteId, SiteName) VALUES (901, 'Wizard site'), (902, 'Wizard site off')")
        Exec("INSERT INTO Drivers (SiteId, driverID, driver_statusID) VALUES (902, 906, 0)")
        For i As Integer = 901 To 905
            ' ChrW(AscW("a") + i - 901) gives surnames "Wa" for 901 through "We" for 905, with
            ' keys K901 to K905.
            Exec("INSERT INTO Driver (DriverID, Forename, Surname, KeyNo) VALUES (@p0, 'Test', @p1, @p2)", i, "W" & ChrW(AscW("a"c) + i - 901), "K" & i)
            Exec("INSERT INTO Drivers (SiteId, driverID) VALUES (901, @p0)", i)
            ' Only driver 901 works recently, so a last-days period finds it while the fixed older
            ' month finds the other four.
            Dim datStart As Date = If(i = 901, Today.AddDays(-2), New Date(2020, 3, 10))
            ' Each driver gets two one-hour activities, '1' from 06:00 and '6' from 07:00.
            Exec("INSERT INTO Driver_Activity (DriverID, SiteID, StartTime, Duration, Activity) VALUES (@p0, 901, @p1, 60, '1'), (@p0, 901, @p2, 60, '6')", i, datStart.AddHours(6), datStart.AddHours(7))
        Next
        Exec("INSERT INTO Vehicle (VehicleID, RegNumber) VALUES (901, 'WZ-901')")
        Exec("INSERT INTO Vehicles (SiteId, registrationNumber) VALUES (901, 'WZ-901')")
        ' The vehicle works two days ago and yesterday, so the latest date shown for it is
        ' yesterday.
        Exec("INSERT INTO Vehicle_Activity (VehicleID, SiteID, CurrentSiteID, StartTime, Duration, Activity) VALUES (901, 901, 901, @p0, 60, '1'), (901, 901, 901, @p1, 60, '1')", Today.AddDays(-2), Today.AddDays(-1))
        Exec("INSERT INTO Incident (SiteID) VALUES (901)")
        ' UNION ALL keeps both infringement rows for driver 902 on the newest incident. The
        ' controller view must still list that driver only once.
        Exec("INSERT INTO Infringements (DriverID, IncidentID) SELECT 902, MAX(IncidentID) FROM Incident UNION ALL SELECT 902, MAX(IncidentID) FROM Incident")
        Exec("UPDATE Vehicle_Activity SET CurrentIncidentID = (SELECT MAX(IncidentID) FROM Incident) WHERE VehicleID = 901")
        blnRows = True
    End Sub

    Private Shared Sub CheckSite(ByVal frm As frmInfringementsTDCS)
        ' All sites are unchecked first and then only site 901 is checked, so both lists reflect
        ' that site alone.
        ListSelectNone(frm.lstSites)
        For Each lvi As ListViewItem In frm.lstSites.Items
            If CInt(lvi.Tag) = 901 Then lvi.Checked = True
        Next
    End Sub

    ' Column 4 of both lists says whether there is activity in the period.
    Private Shared Function HasActivity(ByVal lst As ListView, ByVal strName As String) As Boolean
        For Each lvi As ListViewItem In lst.Items
            ' The result is compared with the translated yes text, so it follows the loaded
            ' language. A name that is not listed throws instead of returning False.
            If lvi.Text = strName Then Return lvi.SubItems(4).Text = Translate("S_HAS_ACTIVITY_YES", "")
        Next
        Throw New Xunit.Sdk.XunitException(strName & " is not listed")
    End Function

    <Fact>
    Public Sub FillSitesListsTheSitesWithAMatchingDriverOrVehicle()
        Dim frm As frmInfringementsTDCS = OpenWizard()
        Dim names As New List(Of String)
        For Each lvi As ListViewItem In frm.lstSites.Items
            names.Add(lvi.Text)
        Next
        frm.Close()
        ' Site 902 has only a driver whose status excludes it, so it must not appear.
        Assert.Contains("Wizard site", names)
        Assert.DoesNotContain("Wizard site off", names)
    End Sub

    <Fact>
    Public Sub CheckingASiteListsItsDriversAndVehiclesWithActivityForThePeriod()
        Dim frm As frmInfringementsTDCS = OpenWizard()
        CheckSite(frm)
        frm.optPeriodMonth.Checked = True
        frm.udPeriodYear.Value = 2020
        frm.udPeriodMonth.Value = 3
        ' In the older month only the other drivers have activity. Wa and the vehicle work
        ' recently, so they have none there.
        Assert.False(HasActivity(frm.lstDrivers, "Test Wa"))
        Assert.True(HasActivity(frm.lstDrivers, "Test Wb"))
        Assert.False(HasActivity(frm.lstVehicles, "WZ-901"))
        ' Switching the period option alone recomputes both lists.
        frm.udPeriodLastDays.Value = 28
        ' Twenty-eight days cover the activity two days ago but not the older month.
        frm.optPeriodLastDays.Checked = True
        Assert.True(HasActivity(frm.lstDrivers, "Test Wa"))
        Assert.False(HasActivity(frm.lstDrivers, "Test Wb"))
        Assert.True(HasActivity(frm.lstVehicles, "WZ-901"))
        ' The vehicle is listed once even though it has two activity rows.
        Assert.Equal(1, frm.lstVehicles.Items.Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub UnregisteredListsAtMostFourDriversEachOnce()
        Dim frm As frmInfringementsTDCS = OpenWizard()
        CheckSite(frm)
        Dim names As New List(Of String)
        For Each lvi As ListViewItem In frm.lstDrivers.Items
            names.Add(lvi.Text)
        Next
        frm.Close()
        ' Site 901 has five drivers but only the first four, Wa to Wd, are listed in demo mode.
        ' Each appears once although it has two activity rows.
        Assert.Equal({"Test Wa", "Test Wb", "Test Wc", "Test Wd"}, names)
    End Sub

    <Fact>
    Public Sub ControllersSeeTheDriversAndVehiclesWithInfringementsAtTheSite()
        Dim frm As frmInfringementsTDCS = OpenWizard()
        ' Controller is on only while the site is checked, so the lists are built in controller
        ' view. Finally turns it off again so later tests keep the normal view.
        Controller = True
        Try
            CheckSite(frm)
        Finally
            Controller = False
        End Try
        ' Only Wb (driver 902) has infringements, and column 2 shows its activity day.
        Assert.Equal({"Test Wb"}, frm.lstDrivers.Items.Cast(Of ListViewItem).Select(Function(lvi) lvi.Text))
        Assert.Equal(New Date(2020, 3, 10).ToShortDateString, frm.lstDrivers.Items(0).SubItems(2).Text)
        Assert.Equal({"WZ-901"}, frm.lstVehicles.Items.Cast(Of ListViewItem).Select(Function(lvi) lvi.Text))
        ' The vehicle tag pairs vehicle 901 with site 901, and column 3 shows its last activity,
        ' yesterday.
        Assert.Equal("901 : 901", frm.lstVehicles.Items(0).Tag)
        Assert.Equal(Today.AddDays(-1).ToShortDateString, frm.lstVehicles.Items(0).SubItems(3).Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub GetSelectedDateFollowsThePeriodOption()
        Using frm As New frmInfringementsTDCS
            Dim datFrom, datTo As Date
            frm.optPeriodMonth.Checked = True
            frm.udPeriodYear.Value = 2024
            frm.udPeriodMonth.Value = 2
            ' The year is a leap year, so the chosen February ends on the 29th.
            frm.GetSelectedDate(datFrom, datTo)
            Assert.Equal({New Date(2024, 2, 1), New Date(2024, 2, 29)}, {datFrom, datTo})
            frm.optPeriodIndividual.Checked = True
            frm.dtpPeriodIndividualTo.Value = New Date(2024, 3, 9)
            frm.dtpPeriodIndividualFrom.Value = New Date(2024, 3, 5)
            frm.GetSelectedDate(datFrom, datTo)
            ' Only the date parts are compared, because the picked values can carry a time of day.
            Assert.Equal({New Date(2024, 3, 5), New Date(2024, 3, 9)}, {datFrom.Date, datTo.Date})
            frm.optPeriodLastDays.Checked = True
            frm.udPeriodLastDays.Value = 7
            frm.GetSelectedDate(datFrom, datTo)
            ' Last N days runs from N days before today up to today, both at midnight.
            Assert.Equal({Today.AddDays(-7), Today}, {datFrom, datTo})
            ' The vehicles' period type, changed by keyboard too, sets the drivers' one.
            frm.cmbPeriodTypeVehicles.SelectedIndex = 1
            ' Index 1 in both period-type boxes matches the month option.
            Assert.Equal(1, frm.cmbPeriodType.SelectedIndex)
            Assert.True(frm.optPeriodMonth.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ChoicesSurviveARestart()
        Dim frm As frmInfringementsTDCS = OpenWizard()
        frm.cmbWizardType.SelectedIndex = 1
        frm.optPeriodIndividual.Checked = True
        frm.dtpPeriodIndividualTo.Value = New Date(2024, 3, 9)
        frm.dtpPeriodIndividualFrom.Value = New Date(2024, 3, 5)
        frm.chkUTC.Checked = False
        frm.lstReports.Items(3).Checked = True
        frm.lstInfringements.Items(2).Checked = False
        frm.lstEventsFaults.Items(1).Checked = False
        frm.cmbEvaluatedBy.Text = "Tester"
        ' Closing the form stores the choices, which the reopened wizard shows again.
        frm.Close()

        frm = OpenWizard()
        Assert.Equal(1, frm.cmbWizardType.SelectedIndex)
        Assert.True(frm.optPeriodIndividual.Checked)
        Assert.Equal(New Date(2024, 3, 5), frm.dtpPeriodIndividualFrom.Value.Date)
        Assert.Equal(New Date(2024, 3, 9), frm.dtpPeriodIndividualTo.Value.Date)
        Assert.False(frm.chkUTC.Checked)
        Assert.True(frm.lstReports.Items(3).Checked)
        Assert.False(frm.lstInfringements.Items(2).Checked)
        Assert.True(frm.lstInfringements.Items(3).Checked)
        Assert.False(frm.lstEventsFaults.Items(1).Checked)
        ' The events and faults list keeps its full length after the reload.
        Assert.Equal(32, frm.lstEventsFaults.Items.Count)
        Assert.Equal("Tester", frm.cmbEvaluatedBy.Text)
        ' The first-run choices go back, for the tests that follow.
        frm.cmbWizardType.SelectedIndex = 0
        frm.optPeriodMonth.Checked = True
        frm.chkUTC.Checked = True
        frm.lstReports.Items(3).Checked = False
        frm.cmbEvaluatedBy.Text = ""
        frm.Close()
    End Sub
End Class
