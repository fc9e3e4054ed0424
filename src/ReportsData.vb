''' <summary>
''' The data of the TDCS reports of lstReports, built from the evaluated Sites: one table per
''' report, named by its tag, with translated column titles. Times and durations are hh:mm, dates
''' are short dates, and only the days of each driver's CheckFrom to CheckTo are reported.
''' </summary>
Module ReportsData

    ''' <summary>The part of one activity that falls on one day (activities are split at midnight).</summary>
    Private Structure DayPart
        ''' <summary>
        ''' Minute of the day at which this part begins. It is the activity's StartTime on its first
        ''' day and 0 on each day after midnight.
        ''' </summary>
        Public Start As Integer
        ''' <summary>
        ''' Length of the part on this day. It never runs past minute 1440, so parts of one activity
        ''' add up to its Duration.
        ''' </summary>
        Public Minutes As Integer
        ''' <summary>
        ''' The whole activity the part was cut from, so its Type, Vehicle and name can be read from
        ''' each part.
        ''' </summary>
        Public Act As Activity
    End Structure

    ' Activity types with a column each, and their titles (the texts of Activity.ActivityName).
    Private ReadOnly ActivityTypes() As Activity.ActivityType = {Activity.ActivityType.Driving, Activity.ActivityType.Active, Activity.ActivityType.Passive, Activity.ActivityType.Rest}
    ''' <summary>
    ''' Paired with ActivityTypes by index. RDailyActivities writes entry i to column 3+i and
    ''' RYearly to column 2+i, so the two arrays must keep the same length and order.
    ''' </summary>
    Private ReadOnly ActivityTitles() As String = {"Driving", "Other Work", "Available Time", "Rest Time"}

    ''' <summary>
    ''' The data set of the report with that tag, or Nothing for a report the evaluation holds no
    ''' data for.
    ''' </summary>
    Public Function ReportData(ByVal Tag As String, ByVal colSites As Collection) As DataSet
        ' Every Case below either assigns t or returns, so the loops after the Select always have
        ' a table to fill.
        Dim t As DataTable
        ' This Select only builds the columns. Rows come from the per-driver Select or the
        ' per-vehicle Select further down, so a tag added here needs a Case in one of them or its
        ' table stays empty.
        Select Case Tag
            Case "RInfringements"
                t = NewTable(Tag, "Driver", "Site", "Rule", "Start", "End", "Duration", "Description")
            Case "RDrivingActivity"
                t = NewTable(Tag, "Driver", "Rule", "Count", "Start", "End", "Duration", "Description")
            Case "RDailyActivities"
                t = NewTable(Tag, "Driver", "Start", "End")
                AddColumns(t, ActivityTitles)
            ' Both tags share one layout and the same row code below.
            Case "RDetail", "RYearlyActivities"
                t = NewTable(Tag, "Driver", "Start", "End", "Activity", "Duration", "Vehicle")
            Case "RDailyDrivers"
                t = NewTable(Tag, "Driver", "Date", "Driving", "Other Work", "Rest Time", "Daily Rest", "Infringements")
            Case "RYearly"
                t = NewTable(Tag, "Driver", "Month")
                AddColumns(t, ActivityTitles)
            Case "RVehicles"
                t = NewTable(Tag, "Driver", "Vehicle", "Date", "First Start", "Last End")
            Case "RGraph"
                t = NewTable(Tag, "Driver", "Date", "Activities")
            Case "RFreeDays"
                t = NewTable(Tag, "Driver", "Date", "Day")
            Case "SpeedProfile"
                t = NewTable(Tag, "Driver", "Vehicle", "Date", "Time", "Speed", "Speed limit")
            Case "RSpeeding"
                t = NewTable(Tag, "Driver", "Vehicle", "Speed limit", "Count", "Start", "Duration", "Maximum speed", "Average speed")
            Case "RSpeedGraph"
                t = NewTable(Tag, "Driver", "Vehicle", "Date", "Driving", "Work", "Maximum speed", "Average speed", "Speed by hour")
            ' RVehicleData rows are added from V.ItemArray by position, so these titles must match
            ' the vehiclesRow fields in count and order. An array with more values than columns
            ' makes Rows.Add throw.
            Case "RVehicleData"
                ' The columns of glDs' vehicles table, in its order
                t = NewTable(Tag, "VIN", "Vehicle", "Site", "First record", "Last record", "Tyre size", "Speed limit", "Tachograph manufacturer", "Manufacturer address", _
                             "Tachograph type", "Tachograph serial number", "Software version", "Software installed", "Tachograph manufactured", "Tachograph approval number", _
                             "Sensor serial number", "Sensor approval number", "Sensor paired", "Last calibration", "Workshop", "Workshop address", "Registration country")
            Case "RKmCheck"
                t = NewTable(Tag, "Vehicle", "Date", "Odometer start", "Odometer end", "Distance", "GPS distance", "Difference")
            Case "RImmobilization"
                t = NewTable(Tag, "Vehicle", "Start", "End", "Duration", "Odometer", "Location", "Driver")
            Case "RGPS", "RGpsLiteral"
                t = NewTable(Tag, "Vehicle", "Time", "GPS", "Location", "Odometer", "Driver")
            Case Else
                Return Nothing
        End Select

        ' Each item of the Collection is cast to Site by the typed loop variable.
        For Each objSite As Site In colSites
            For Each drv As Driver In objSite.Drivers
                ' The per-day split is made for each driver whatever the tag, and only the
                ' day-based tags below read it.
                Dim days As Dictionary(Of Date, List(Of DayPart)) = DayParts(drv)
                Select Case Tag
                    Case "RInfringements"
                        For Each inf As Infringement In drv.Infringements
                            ' Rows.Add fills columns in order; columns given no value stay DBNull.
                            t.Rows.Add(drv.Name, objSite.Name, RuleName(inf.Type), DateTimeText(inf.StartDate, inf.StartTime), DateTimeText(inf.EndDate, inf.EndTime), GetTimeString(inf.Duration), inf.Description)
                        Next
                    Case "RDrivingActivity"
                        ' Per rule in list order: its count, then its infringements.
                        For i As Integer = 0 To frmInfringementsTDCS.lstInfringements.Items.Count - 1
                            If drv.InfringementCount(i) > 0 Then
                                t.Rows.Add(drv.Name, RuleName(i), drv.InfringementCount(i))
                                For Each inf As Infringement In drv.Infringements
                                    If inf.Type = i Then t.Rows.Add(drv.Name, RuleName(i), "", DateTimeText(inf.StartDate, inf.StartTime), DateTimeText(inf.EndDate, inf.EndTime), GetTimeString(inf.Duration), inf.Description)
                                Next
                            End If
                        Next
                    Case "RDailyActivities"
                        For Each objShift As Shift In drv.Shifts
                            ' This is an overlap test. A shift from the 31st to the 1st is kept in
                            ' full when CheckFrom is the 1st.
                            If InPeriod(drv, objShift.StartDate, objShift.EndDate) Then
                                Dim r As DataRow = t.Rows.Add(drv.Name, DateTimeText(objShift.StartDate, objShift.StartTime), DateTimeText(objShift.EndDate, objShift.EndTime))
                                For i As Integer = 0 To ActivityTypes.Length - 1
                                    ' Offset 3 skips the Driver, Start and End columns.
                                    r(3 + i) = GetTimeString(objShift.ActivitiesDuration(ActivityTypes(i)))
                                Next
                            End If
                        Next
                    Case "RDetail", "RYearlyActivities"
                        For Each act As Activity In drv.Activities
                            If InPeriod(drv, act.StartDate, act.EndDate) Then
                                t.Rows.Add(drv.Name, DateTimeText(act.StartDate, act.StartTime), DateTimeText(act.EndDate, act.EndTime), act.GetName, GetTimeString(act.Duration), act.Vehicle)
                            End If
                        Next
                    Case "RDailyDrivers"
                        ' The keys cover each date from CheckFrom to CheckTo, so a day with no
                        ' activity still gets a row of zero times.
                        For Each d As Date In days.Keys
                            ' The daily rest is counted on the day it starts.
                            Dim intDailyRest As Integer = 0, intInfringements As Integer = 0
                            For Each act As Activity In drv.Activities
                                ' The daily-rest part counts on the start day, while the other
                                ' columns are split at midnight. A rest from 20:00 lasting 660
                                ' gives Rest Time 240 and 420 on the two days, but all of its
                                ' daily-rest part on the first.
                                If act.StartDate.Date = d Then intDailyRest += act.PartDuration(Activity.ActivityPartType.DailyRest)
                            Next
                            For Each inf As Infringement In drv.Infringements
                                ' An infringement starting on a date outside the period matches no
                                ' key and is not counted.
                                If inf.StartDate.Date = d Then intInfringements += 1
                            Next
                            t.Rows.Add(drv.Name, d.ToShortDateString, GetTimeString(TypeMinutes(days(d), Activity.ActivityType.Driving)), GetTimeString(TypeMinutes(days(d), Activity.ActivityType.Active)), _
                                       GetTimeString(TypeMinutes(days(d), Activity.ActivityType.Rest)), GetTimeString(intDailyRest), intInfringements)
                        Next
                    Case "RYearly"
                        Dim months As New Dictionary(Of Date, List(Of DayPart))
                        For Each d As Date In days.Keys
                            ' The first of the month is the key, so all days of one month share a
                            ' list.
                            Dim m As Date = DateSerial(d.Year, d.Month, 1)
                            If Not months.ContainsKey(m) Then months.Add(m, New List(Of DayPart))
                            months(m).AddRange(days(d))
                        Next
                        For Each m As Date In months.Keys
                            ' The month name comes from the current culture's format.
                            Dim r As DataRow = t.Rows.Add(drv.Name, Format(m, "MMMM yyyy"))
                            For i As Integer = 0 To ActivityTypes.Length - 1
                                r(2 + i) = GetTimeString(TypeMinutes(months(m), ActivityTypes(i)))
                            Next
                        Next
                    Case "RVehicles"
                        ' Vehicles in the order they were first used that day; rests are left out.
                        For Each d As Date In days.Keys
                            ' dicFirst keeps the start minute of a vehicle's first part; dicLast
                            ' is overwritten by each later part and ends as the end minute of the
                            ' last one.
                            Dim dicFirst As New Dictionary(Of String, Integer), dicLast As New Dictionary(Of String, Integer)
                            For Each p As DayPart In days(d)
                                If p.Act.Type <> Activity.ActivityType.Rest And p.Act.Vehicle <> "" Then
                                    If Not dicFirst.ContainsKey(p.Act.Vehicle) Then dicFirst.Add(p.Act.Vehicle, p.Start)
                                    ' Example: a vehicle used 06:00-08:00 and 14:00-15:30 gives
                                    ' first 360 and last 930.
                                    dicLast(p.Act.Vehicle) = p.Start + p.Minutes
                                End If
                            Next
                            For Each strVehicle As String In dicFirst.Keys
                                t.Rows.Add(drv.Name, strVehicle, d.ToShortDateString, GetTimeString(dicFirst(strVehicle)), GetTimeString(dicLast(strVehicle)))
                            Next
                        Next
                    Case "RGraph"
                        For Each d As Date In days.Keys
                            Dim strSequence As String = ""
                            For Each p As DayPart In days(d)
                                If strSequence <> "" Then strSequence &= ", "
                                ' A part carried over midnight shows as starting at 00:00 on its
                                ' second day.
                                strSequence &= GetTimeString(p.Start) & "-" & GetTimeString(p.Start + p.Minutes) & " " & p.Act.GetName
                            Next
                            t.Rows.Add(drv.Name, d.ToShortDateString, strSequence)
                        Next
                    Case "RFreeDays"
                        ' A day with nothing but rest or unknown time is free.
                        For Each d As Date In days.Keys
                            ' A day with no parts also sums to 0, so a day with no recorded
                            ' activity is listed as free.
                            If TypeMinutes(days(d), Activity.ActivityType.Driving) + TypeMinutes(days(d), Activity.ActivityType.Active) + TypeMinutes(days(d), Activity.ActivityType.Passive) = 0 Then
                                t.Rows.Add(drv.Name, d.ToShortDateString, Format(d, "dddd"))
                            End If
                        Next
                    Case "SpeedProfile"
                        ' The block's MaximumSpeed fills the Speed column and its CheckSpeed fills
                        ' Speed limit.
                        For Each B As SpeedBlock In drv.SpeedProfile
                            t.Rows.Add(drv.Name, B.Vehicle, B.StartDate.ToShortDateString, GetTimeString(B.StartTime), B.MaximumSpeed, B.CheckSpeed)
                        Next
                    Case "RSpeeding"
                        ' Per limit (0: sudden speed drops) its count, duration, maximum and average, then its episodes
                        Dim colLimits As New List(Of Integer)
                        For Each B As SpeedBlock In drv.OverSpeeds
                            If Not colLimits.Contains(B.CheckSpeed) Then colLimits.Add(B.CheckSpeed)
                        Next
                        For Each intLimit As Integer In colLimits
                            ' IIf evaluates both branches, so Translate runs for every limit. A
                            ' nonzero limit ends up as its number in text.
                            Dim strLimit As String = IIf(intLimit = 0, Translate("Sudden speed drop", ""), intLimit)
                            ' The summary row of a limit has an empty Start; the episode rows
                            ' after it have an empty Count.
                            t.Rows.Add(drv.Name, "", strLimit, drv.OverSpeedCount(intLimit), "", GetTimeString(drv.OverSpeedDuration(intLimit)), drv.OverSpeedMaximum(intLimit), drv.OverSpeedAverage(intLimit))
                            For Each B As SpeedBlock In drv.OverSpeeds
                                If B.CheckSpeed = intLimit Then t.Rows.Add(drv.Name, B.Vehicle, strLimit, "", DateTimeText(B.StartDate, B.StartTime), GetTimeString(B.Duration), B.MaximumSpeed, B.AverageSpeed)
                            Next
                        Next
                        ' Written only when there are overspeeds. Its Maximum and Average columns
                        ' are left empty.
                        If drv.OverSpeeds.Count > 0 Then t.Rows.Add(drv.Name, "", Translate("Totals", ""), drv.OverSpeeds.Count, "", GetTimeString(drv.OverSpeedsDuration))
                    Case "RSpeedGraph"
                        ' Per day and vehicle: the driving and work with it, and the speeds of that driving
                        For Each d As Date In days.Keys
                            ' dicWork holds two counters per vehicle: (0) for driving minutes, (1)
                            ' for driving plus work. dicSpeeds is created under the same keys at
                            ' the same moment, so the lookup further down finds a list.
                            Dim dicWork As New Dictionary(Of String, Integer()), dicSpeeds As New Dictionary(Of String, List(Of Driver.DetailSpeed))
                            For Each p As DayPart In days(d)
                                If p.Act.Vehicle <> "" And (p.Act.Type = Activity.ActivityType.Driving Or p.Act.Type = Activity.ActivityType.Active) Then
                                    If Not dicWork.ContainsKey(p.Act.Vehicle) Then dicWork.Add(p.Act.Vehicle, {0, 0}) : dicSpeeds.Add(p.Act.Vehicle, New List(Of Driver.DetailSpeed))
                                    ' Example: 120 minutes of driving and 30 of active work with
                                    ' one vehicle give Driving 120 and Work 150.
                                    dicWork(p.Act.Vehicle)(1) += p.Minutes
                                    If p.Act.Type = Activity.ActivityType.Driving Then dicWork(p.Act.Vehicle)(0) += p.Minutes
                                End If
                            Next
                            ' Each speed of the day goes to the vehicle of the driving it falls in
                            For Each sp As Driver.DetailSpeed In drv.DetailedSpeeds
                                ' Only samples dated on this day are matched to its parts.
                                If sp.SpeedDate = d Then
                                    Dim intMinute As Integer = sp.SpeedHour * 60 + sp.SpeedMinute
                                    For Each p As DayPart In days(d)
                                        If p.Act.Type = Activity.ActivityType.Driving And p.Act.Vehicle <> "" And intMinute >= p.Start And intMinute < p.Start + p.Minutes Then dicSpeeds(p.Act.Vehicle).Add(sp) : Exit For
                                    Next
                                End If
                            Next
                            For Each strVehicle As String In dicWork.Keys
                                Dim r As DataRow = t.Rows.Add(drv.Name, strVehicle, d.ToShortDateString, GetTimeString(dicWork(strVehicle)(0)), GetTimeString(dicWork(strVehicle)(1)))
                                ' SpeedColumns divides by the sample count, so it runs only when
                                ' there are samples. Otherwise columns 5 to 7 stay empty.
                                If dicSpeeds(strVehicle).Count > 0 Then SpeedColumns(r, dicSpeeds(strVehicle))
                            Next
                        Next
                End Select
            Next

            ' Runs once per site after its drivers and does not depend on them. Driver-only tags
            ' find no Case in this Select.
            For Each V As glDs.vehiclesRow In objSite.Vehicles
                Dim colRecords As New List(Of glDs.tVehActRow)
                ' The whole of VehicleRecords is scanned for each vehicle, and colRecords keeps
                ' its order. The day groups and gaps below compare neighbouring records, so they
                ' expect each vehicle's records in time order.
                For Each R As glDs.tVehActRow In VehicleRecords
                    If R.VEH = V.VRN Then colRecords.Add(R)
                Next
                Select Case Tag
                    Case "RVehicleData"
                        t.Rows.Add(V.ItemArray)
                    Case "RKmCheck"
                        ' Per day: the odometer's distance against the distance between the GPS positions
                        Dim i As Integer = 0
                        Do While i < colRecords.Count
                            Dim j As Integer = i, dblGPS As Double = 0
                            Do While j + 1 < colRecords.Count AndAlso colRecords(j + 1).DAT.Date = colRecords(i).DAT.Date
                                ' The GPS distance is the sum of the legs between consecutive
                                ' positions of the day.
                                dblGPS += GPSDistance(colRecords(j).VLOC, colRecords(j + 1).VLOC)
                                j += 1
                            Loop
                            ' Example: records at 1000, 1040 and 1100 km on one day give a
                            ' distance of 100. A day with a single record gives 0.
                            Dim intDistance As Integer = CInt(colRecords(j).KM) - CInt(colRecords(i).KM)
                            ' Difference is odometer minus rounded GPS distance, so it is positive
                            ' when the odometer counted more.
                            t.Rows.Add(V.VRN, colRecords(i).DAT.ToShortDateString, colRecords(i).KM, colRecords(j).KM, intDistance, Math.Round(dblGPS), intDistance - Math.Round(dblGPS))
                            i = j + 1
                        Loop
                    Case "RImmobilization"
                        ' The vehicle stood (the odometer did not move) for a day or more
                        For i As Integer = 1 To colRecords.Count - 1
                            ' Minutes between consecutive records; 1440 is one full day.
                            Dim intMinutes As Integer = DateDiff(DateInterval.Minute, colRecords(i - 1).DAT, colRecords(i).DAT)
                            ' Example: the same odometer reading at 18:00 on Monday and 18:00 on
                            ' Tuesday gives 1440 and a row.
                            If colRecords(i).KM = colRecords(i - 1).KM And intMinutes >= 1440 Then
                                With colRecords(i - 1)
                                    ' The named location is preferred and the raw position is used
                                    ' when it is empty. The driver is the one on the record before
                                    ' the gap.
                                    t.Rows.Add(V.VRN, DateTimeText(.DAT.Date, GetTime(.DAT)), DateTimeText(colRecords(i).DAT.Date, GetTime(colRecords(i).DAT)), GetTimeString(intMinutes), .KM, IIf(.LOC <> "", .LOC, .VLOC), Trim(.FNM & " " & .LNM))
                                End With
                            End If
                        Next
                    Case "RGPS", "RGpsLiteral"
                        ' GPS locations: the places without a name, to be named; GPS addresses: those with one
                        For Each R As glDs.tVehActRow In colRecords
                            If (R.LOC = "") = (Tag = "RGPS") Then t.Rows.Add(V.VRN, DateTimeText(R.DAT.Date, GetTime(R.DAT)), R.VLOC, R.LOC, R.KM, Trim(R.FNM & " " & R.LNM))
                        Next
                End Select
            Next
        Next

        ' The data set is named after the tag and holds this single table.
        Dim ds As New DataSet(Tag)
        ds.Tables.Add(t)
        Return ds
    End Function

    ''' <summary>A table of text columns with the translated titles.</summary>
    Private Function NewTable(ByVal Name As String, ByVal ParamArray Titles() As String) As DataTable
        Dim t As New DataTable(Name)
        AddColumns(t, Titles)
        Return t
    End Function

    Private Sub AddColumns(ByVal t As DataTable, ByVal Titles() As String)
        For Each strTitle As String In Titles
            ' Each column is String, so numbers passed to Rows.Add are stored as text. Column
            ' names are the translated titles, and two titles with the same translation would make
            ' Columns.Add throw.
            t.Columns.Add(Translate(strTitle, ""), GetType(String))
        Next
    End Sub

    Private Function DateTimeText(ByVal d As Date, ByVal intTime As Integer) As String
        ' intTime is a minute of the day, as in StartTime and EndTime.
        Return d.ToShortDateString & " " & GetTimeString(intTime)
    End Function

    ''' <summary>The rule of an infringement type: its item in lstInfringements.</summary>
    Private Function RuleName(ByVal intType As Integer) As String
        ' Items(intType) throws when the type is not a valid item index of the list.
        Return frmInfringementsTDCS.lstInfringements.Items(intType).Text
    End Function

    Private Function InPeriod(ByVal drv As Driver, ByVal datFrom As Date, ByVal datTo As Date) As Boolean
        ' Dates only: times are ignored. A span from the 3rd to the 5th with a period from the 5th
        ' to the 9th counts as in.
        Return datFrom.Date <= drv.CheckTo.Date And datTo.Date >= drv.CheckFrom.Date
    End Function

    ''' <summary>
    ''' Each day of the driver's period with the parts of his activities on it, in time order. An
    ''' activity over midnight gives a part on each day, e.g. 22:00 for 480 minutes gives 120
    ''' minutes on its day and 360 on the next.
    ''' </summary>
    Private Function DayParts(ByVal drv As Driver) As Dictionary(Of Date, List(Of DayPart))
        Dim days As New Dictionary(Of Date, List(Of DayPart))
        ' Every day of the period gets an entry, even an empty one. A CheckTo before CheckFrom
        ' leaves the dictionary empty.
        Dim d As Date = drv.CheckFrom.Date
        Do While d <= drv.CheckTo.Date
            days.Add(d, New List(Of DayPart))
            d = d.AddDays(1)
        Loop
        For Each act As Activity In drv.Activities
            ' DayPart is a structure, so each Add below stores a copy. Resetting p.Start
            ' afterwards does not change parts already stored.
            Dim p As New DayPart With {.Act = act, .Start = act.StartTime}
            Dim intLeft As Integer = act.Duration
            d = act.StartDate.Date
            ' A zero or negative Duration adds no part.
            Do While intLeft > 0
                ' The first part is capped at 1440 minus its start; later parts start at 0 and
                ' take up to a whole day.
                p.Minutes = Math.Min(intLeft, 1440 - p.Start)
                ' Parts on days outside the period are skipped but still use up minutes, so an
                ' activity begun before CheckFrom puts only its remainder on CheckFrom.
                If days.ContainsKey(d) Then days(d).Add(p)
                intLeft -= p.Minutes
                p.Start = 0
                d = d.AddDays(1)
            Loop
        Next
        Return days
    End Function

    ''' <summary>The maximum and average speed of the samples, and the average of each hour, e.g. "06 h 72, 07 h 84".</summary>
    Private Sub SpeedColumns(ByVal r As DataRow, ByVal Speeds As List(Of Driver.DetailSpeed))
        Dim intMaximum As Integer = 0, intTotal As Integer = 0, strHours As String = ""
        Dim dicHours As New SortedDictionary(Of Integer, List(Of Integer))
        For Each sp As Driver.DetailSpeed In Speeds
            ' The maximum starts at 0, which no sample speed can lower.
            intMaximum = Math.Max(intMaximum, sp.Speed)
            intTotal += sp.Speed
            If Not dicHours.ContainsKey(sp.SpeedHour) Then dicHours.Add(sp.SpeedHour, New List(Of Integer))
            dicHours(sp.SpeedHour).Add(sp.Speed)
        Next
        For Each intHour As Integer In dicHours.Keys
            If strHours <> "" Then strHours &= ", "
            ' Math.Round rounds halves to even, so an hourly average of 72.5 shows as 72.
            strHours &= Format(intHour, "00") & " h " & Math.Round(dicHours(intHour).Average)
        Next
        ' Columns 5 to 7 are Maximum speed, Average speed and Speed by hour in the RSpeedGraph
        ' layout.
        r(5) = intMaximum
        ' VB's / gives a Double, so the average is rounded rather than truncated.
        r(6) = Math.Round(intTotal / Speeds.Count)
        r(7) = strHours
    End Sub

    ''' <summary>Kilometres between two GPS positions ("latitude longitude", degrees) on the great circle.</summary>
    Private Function GPSDistance(ByVal strFrom As String, ByVal strTo As String) As Double
        ' A missing position adds 0 km, so a leg with an empty position leaves the day's GPS total
        ' unchanged.
        If strFrom = "" Or strTo = "" Then Return 0
        ' Parts are split on a single space and read with the invariant culture, so the decimal
        ' separator is a point. Each value is converted from degrees to radians.
        Dim dblFrom() As Double = Array.ConvertAll(Split(strFrom, " "), Function(x) Double.Parse(x, Globalization.CultureInfo.InvariantCulture) * Math.PI / 180)
        Dim dblTo() As Double = Array.ConvertAll(Split(strTo, " "), Function(x) Double.Parse(x, Globalization.CultureInfo.InvariantCulture) * Math.PI / 180)
        ' This is the haversine term. Two points one degree of latitude apart give a little over
        ' 111 km with the 6371 km radius.
        Dim a As Double = Math.Sin((dblTo(0) - dblFrom(0)) / 2) ^ 2 + Math.Cos(dblFrom(0)) * Math.Cos(dblTo(0)) * Math.Sin((dblTo(1) - dblFrom(1)) / 2) ^ 2
        Return 2 * 6371 * Math.Asin(Math.Sqrt(a))
    End Function

    ''' <summary>
    ''' Used both on one day's parts and on a month's combined parts.
    ''' </summary>
    Private Function TypeMinutes(ByVal Parts As List(Of DayPart), ByVal Type As Activity.ActivityType) As Integer
        Dim intTmp As Integer = 0
        For Each p As DayPart In Parts
            If p.Act.Type = Type Then intTmp += p.Minutes
        Next
        Return intTmp
    End Function

End Module
