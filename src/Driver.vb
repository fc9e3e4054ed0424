' Holds one driver's records in late-bound, 1-based collections and answers date and time queries
' over them. AddActivityToChart and AddChartToShift link records by matching chart IDs, so Charts
' must be filled before either is called. The per-date queries walk Activities in order and stop
' at the first activity starting after the given date, so they rely on Activities being sorted by
' StartDate. HaveFreeDays steps through each date from CheckFrom to CheckTo using
' HaveActivityDate, and the weekly totals sum the Shifts whose Start falls between a Monday and
' today.
Partial Public Class Driver
    Public ID As Object
    Public Name As String
    Public Activities As New Collection
    Public FutureActivities As New Collection
    Public Charts As New Collection
    Public Shifts As New Collection
    Public Infringements As New Collection
    Public CheckFrom, CheckTo As Date
    Public Faults As New Collection
    Public OverSpeeds As New Collection
    Public SpeedProfile As New Collection
    Public DateOfBirth As Date = DateSerial(1900, 1, 1)
    Public DrivingLicence As String = ""
    Public InCompanyFrom As Date = DateSerial(1900, 1, 1)
    ''' <summary>
    ''' Read from the application's saved settings when the object is built; empty when nothing is
    ''' stored.
    ''' </summary>
    Public UndertakingPlace As String = GetSetting("INFRINGEMENTS", "UNDERTAKING", "PLACE", "")
    Private Const ClassName As String = "Driver"
    Public UndertakingDate As Date = Today
    Public Site As Site
    Public SetDailyRest As Boolean = False
    Public Vehicles As New Collection
    Public DetailedSpeeds As New Collection
    Public CardNumber As String
    ''' <summary>
    ''' The stored value is in hours (default 8) and is multiplied into minutes, so 8 gives 480.
    ''' </summary>
    Private intRestFromOriginal As Integer = (GetSetting("INFRINGEMENTS", "NIGHTSTART", "NightStart", 8)) * 60
    Public FreePeriods As Collection

    Public Sub New(ByVal DriverID As Object, ByVal DriverName As String)
        ID = DriverID
        Name = DriverName
    End Sub
    ''' <summary>
    ''' Only the first chart whose ID equals Act.dbChartID receives the activity; when no chart
    ''' matches, the activity is added nowhere.
    ''' </summary>
    Public Sub AddActivityToChart(ByVal Act As Activity)
        For I As Integer = 1 To Charts.Count
            If Charts(I).ID = Act.dbChartID Then
                Charts(I).Activities.Add(Act)
                ' A chart flagged for two drivers passes that flag on to each activity placed in
                ' it.
                If Charts(I).TwoDrivers Then Act.TwoDrivers = True
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' The first loop stops a chart from being added twice to the same shift; an ID missing from
    ''' Charts adds nothing.
    ''' </summary>
    Public Sub AddChartToShift(ByVal dbChartID As Integer, ByVal S As Shift)
        Dim bln As Boolean = True
        For I As Integer = 1 To S.Charts.Count
            If S.Charts(I).ID = dbChartID Then bln = False : Exit For
        Next
        If bln Then
            For I As Integer = 1 To Charts.Count
                If Charts(I).ID = dbChartID Then S.Charts.Add(Charts(I)) : Exit Sub
            Next
        End If
    End Sub
    ''' <summary>
    ''' Compares neighbours in list order: when two adjacent charts share the same Chart value and
    ''' the later one starts above the earlier one's end, for example ending at 1200 km and
    ''' restarting at 1250 km, a gap is reported.
    ''' </summary>
    Public Function HaveKmGapsBetweenCharts() As Boolean

        HaveKmGapsBetweenCharts = False
        For I As Integer = 1 To Charts.Count
            If (I < Charts.Count) Then
                If Charts(I).Chart = Charts(I + 1).Chart Then
                    If (Charts(I).kmEnd < Charts(I + 1).KmStart) Then
                        HaveKmGapsBetweenCharts = True : Exit For
                    End If
                End If
            End If
            If I > 1 Then
                If (Charts(I).Chart = Charts(I - 1).Chart) Then
                    If (Charts(I).KmStart > Charts(I - 1).kmEnd) Then
                        HaveKmGapsBetweenCharts = True : Exit For
                    End If
                End If
            End If
        Next

    End Function
    Public Function HaveActivityDate(ByVal Dat As Date) As Boolean

        HaveActivityDate = False
        For I As Integer = 1 To Activities.Count
            ' Rest periods never count; any other activity that starts or ends on Dat does.
            If (Activities(I).StartDate = Dat Or Activities(I).EndDate = Dat) And Activities(I).Type <> Activity.ActivityType.Rest Then
                HaveActivityDate = True : Exit For
            ElseIf Activities(I).StartDate > Dat Then
                Exit For
            End If
        Next

    End Function
    Public Function FirstActivityTimeDate(ByVal Dat As Date) As Integer

        FirstActivityTimeDate = 0
        For I As Integer = 1 To Activities.Count
            ' Yields the StartTime of the first non-rest activity starting on Dat, or 0 when there
            ' is none.
            If (Activities(I).StartDate = Dat And Activities(I).Type <> Activity.ActivityType.Rest) Then
                FirstActivityTimeDate = Activities(I).StartTime : Exit For
            ElseIf Activities(I).StartDate > Dat Then
                Exit For
            End If
        Next

    End Function
    Public Function LastActivityTimeDate(ByVal Dat As Date) As Integer

        ' 1440 minutes is the end of the day, returned when no non-rest activity starts on Dat;
        ' otherwise the last match's EndTime wins.
        LastActivityTimeDate = 1440
        For I As Integer = 1 To Activities.Count
            If (Activities(I).StartDate = Dat And Activities(I).Type <> Activity.ActivityType.Rest) Then
                LastActivityTimeDate = Activities(I).EndTime
            ElseIf Activities(I).StartDate > Dat Then
                Exit For
            End If
        Next

    End Function
    Public Function LastActivityDateForType(ByVal ActType As Activity.ActivityType, Optional ByVal UTC As Boolean = False) As Date

        LastActivityDateForType = DateSerial(1900, 1, 1)
        ' Scans backwards so the most recent activity of that mode is found; 1900-01-01 means
        ' none.
        For I As Integer = Activities.Count To 1 Step -1
            If Activities(I).ActivityMode = ActType Then
                LastActivityDateForType = MyCDate(Activities(I).Dat1(False, UTC).ToShortDateString & " " & modInfringements.GetTimeString(Activities(I).StartTime(False, UTC))) : Exit For
            End If
        Next

    End Function
    Public Function LastActivityDate() As Date

        If Activities.Count > 0 Then
            ' Takes the last item as the latest, so ordering matters; an empty list falls back to
            ' CheckFrom.
            LastActivityDate = Activities(Activities.Count).Dat1
        Else
            LastActivityDate = CheckFrom
        End If

    End Function
    Public Function HaveFreeDays() As Boolean

        HaveFreeDays = False
        Dim Dat As Date = CheckFrom
        Do While Dat <= CheckTo
            If Not HaveActivityDate(Dat) Then
                ' A day without activity on a weekend is not treated as free.
                If Dat.DayOfWeek <> DayOfWeek.Saturday And Dat.DayOfWeek <> DayOfWeek.Sunday Then
                    HaveFreeDays = True : Exit Do
                End If
            End If
            Dat = Dat.AddDays(1)
        Loop

    End Function
    Public Function AverageWeeklyWorkTime() As Integer

        Dim Minimum As Integer = 0, I As Integer, FirstDate As Date

        FirstDate = Today.AddMonths(-4)
        ' DatePart with Monday as day 1 gives 3 for a Wednesday, so two days are subtracted to
        ' reach that week's Monday.
        FirstDate = FirstDate.AddDays(-DatePart(DateInterval.Weekday, FirstDate, FirstDayOfWeek.Monday) + 1)
        For I = 1 To Shifts.Count
            If Shifts(I).Start >= FirstDate And Shifts(I).Start <= Today Then Minimum += Shifts(I).WorkTime
        Next
        ' The total is divided by a fixed 16 weeks; Math.Round rounds halves to even, so 38,440
        ' minutes gives 2402.5, which rounds to 2402.
        Minimum = Math.Round(Minimum / 16, 0)

        Return Minimum

    End Function
    Public Function WeeklyWorkTime() As Integer

        Dim Minimum As Integer = 0, I As Integer, FirstDate As Date

        ' Same Monday calculation as above, applied to today, so only the current week is summed.
        FirstDate = Today.AddDays(-DatePart(DateInterval.Weekday, Today, FirstDayOfWeek.Monday) + 1)
        For I = 1 To Shifts.Count
            If Shifts(I).Start >= FirstDate And Shifts(I).Start <= Today Then Minimum += Shifts(I).WorkTime
        Next

        Return Minimum

    End Function
    Public Function WeeklyDrivingTime() As Integer

        Dim Minimum As Integer = 0, I As Integer, FirstDate As Date

        FirstDate = Today.AddDays(-DatePart(DateInterval.Weekday, Today, FirstDayOfWeek.Monday) + 1)
        For I = 1 To Shifts.Count
            ' Only driving minutes from each shift are added, not its full work time.
            If Shifts(I).Start >= FirstDate And Shifts(I).Start <= Today Then Minimum += Shifts(I).CalculateDurationForActivity(Activity.ActivityType.Driving)
        Next

        Return Minimum

    End Function

End Class
