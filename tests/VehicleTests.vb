Imports CrystalDecisions.CrystalReports.Engine
Imports Infringements.My

''' <summary>
''' The vehicle-side reports of Create reports (speed, vehicle data and distance, GPS) from the
''' vehicle records of the catalog, and the over-speed rule.
''' </summary>
Public Class VehicleTests

    ' Lukáš Baláž (driver 6, site 2) drives TV-801 on 1.12.2026 from 06:00 to 07:00, speed a
    ' minute: 80, five minutes at 95 (limit 90) from 06:10, 85, then from 06:21 twenty-five
    ' minutes at 0, and 80 again. Positions: 06:00 at the depot, 07:00 about 60 km east with the
    ' odometer 40 km on and no name, and still there on 3.12. at 08:00 (named).
    Private Shared Function Started() As frmInfringementsTDCS
        ' The speed, position and activity tables are emptied, and so are the rows of vehicle 801
        ' and driver 6. Each test then starts from the same data, whatever earlier tests inserted.
        Dim frm As frmInfringementsTDCS = WizardTests.OpenProgram()
        WizardTests.Exec("DELETE FROM Driver_Activity")
        WizardTests.Exec("DELETE FROM tSpeed")
        WizardTests.Exec("DELETE FROM tVehAct")
        WizardTests.Exec("DELETE FROM Vehicle WHERE VehicleID = 801")
        WizardTests.Exec("DELETE FROM Vehicle_Activity WHERE VehicleID = 801")
        WizardTests.Exec("DELETE FROM Driver WHERE DriverID = 6")
        WizardTests.Exec("INSERT INTO Driver (DriverID, Forename, Surname) VALUES (6, 'Lukáš', 'Baláž')")
        ' MaxRychlost 90 is the limit the over-speed rule compares against, so the 95 samples
        ' exceed it by 5. PoslenaKalibracia comes back as field 18 of the vehicle data report.
        WizardTests.Exec("INSERT INTO Vehicle (VehicleID, RegNumber, KeyNo, MaxRychlost, TypTachografu, PoslenaKalibracia) VALUES (801, 'TV-801', 'VIN801', 90, 'Unit 2', @p0)", #3/1/2026#)
        WizardTests.Exec("INSERT INTO Vehicle_Activity (VehicleID, SiteID, CurrentSiteID, StartTime, Duration, Activity, DriverID) VALUES (801, 2, 2, @p0, 60, '1', 6)", #12/1/2026 6:00:00 AM#)
        ' The second row is activity '6' from 07:00 lasting 2820 minutes, which is 47 hours. It
        ' ends at 08:00 two days later, the time of the last GPS position.
        WizardTests.Exec("INSERT INTO Driver_Activity (DriverID, SiteID, StartTime, Duration, Activity, RegNumber) VALUES (6, 2, @p0, 60, '1', 'TV-801'), (6, 2, @p1, 2820, '6', NULL)", #12/1/2026 6:00:00 AM#, #12/1/2026 7:00:00 AM#)
        For intMinute As Integer = 0 To 59
            ' Minutes 0 to 9 give 80, 10 to 14 give 95, 15 to 20 give 85, 21 to 45 give 0, and 46
            ' to 59 give 80. HOD stays 6 because the minute never reaches 60.
            Dim intSpeed As Integer = If(intMinute < 10, 80, If(intMinute < 15, 95, If(intMinute < 21, 85, If(intMinute < 46, 0, 80))))
            WizardTests.Exec("INSERT INTO tSpeed (RID, DATUM, HOD, MIN, r) VALUES (801, @p0, @p1, @p2, @p3)", #12/1/2026#, 6 + intMinute \ 60, intMinute Mod 60, intSpeed)
        Next
        ' There are three positions: the named depot at 1000 km, a point 0.8 degrees east at 1040
        ' km with no name, and the same point two days later with a name and no driver.
        WizardTests.Exec("INSERT INTO tVehAct (RID, DAT, KM, VLOC, LOC, DRV) VALUES (801, @p0, 1000, '48.00000 17.00000', 'Depot', 6), (801, @p1, 1040, '48.00000 17.80000', NULL, 6), (801, @p2, 1040, '48.00000 17.80000', 'Trnava', NULL)",
             #12/1/2026 6:00:00 AM#, #12/1/2026 7:00:00 AM#, #12/3/2026 8:00:00 AM#)

        frm.lstSites.Items.Clear()
        ' Tags carry the IDs the reports select by: site 2 and driver 6. The vehicle's tag uses
        ' the same "vehicle : site" form that the wizard gives its own vehicle items.
        frm.lstSites.Items.Add(New ListViewItem("Košice") With {.Tag = 2}).Checked = True
        frm.lstDrivers.Items.Clear()
        frm.lstDrivers.Items.Add(New ListViewItem("Lukáš Baláž") With {.Tag = 6}).Checked = True
        frm.lstVehicles.Items.Clear()
        frm.lstVehicles.Items.Add(New ListViewItem("TV-801") With {.Tag = "801 : 2"}).Checked = True
        ' The period runs from the first day through the third, so the 07:00 position and the
        ' later 08:00 one both fall inside it.
        frm.dtpPeriodIndividualFrom.Value = #12/1/2026#
        frm.dtpPeriodIndividualTo.Value = #12/3/2026#
        frm.optPeriodIndividual.Checked = True
        ListSelectAll(frm.lstInfringements)
        Return frm
    End Function

    ' Checks the reports, presses Create reports and gives each report window's rows by its tag
    Private Shared Function CreateReports(ByVal frm As frmInfringementsTDCS, ByVal ParamArray Tags() As String) As Dictionary(Of String, String())
        ' A report is checked only when its Tag is among Tags, and every other report is
        ' unchecked. Reports left checked by earlier tests therefore do not run.
        For Each item As ListViewItem In frm.lstReports.Items
            item.Checked = Array.IndexOf(Tags, item.Tag) >= 0
        Next
        ' Report windows of earlier runs go first
        MyProject.Forms.frmReports.Dispose()
        frm.chkReportsAdditionalLanguage.Checked = False
        frm.btnCreateReports.PerformClick()
        ' DoEvents lets the report windows open before their MDI children are read.
        Application.DoEvents()
        Dim dicRows As New Dictionary(Of String, String())
        ' Using disposes the report container once its rows are read, so the next call starts
        ' without windows.
        Using reports As frmReports = MyProject.Forms.frmReports
            For Each child As frmReport In reports.MdiChildren
                Dim t As DataTable = CType(child.CrystalReportViewer1.ReportSource, ReportDocument).DataSet.Tables(0)
                ' The table name is the key, for example "SpeedProfile", and each row becomes its
                ' fields joined by "|". Add throws if two windows carry the same table name.
                dicRows.Add(t.TableName, Array.ConvertAll(t.Select, Function(r) String.Join("|", r.ItemArray)))
            Next
        End Using
        Return dicRows
    End Function

    <Fact>
    Public Sub SpeedReportsShowTheProfileAndTheEpisodes()
        Dim frm As frmInfringementsTDCS = Started()
        Try
            frm.dtpDetailSpeedFrom.Value = #12/1/2026#
            frm.dtpDetailSpeedTo.Value = #12/1/2026#
            frm.udMinimumOverspeed.Value = 1
            frm.chkImmediateSpeed.Checked = True
            frm.udImmediateSpeed.Value = 60
            frm.udImmediateSpeedTime.Value = 20
            frm.optImmediateSpeedMinutes.Checked = True
            ' The 95 samples against limit 90 give one 5-minute over-speed episode. The fall from
            ' 85 to 0 at 06:21, held for 25 minutes, meets the 60 and 20-minute drop settings and
            ' gives the second episode.
            Dim dicRows As Dictionary(Of String, String()) = CreateReports(frm, "SpeedProfile", "RSpeeding")

            Dim strDay As String = #12/1/2026#.ToShortDateString
            ' The profile has one row per minute sample, 60 in all; row 10 is 06:10, the first
            ' minute at 95.
            Assert.Equal(60, dicRows("SpeedProfile").Length)
            Assert.Equal("Lukáš Baláž|TV-801|" & strDay & "|06:10|95|90", dicRows("SpeedProfile")(10))
            ' Each episode has a summary row and a detail row. The totals row counts 2 episodes
            ' and 5 + 25 = 30 minutes.
            Assert.Equal({"Lukáš Baláž||90|1||00:05|95|95", "Lukáš Baláž|TV-801|90||" & strDay & " 06:10|00:05|95|95",
                          "Lukáš Baláž||Sudden speed drop|1||00:25|85|85", "Lukáš Baláž|TV-801|Sudden speed drop||" & strDay & " 06:21|00:25|85|0",
                          "Lukáš Baláž||Totals|2||00:30||"}, dicRows("RSpeeding"))

            ' The evaluation tab marks the speed chart of a driver with over-speeds
            frm.lstDriversEvaluation.Items(0).Selected = True
            ' DoEvents lets the selection handler set the tab image before it is read.
            Application.DoEvents()
            Assert.Equal(0, frm.tabSpeedChart.ImageIndex)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub VehicleDataAndDistanceReportsShowTheVehicleRecords()
        Dim frm As frmInfringementsTDCS = Started()
        Try
            Dim dicRows As Dictionary(Of String, String()) = CreateReports(frm, "RVehicleData", "RSpeedGraph", "RKmCheck", "RImmobilization")

            Dim strFrom As String = #12/1/2026#.ToShortDateString, strTo As String = #12/3/2026#.ToShortDateString
            Dim strVehicle() As String = Split(dicRows("RVehicleData")(0), "|")
            ' The first ten fields are key number, registration, site, first and last record time,
            ' limit 90 and tachograph type.
            Assert.Equal({"VIN801", "TV-801", "Košice", #12/1/2026 6:00:00 AM#.ToString, #12/3/2026 8:00:00 AM#.ToString, "", "90", "", "", "Unit 2"}, strVehicle.Take(10).ToArray)
            Assert.Equal(#3/1/2026#.ToShortDateString, strVehicle(18))
            ' The average of 48 comes from (10×80 + 5×95 + 6×85 + 25×0 + 14×80) / 60 = 2905 / 60,
            ' which rounds to 48. The maximum is 95 over one hour.
            Assert.Equal({"Lukáš Baláž|TV-801|" & strFrom & "|01:00|01:00|95|48|06 h 48"}, dicRows("RSpeedGraph"))
            ' 40 km on the odometer, 60 km between the GPS positions
            Assert.Equal({"TV-801|" & strFrom & "|1000|1040|40|60|-20", "TV-801|" & strTo & "|1040|1040|0|0|0"}, dicRows("RKmCheck"))
            ' Standing from 07:00 to 08:00 two days later is 49 hours, shown as 49:00 at odometer
            ' 1040 and the last GPS point.
            Assert.Equal({"TV-801|" & strFrom & " 07:00|" & strTo & " 08:00|49:00|1040|48.00000 17.80000|Lukáš Baláž"}, dicRows("RImmobilization"))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub GPSReportsNeedOnlyAVehicle()
        Dim frm As frmInfringementsTDCS = Started()
        Try
            ' No driver is checked, yet the GPS reports still come out from the vehicle alone.
            ListSelectNone(frm.lstDrivers)
            Dim dicRows As Dictionary(Of String, String()) = CreateReports(frm, "RGPS", "RGpsLiteral", "RBigReports")

            Dim strFrom As String = #12/1/2026#.ToShortDateString
            ' Three reports are checked but only two tables come back, so RBigReports opens no
            ' window with this data.
            Assert.Equal(2, dicRows.Count)
            ' RGPS holds only the unnamed 07:00 position. RGpsLiteral holds the two named ones,
            ' and the later one has no driver.
            Assert.Equal({"TV-801|" & strFrom & " 07:00|48.00000 17.80000||1040|Lukáš Baláž"}, dicRows("RGPS"))
            Assert.Equal({"TV-801|" & strFrom & " 06:00|48.00000 17.00000|Depot|1000|Lukáš Baláž", "TV-801|" & #12/3/2026#.ToShortDateString & " 08:00|48.00000 17.80000|Trnava|1040|"}, dicRows("RGpsLiteral"))
        Finally
            frm.Close()
        End Try
    End Sub

    ' Speeds a minute from 10:00 ("-" a minute without a sample); a block as "start duration
    ' maximum average limit"
    <Theory>
    <InlineData("80 93 94 80", 3, 0, 0, "10:01 2 94 94 90")>
    <InlineData("80 93 94 80", 4, 0, 0, "10:02 1 94 94 90")>
    <InlineData("95 - 95", 0, 0, 0, "10:00 1 95 95 90,10:02 1 95 95 90")>
    <InlineData("85 0 0 0 80", 0, 60, 2, "10:01 3 85 0 0")>
    <InlineData("85 0 0 0 80", 0, 60, 3, "")>
    <InlineData("85 0 0 0 80", 0, 0, 2, "")>
    <InlineData("50 0 0 0 80", 0, 60, 2, "")>
    Public Sub OverSpeedBlocksFollowTheSpeedOptions(ByVal Speeds As String, ByVal MinimumOverspeed As Integer, ByVal ImmediateSpeed As Integer, ByVal ImmediateSpeedTime As Integer, ByVal Expected As String)
        Dim samples As New List(Of KeyValuePair(Of Date, Integer))
        Dim strSpeeds() As String = Split(Speeds, " ")
        For i As Integer = 0 To strSpeeds.Length - 1
            ' "-" skips a minute, so "95 - 95" gives samples at 10:00 and 10:02. The gap splits
            ' them into two one-minute blocks.
            If strSpeeds(i) <> "-" Then samples.Add(New KeyValuePair(Of Date, Integer)(#12/1/2026 10:00:00 AM#.AddMinutes(i), CInt(strSpeeds(i))))
        Next
        Dim strBlocks As New List(Of String)
        ' A minute counts when the speed exceeds the limit 90 by at least MinimumOverspeed. With
        ' 3, both 93 and 94 count (2 minutes from 10:01); with 4 only 94 does.
        For Each B As SpeedBlock In OverSpeedBlocks(samples, 90, MinimumOverspeed, ImmediateSpeed, ImmediateSpeedTime, "TV-801")
            Assert.Equal("TV-801", B.Vehicle)
            ' Drop blocks report check speed 0. With 60 and 2, the fall from 85 to three zeros
            ' gives a block, but a time of 3, an ImmediateSpeed of 0, or a start of 50 gives none.
            strBlocks.Add(String.Join(" ", GetTimeString(B.StartTime), B.Duration, B.MaximumSpeed, B.AverageSpeed, B.CheckSpeed))
        Next
        Assert.Equal(Expected, String.Join(",", strBlocks))
    End Sub
End Class
