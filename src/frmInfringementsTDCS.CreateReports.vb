Imports System.Data.Common
Imports System.IO

Partial Public Class frmInfringementsTDCS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Evaluates the checked drivers over the chosen period and shows the results.
    ''' </summary>
    Friend Sub btnCreateReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreateReports.Click
        If Not CanEvaluate(lstDrivers, lstInfringements, lstVehicles) Then Exit Sub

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
        ' The checked vehicles with the Reports tab's speed options; the sudden drop time is in minutes
        If blnEvaluated Then EvaluateVehicles(lstVehicles, datReportFrom, datReportTo, dtpDetailSpeedFrom.Value, dtpDetailSpeedTo.Value, udMinimumOverspeed.Value, _
                                              IIf(chkImmediateSpeed.Checked, udImmediateSpeed.Value, 0), udImmediateSpeedTime.Value * IIf(optImmediateSpeedHours.Checked, 60, 1))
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

    ' The checked vehicles' position records of the last evaluation, in glDs' tVehAct: VEH the
    ' registration number, DAT and CAS the time, KM the odometer, VLOC the GPS position, LOC the
    ' place, DRV, FNM and LNM the driver
    Public VehicleRecords As New glDs.tVehActDataTable

    ''' <summary>
    ''' False, after telling the user, when no driver (nor vehicle, where the form has them) or no
    ''' infringement is checked, or more drivers than an unregistered program evaluates.
    ''' </summary>
    Public Function CanEvaluate(ByVal lstDrivers As ListView, ByVal lstInfringements As ListView, Optional ByVal lstVehicles As ListView = Nothing) As Boolean
        If lstDrivers.CheckedItems.Count = 0 And (lstVehicles Is Nothing OrElse lstVehicles.CheckedItems.Count = 0) Then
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
            Dim S As Site = FirstSiteWithActivities("Driver_Activity", "DriverID", liDriver.Tag)
            If S IsNot Nothing Then
                Dim D As New Driver(liDriver.Tag, liDriver.Text)
                D.Site = S
                D.CheckFrom = datFrom.Date
                D.CheckTo = datTo.Date
                S.Drivers.Add(D)
            End If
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

    ''' <summary>
    ''' Reads the checked vehicles from datFrom to datTo. Each goes to the first checked site it has
    ''' activities at, as a row of glDs' vehicles table with its unit data; its position records go
    ''' to VehicleRecords, and its speed samples to the driver driving it at the time: all in
    ''' DetailedSpeeds, those of the speed profile period in SpeedProfile (a SpeedBlock a minute,
    ''' with the vehicle's limit), and its over-speed episodes in OverSpeeds (OverSpeedBlocks).
    ''' </summary>
    Public Sub EvaluateVehicles(ByVal lstVehicles As ListView, ByVal datFrom As Date, ByVal datTo As Date, ByVal datProfileFrom As Date, ByVal datProfileTo As Date, _
                                ByVal intMinimumOverspeed As Integer, ByVal intImmediateSpeed As Integer, ByVal intImmediateSpeedTime As Integer)
        Dim tblVehicles As New glDs.vehiclesDataTable
        VehicleRecords = New glDs.tVehActDataTable
        For Each liVehicle As ListViewItem In lstVehicles.CheckedItems
            ' The tag is "VehicleID : CurrentSiteID"
            Dim intVehicleID As Integer = Split(liVehicle.Tag, ":")(0)
            Dim S As Site = FirstSiteWithActivities("Vehicle_Activity", "VehicleID", intVehicleID)
            If S IsNot Nothing Then
                Dim V As glDs.vehiclesRow = LoadVehicle(tblVehicles, intVehicleID, S.Name, datFrom.Date, datTo.Date.AddDays(1))
                S.Vehicles.Add(V)
                LoadSpeeds(V, intVehicleID, datFrom.Date, datTo.Date, datProfileFrom.Date, datProfileTo.Date, intMinimumOverspeed, intImmediateSpeed, intImmediateSpeedTime)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The first checked site the driver or vehicle has activities at (strTable's rows with its ID
    ''' in strIDColumn), or Nothing.
    ''' </summary>
    Private Function FirstSiteWithActivities(ByVal strTable As String, ByVal strIDColumn As String, ByVal ID As Object) As Site
        For Each S As Site In Sites
            Dim cmd As Object = GetCommand("SELECT COUNT(*) FROM " & strTable & " WHERE " & strIDColumn & " = @ID AND SiteID = @SiteID", cnDB)
            cmd.Parameters.AddWithValue("@ID", ID)
            cmd.Parameters.AddWithValue("@SiteID", S.ID)
            If cmd.ExecuteScalar > 0 Then Return S
        Next
        Return Nothing
    End Function

    Private Function LoadVehicle(ByVal tblVehicles As glDs.vehiclesDataTable, ByVal intVehicleID As Integer, ByVal strSite As String, ByVal datFrom As Date, ByVal datTo As Date) As glDs.vehiclesRow
        Dim cmd As Object = GetCommand("SELECT * FROM Vehicle WHERE VehicleID = @VehicleID", cnDB)
        cmd.Parameters.AddWithValue("@VehicleID", intVehicleID)
        Dim rd As DbDataReader = cmd.ExecuteReader
        rd.Read()
        Dim V As glDs.vehiclesRow = tblVehicles.AddvehiclesRow(rd("KeyNo").ToString, rd("RegNumber").ToString, strSite, "", "", rd("RozmerPneu").ToString, rd("MaxRychlost").ToString, _
            rd("VyrobcaTachografu").ToString, rd("VyrobcaAdresa").ToString, rd("TypTachografu").ToString, rd("SerioveCisloTachografu").ToString, rd("VerziaSoftwaru").ToString, _
            DateText(rd("DatumInstalacieSoftwaru")), DateText(rd("DatumVyrobyTachografu")), rd("CisloSchvaleniaTachografu").ToString, rd("SerioveCisloSenzora").ToString, _
            rd("CisloSchvaleniaSenzora").ToString, DateText(rd("DatumSparovania")), DateText(rd("PoslenaKalibracia")), rd("NazovDielne").ToString, rd("AdresaDielne").ToString, _
            rd("KrajinaRegistracie").ToString)
        rd.Close()

        cmd = GetCommand("SELECT tVehAct.DAT, tVehAct.KM, tVehAct.VLOC, tVehAct.LOC, tVehAct.DRV, Driver.Forename, Driver.Surname FROM tVehAct LEFT JOIN Driver ON tVehAct.DRV = Driver.DriverID" & _
                         " WHERE tVehAct.RID = @VehicleID AND tVehAct.DAT >= @DateFrom AND tVehAct.DAT < @DateTo ORDER BY tVehAct.DAT", cnDB)
        cmd.Parameters.AddWithValue("@VehicleID", intVehicleID)
        cmd.Parameters.AddWithValue("@DateFrom", datFrom)
        cmd.Parameters.AddWithValue("@DateTo", datTo)
        rd = cmd.ExecuteReader
        While rd.Read
            ' RID is the key of glDs' table, so each record gets its own number
            VehicleRecords.AddtVehActRow(VehicleRecords.Rows.Count + 1, rd("DAT"), GetTimeString(GetTime(rd("DAT"))), "", "", "", rd("Forename").ToString, rd("Surname").ToString, "", _
                                         rd("KM").ToString, rd("DRV").ToString, "", "", rd("VLOC").ToString, V.VRN, rd("LOC").ToString, "")
            ' The first and last record of the period
            If V.datumLow = "" Then V.datumLow = CDate(rd("DAT")).ToString
            V.datumHigh = CDate(rd("DAT")).ToString
        End While
        rd.Close()
        Return V
    End Function

    Private Function DateText(ByVal objDate As Object) As String
        If IsDBNull(objDate) Then Return ""
        Return CDate(objDate).ToShortDateString
    End Function

    Private Sub LoadSpeeds(ByVal V As glDs.vehiclesRow, ByVal intVehicleID As Integer, ByVal datFrom As Date, ByVal datTo As Date, ByVal datProfileFrom As Date, ByVal datProfileTo As Date, _
                           ByVal intMinimumOverspeed As Integer, ByVal intImmediateSpeed As Integer, ByVal intImmediateSpeedTime As Integer)
        ' The drivers' driving with this vehicle
        Dim colDriving As New List(Of KeyValuePair(Of Driver, Activity))
        For Each S As Site In Sites
            For Each D As Driver In S.Drivers
                For Each A As Activity In D.Activities
                    If A.Type = Activity.ActivityType.Driving And A.Vehicle = V.VRN Then colDriving.Add(New KeyValuePair(Of Driver, Activity)(D, A))
                Next
            Next
        Next

        Dim dicSamples As New Dictionary(Of Driver, List(Of KeyValuePair(Of Date, Integer)))
        Dim intLimit As Integer = Val(V.MaxRychlost)
        Dim cmd As Object = GetCommand("SELECT DATUM, HOD, MIN, r FROM tSpeed WHERE RID = @VehicleID AND DATUM >= @DateFrom AND DATUM <= @DateTo ORDER BY DATUM, HOD, MIN", cnDB)
        cmd.Parameters.AddWithValue("@VehicleID", intVehicleID)
        cmd.Parameters.AddWithValue("@DateFrom", datFrom)
        cmd.Parameters.AddWithValue("@DateTo", datTo)
        Dim rd As DbDataReader = cmd.ExecuteReader
        While rd.Read
            Dim datDay As Date = CDate(rd("DATUM")).Date
            Dim datSample As Date = datDay.AddMinutes(rd("HOD") * 60 + rd("MIN"))
            For Each DA As KeyValuePair(Of Driver, Activity) In colDriving
                If datSample >= DA.Value.TimeFrom And datSample < DA.Value.TimeTo Then
                    DA.Key.DetailedSpeeds.Add(New Driver.DetailSpeed(datDay, rd("HOD"), rd("MIN"), 0, rd("r")))
                    If datDay >= datProfileFrom And datDay <= datProfileTo Then DA.Key.SpeedProfile.Add(New SpeedBlock(datDay, GetTime(datSample), rd("r"), intLimit) With {.Vehicle = V.VRN})
                    If Not dicSamples.ContainsKey(DA.Key) Then dicSamples.Add(DA.Key, New List(Of KeyValuePair(Of Date, Integer)))
                    dicSamples(DA.Key).Add(New KeyValuePair(Of Date, Integer)(datSample, rd("r")))
                    Exit For
                End If
            Next
        End While
        rd.Close()

        For Each D As Driver In dicSamples.Keys
            For Each B As SpeedBlock In OverSpeedBlocks(dicSamples(D), intLimit, intMinimumOverspeed, intImmediateSpeed, intImmediateSpeedTime, V.VRN)
                D.OverSpeeds.Add(B)
            Next
        Next
    End Sub

    ''' <summary>
    ''' The over-speed episodes in one vehicle's speed samples (one a minute, in time order): the
    ''' minutes in a row above the limit by at least intMinimumOverspeed, each a SpeedBlock with its
    ''' duration, maximum and average and the limit as CheckSpeed. With intImmediateSpeed above 0, a
    ''' sudden drop from that speed or more straight to 0 that stays at 0 for longer than
    ''' intImmediateSpeedTime minutes is a serious infringement: a SpeedBlock with CheckSpeed 0 and
    ''' the speed before the drop as its maximum.
    ''' </summary>
    Public Function OverSpeedBlocks(ByVal Samples As List(Of KeyValuePair(Of Date, Integer)), ByVal intLimit As Integer, ByVal intMinimumOverspeed As Integer, _
                                    ByVal intImmediateSpeed As Integer, ByVal intImmediateSpeedTime As Integer, ByVal strVehicle As String) As Collection
        Dim colBlocks As New Collection
        Dim i As Integer = 0
        Do While i < Samples.Count
            Dim j As Integer = i
            If intLimit > 0 And Samples(i).Value > intLimit And Samples(i).Value - intLimit >= intMinimumOverspeed Then
                Dim intMaximum As Integer = 0, intTotal As Integer = 0
                Do While j < Samples.Count AndAlso Samples(j).Value > intLimit AndAlso Samples(j).Value - intLimit >= intMinimumOverspeed AndAlso Samples(j).Key = Samples(i).Key.AddMinutes(j - i)
                    intMaximum = Math.Max(intMaximum, Samples(j).Value)
                    intTotal += Samples(j).Value
                    j += 1
                Loop
                colBlocks.Add(New SpeedBlock(Samples(i).Key.Date, GetTime(Samples(i).Key), j - i, intMaximum, Math.Round(intTotal / (j - i)), intLimit, strVehicle))
            ElseIf intImmediateSpeed > 0 AndAlso i > 0 AndAlso Samples(i).Value = 0 AndAlso Samples(i - 1).Value >= intImmediateSpeed AndAlso Samples(i).Key = Samples(i - 1).Key.AddMinutes(1) Then
                Do While j < Samples.Count AndAlso Samples(j).Value = 0 AndAlso Samples(j).Key = Samples(i).Key.AddMinutes(j - i)
                    j += 1
                Loop
                If j - i > intImmediateSpeedTime Then colBlocks.Add(New SpeedBlock(Samples(i).Key.Date, GetTime(Samples(i).Key), j - i, Samples(i - 1).Value, 0, 0, strVehicle))
            End If
            i = Math.Max(j, i + 1)
        Loop
        Return colBlocks
    End Function

    Private Function NewActivity(ByVal rd As DbDataReader) As Activity
        Dim datStart As Date = rd("StartTime")
        Dim A As New Activity(Activity.GetActivityType(rd("Activity").ToString), datStart.Date, GetTime(datStart), rd("Duration"))
        A.Vehicle = rd("RegNumber").ToString
        A.TwoDrivers = rd("TwoDrivers")
        Return A
    End Function
End Module
