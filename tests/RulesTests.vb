Imports System.Globalization

''' <summary>
''' One activity of a driver's day plan, as Driver_Activity holds it.
''' </summary>
Friend Class PlannedActivity
    Public Start As Date, Minutes As Integer, Code As String

    Public Function NewActivity() As Activity
        Return New Activity(Activity.GetActivityType(Code), Start.Date, GetTime(Start), Minutes)
    End Function

    ''' <summary>
    ''' Day plans: "yyyy-MM-dd HH:mm" or "+rest minutes" after the previous plan, then TDCS
    ''' code/minutes items one after another; "+m" leaves a gap, "-m" overlaps. Rests fill the time
    ''' from the first day's midnight and between the plans.
    ''' </summary>
    Public Shared Function Days(ByVal ParamArray Plans() As String) As List(Of PlannedActivity)
        Dim L As New List(Of PlannedActivity)
        Dim t As Date = Date.MinValue
        For Each Plan As String In Plans
            Dim Items As New List(Of String)(Plan.Split(" "c))
            Dim Start As Date
            If Items(0).StartsWith("+") Then
                Start = t.AddMinutes(CInt(Items(0)))
                Items.RemoveAt(0)
            Else
                Start = Date.ParseExact(Items(0) & " " & Items(1), "yyyy-MM-dd HH:mm", CultureInfo.InvariantCulture)
                Items.RemoveRange(0, 2)
                If t = Date.MinValue Then t = Start.Date
            End If
            If Start > t Then L.Add(New PlannedActivity With {.Start = t, .Minutes = CInt((Start - t).TotalMinutes), .Code = "6"})
            t = Start
            For Each Item As String In Items
                If Item.Contains("/") Then
                    L.Add(New PlannedActivity With {.Start = t, .Minutes = CInt(Item.Split("/"c)(1)), .Code = Item.Split("/"c)(0)})
                    t = t.AddMinutes(L(L.Count - 1).Minutes)
                Else
                    t = t.AddMinutes(CInt(Item))
                End If
            Next
        Next
        Return L
    End Function
End Class

''' <summary>
''' The rules of Driver.EvaluateInfringement on drivers built from day plans, grouped as the
''' regulation groups them. A rule's type is its index in the infringements list.
''' </summary>
Public Class RulesTests

    Private Const TotalWorkTime As Integer = 0, MaxContinuousDrivingTime As Integer = 1, MaxContinuousDriving As Integer = 2
    Private Const BreaksSequences As Integer = 3, WorkBreaks As Integer = 4, MinDailyBreak As Integer = 5, MaxDailyPeriod As Integer = 6
    Private Const MinWeeklyBreak As Integer = 8, WeeklyRestCompensation As Integer = 10, MaxWeekWorkTime As Integer = 11
    Private Const UnknownActivities As Integer = 13, OverlappingActivities As Integer = 14
    Private Shared ReadOnly Rules() As String = {"TotalWorkTime", "MaxContinuousDrivingTime", "MaxContinuousDriving", "BreaksSequences", "WorkBreaks",
        "MinDailyBreak", "MaxDailyPeriod", "DailyRestCompensation", "MinWeeklyBreak", "MaxPeriodBetweenWeeklyRests", "WeeklyRestCompensation",
        "MaxWeekWorkTime", "MaxAverageWeekWorkTime", "UnknownActivities", "OverlappingActivities"}

    ' A driver with the planned activities, its shifts created and the given rules run in list order.
    Private Shared Function Evaluated(ByVal Plan As List(Of PlannedActivity), ByVal ParamArray RuleTypes() As Integer) As Driver
        Dim D As New Driver(1, "Test")
        For Each P As PlannedActivity In Plan
            D.Activities.Add(P.NewActivity)
            D.FutureActivities.Add(P.NewActivity)
        Next
        D.CreateShifts()
        For Each T As Integer In RuleTypes
            D.EvaluateInfringement(Rules(T), T, False)
        Next
        Return D
    End Function

    ' The durations of the driver's infringements of one type
    Private Shared Function Found(ByVal D As Driver, ByVal T As Integer) As List(Of Integer)
        Dim L As New List(Of Integer)
        For Each I As Infringement In D.Infringements
            If I.Type = T Then L.Add(I.Duration)
        Next
        Return L
    End Function

    ' Shifts of 2 x 4h driving every 19h45 (11h rests) from Monday 30.11.2026 06:00; a weekly rest
    ' of the given minutes follows each given number of shifts.
    Private Shared Function Rhythm(ByVal ParamArray ShiftsAndWeeklyRests() As Integer) As List(Of PlannedActivity)
        Dim Plans As New List(Of String)({"2026-11-30 06:00 1/240 6/45 1/240"})
        For k As Integer = 0 To ShiftsAndWeeklyRests.Length - 1 Step 2
            For s As Integer = 2 To ShiftsAndWeeklyRests(k)
                Plans.Add("+660 1/240 6/45 1/240")
            Next
            If k + 1 < ShiftsAndWeeklyRests.Length Then Plans.Add("+" & ShiftsAndWeeklyRests(k + 1) & " 1/240 6/45 1/240")
        Next
        Return PlannedActivity.Days(Plans.ToArray)
    End Function

    <Fact>
    Public Sub CreateShiftsMakesOneShiftPerWorkingDayAndAWeeklyRest()
        Dim Day As String = " 06:00 2/15 1/240 6/45 1/240 2/15"
        Dim D As Driver = Evaluated(PlannedActivity.Days("2026-11-30" & Day, "2026-12-01" & Day, "2026-12-02" & Day, "2026-12-07 06:00 1/60"))

        Assert.Equal(4, D.Shifts.Count)
        Assert.Equal(5, D.Shifts(1).Activities.Count)
        ' The daily rest lies outside the shifts; a rest of 24h or more gets a weekly part of at most 45h.
        Assert.Equal(885, D.Shifts(1).DailyRest.Duration)
        Assert.Equal(0, D.Shifts(1).DailyRest.ShiftNumber)
        Assert.Equal(0, D.Shifts(1).DailyRest.PartDuration(Activity.ActivityPartType.WeeklyRest))
        Assert.Equal(2700, D.Shifts(3).DailyRest.PartDuration(Activity.ActivityPartType.WeeklyRest))
    End Sub

    <Theory>
    <InlineData("1/270 6/45 1/270", 0)>
    <InlineData("1/300 6/45 1/200", 30)>
    <InlineData("1/150 6/15 1/120 6/30 1/150", 0)>
    <InlineData("1/150 6/30 1/120 6/15 1/150", 150)>
    Public Sub ContinuousDrivingNeedsA45MinuteBreakOrSplit15And30(ByVal Day As String, ByVal Excess As Integer)
        Dim D As Driver = Evaluated(PlannedActivity.Days("2026-11-30 06:00 2/15 " & Day), BreaksSequences)

        Assert.Equal(If(Excess = 0, New List(Of Integer), New List(Of Integer)({Excess})), Found(D, BreaksSequences))
    End Sub

    ' Days from Monday with the given driving, the last 150 minutes or less after 45-minute breaks;
    ' "+m" drives m minutes more after a 15-minute break.
    <Theory>
    <InlineData("660", "Greater than 10h per working day")>
    <InlineData("600+60", "Greater than 10h per working day")>
    <InlineData("600 600 600", "Greater than 9h per working day")>
    Public Sub DailyDrivingIs9HoursOr10HoursTwiceAWeek(ByVal Driving As String, ByVal Description As String)
        Dim Plans As New List(Of String)
        For Each Minutes As String In Driving.Split(" "c)
            Dim Parts() As String = Minutes.Split("+"c)
            Plans.Add(#11/30/2026#.AddDays(Plans.Count).ToString("yyyy-MM-dd") & " 06:00 1/150 6/45 1/150 6/45 1/150 6/45 1/" & (CInt(Parts(0)) - 450) & If(Parts.Length > 1, " 6/15 1/" & Parts(1), ""))
        Next
        Dim D As Driver = Evaluated(PlannedActivity.Days(Plans.ToArray), TotalWorkTime)

        ' The breach is on the last day: 60 minutes over the day's limit.
        Assert.Equal(1, D.Infringements.Count)
        Dim I As Infringement = D.Infringements(1)
        Assert.Equal(60, I.Duration)
        Assert.Equal(#11/30/2026#.AddDays(Plans.Count - 1), I.StartDate)
        Assert.Equal(Description, I.Description)
    End Sub

    ' Day 1 from 06:00, the rest, day 2, then a long rest and day 3; a day 1 of a zero-length entry
    ' leaves the rest before it, in no shift, the nearest activity that lasted.
    <Theory>
    <InlineData("2/15 1/240 6/45 1/240 2/180", 660, 0, 0)>
    <InlineData("2/15 1/240 6/45 1/240 2/180", 540, 0, 0)>
    <InlineData("2/15 1/240 6/45 1/240 2/180", 480, 240, 0)>
    <InlineData("2/15 1/240 6/180 1/240 2/45", 480, 60, 0)>
    <InlineData("2/15 1/240 6/45 1/240 6/45 1/240 2/135", 540, 0, 60)>
    <InlineData("2/0", 660, 0, 0)>
    Public Sub DailyRestIs11HoursReduced9OrSplit3And9Within24Hours(ByVal Day1 As String, ByVal Rest As Integer, ByVal Missing As Integer, ByVal Late As Integer)
        Dim D As Driver = Evaluated(PlannedActivity.Days("2026-11-30 06:00 " & Day1, "+" & Rest & " 1/240 6/45 1/240", "+900 1/240"), MinDailyBreak, MaxDailyPeriod)

        Assert.Equal(If(Missing = 0, New List(Of Integer), New List(Of Integer)({Missing})), Found(D, MinDailyBreak))
        Assert.Equal(If(Late = 0, New List(Of Integer), New List(Of Integer)({Late})), Found(D, MaxDailyPeriod))
    End Sub

    ' Six shifts, weekly rest 1, six shifts, weekly rest 2, six shifts
    <Theory>
    <InlineData(3765, 2700, 0, 0)>
    <InlineData(3765, 1500, 0, 1200)>
    <InlineData(1500, 2000, 700, 700)>
    Public Sub WeeklyRestIs45HoursOrReduced24(ByVal Rest1 As Integer, ByVal Rest2 As Integer, ByVal Missing As Integer, ByVal MustCompensate As Integer)
        Dim D As Driver = Evaluated(Rhythm(6, Rest1, 6, Rest2, 6), MinWeeklyBreak)

        Assert.Equal(If(Missing = 0, New List(Of Integer), New List(Of Integer)({Missing})), Found(D, MinWeeklyBreak))
        Assert.Equal(MustCompensate, D.Shifts(12).DailyRest.MustCompensate)
    End Sub

    ' A reduced weekly rest (25h) is made up by the surplus over 45h of a weekly rest within 3 weeks.
    <Theory>
    <InlineData(4000, 0)>
    <InlineData(660, 1200)>
    Public Sub ReducedWeeklyRestIsCompensatedWithin3Weeks(ByVal Rest3 As Integer, ByVal NotCompensated As Integer)
        Dim D As Driver = Evaluated(Rhythm(6, 3765, 6, 1500, 6, Rest3, 24), MinWeeklyBreak, WeeklyRestCompensation)

        Assert.Equal(If(NotCompensated = 0, New List(Of Integer), New List(Of Integer)({NotCompensated})), Found(D, WeeklyRestCompensation))
    End Sub

    <Fact>
    Public Sub WeeklyDrivingIs56HoursAndFortnightly90WorkingWeek60()
        Dim Plans As New List(Of String)
        For n As Integer = 0 To 5
            Plans.Add(#11/30/2026#.AddDays(n).ToString("yyyy-MM-dd") & " 06:00 2/15 1/150 6/45 1/150 6/45 1/150 6/45 1/150 2/15")
        Next
        For n As Integer = 7 To 11
            Plans.Add(#11/30/2026#.AddDays(n).ToString("yyyy-MM-dd") & " 06:00 2/15 1/135 6/45 1/135 6/45 1/135 6/45 1/135 2/15")
        Next
        Dim D As Driver = Evaluated(PlannedActivity.Days(Plans.ToArray), MaxContinuousDrivingTime, MaxContinuousDriving, MaxWeekWorkTime)

        ' Week 1: 60h driving, 63h work; weeks 1 and 2: 105h driving.
        Assert.Equal({240}, Found(D, MaxContinuousDrivingTime))
        Assert.Equal({900}, Found(D, MaxContinuousDriving))
        ' Each breach starts where the limit is reached: 56h on Saturday 13:45, 90h on Thursday 10:00.
        Dim Weekly As Infringement = (From I As Infringement In D.Infringements Where I.Type = MaxContinuousDrivingTime).Single
        Dim Fortnightly As Infringement = (From I As Infringement In D.Infringements Where I.Type = MaxContinuousDriving).Single
        Assert.Equal(#12/5/2026 1:45:00 PM#, Weekly.StartDate.AddMinutes(Weekly.StartTime))
        Assert.Equal(#12/10/2026 10:00:00 AM#, Fortnightly.StartDate.AddMinutes(Fortnightly.StartTime))
        Assert.Equal({180}, Found(D, MaxWeekWorkTime))
    End Sub

    <Theory>
    <InlineData(360, 180, 0, 0)>
    <InlineData(400, 100, 40, 0)>
    <InlineData(300, 300, 240, 15)>
    Public Sub WorkNeedsA30MinuteBreakAfter6HoursAnd45After9(ByVal Before As Integer, ByVal After As Integer, ByVal Excess As Integer, ByVal MissingBreak As Integer)
        Dim D As Driver = Evaluated(PlannedActivity.Days("2026-11-30 06:00 2/" & Before & " 6/30 2/" & After, "2026-12-01 06:00 2/60"), WorkBreaks)

        Assert.Equal(If(Excess = 0, 0, 1), D.Infringements.Count)
        If Excess > 0 Then
            Assert.Equal(Excess, D.Infringements(1).Duration)
            Assert.Equal(MissingBreak, D.Infringements(1).Duration2)
        End If
    End Sub

    <Fact>
    Public Sub UnknownAndOverlappingActivitiesAreReported()
        SaveSetting("Infringements", "Settings", "SkipUnknownIfTimeReasonable", False)
        Try
            Dim D As Driver = Evaluated(PlannedActivity.Days("2026-11-30 06:00 1/120 +30 2/30 1/120 -10 2/30 1/60"), UnknownActivities, OverlappingActivities)

            Assert.Equal({30}, Found(D, UnknownActivities))
            Assert.Equal({10}, Found(D, OverlappingActivities))
        Finally
            DeleteSetting("Infringements", "Settings", "SkipUnknownIfTimeReasonable")
        End Try
    End Sub
End Class
