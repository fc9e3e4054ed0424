' Computes weekly driving and rest figures for a driver by scanning its Shifts and Activities
' collections with 1-based index loops. Every window starts on a Monday found with DatePart using
' Monday as the first weekday, where Monday gives 1 and Sunday 7, so stepping back that value
' minus one reaches the week's start. Windows end at Today, or at the Sunday before the current
' week, and Today.AddDays(1) is used as an exclusive bound so that all of today counts. Rest
' compensations earned in past weeks are netted against those used up to today and clamped at
' zero. The overspeed members aggregate the OverSpeeds blocks.
Partial Public Class Driver

    Public Function TwoWeeksDrivingTime() As Integer
        Dim total As Integer = 0
        Dim _date As Date = Today.AddDays(-7)
        ' Moves back to the Monday of the week holding Today-7, so the window covers the whole
        ' previous week plus the current week to date; e.g. on a Wednesday, Today-7 is last
        ' Wednesday (weekday 3), and moving back 2 days gives last week's Monday.
        _date = _date.AddDays(-1 * (DatePart(DateInterval.Weekday, _date, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) - 1))


        For i As Integer = 1 To Shifts.Count
            ' Both bounds are inclusive, and And evaluates both comparisons.
            If Shifts(i).TheDay >= _date And Shifts(i).TheDay <= Today Then
                total += Shifts(i).TotalActivityTime(Activity.ActivityType.Driving)
            End If
        Next
        Return total
    End Function
    Public Function NumberOf10HoursWeeklyDriving() As Integer
        Dim total As Integer = 0
        ' This is the current week's Monday; on a Monday the weekday is 1, so no days are
        ' subtracted.
        Dim _date As Date = Today.AddDays(-1 * (DatePart(DateInterval.Weekday, Today, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) - 1))


        For i As Integer = 1 To Shifts.Count
            If Shifts(i).TheDay >= _date And Shifts(i).TheDay <= Today Then
                ' The test is strictly greater than 540, so a shift whose driving total is exactly
                ' 540 is not counted.
                If Shifts(i).TotalActivityTime(Activity.ActivityType.Driving) > 540 Then total += 1
            End If
        Next
        Return total
    End Function

    Public Function DailyRestCompensations() As Integer
        Dim total As Integer = 0
        Dim _date As Date = Today.AddDays(-7)
        _date = _date.AddDays(-1 * (DatePart(DateInterval.Weekday, _date, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) - 1))
        ' Subtracting the full weekday lands on the Sunday that ends the previous week.
        ' _date1.AddDays(1) is then this week's Monday, which splits earned compensation from used
        ' compensation.
        Dim _date1 As Date = Today.AddDays(-1 * (DatePart(DateInterval.Weekday, Today, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)))

        For i As Integer = 1 To Activities.Count
            If Activities(i).ActivityType = Activity.ActivityType.Rest Then
                If Activities(i).Start >= _date And Activities(i).Start < _date1.AddDays(1) Then
                    ' Only rests without a weekly-rest part earn here; rests with one are handled
                    ' by WeeklyRestCompensations.
                    If Activities(i).DailyRestCompensation > 0 And Activities(i).ActivityPartType(Activity.ActivityPartType.WeeklyRest) = 0 Then
                        total += Activities(i).DailyRestCompensation
                    End If
                ElseIf Activities(i).Start >= _date1.AddDays(1) And Activities(i).Start < Today.AddDays(1) Then
                    ' Every rest started in the current week up to the end of today draws the
                    ' balance down, whether or not it has a weekly-rest part.
                    total -= Activities(i).DailyRestCompensation
                End If
            End If
        Next
        ' If more was drawn than earned, the result is 0 rather than negative.
        If total < 0 Then total = 0
        Return total
    End Function
    Public Function WeeklyRestCompensations() As Integer
        Dim total As Integer = 0
        Dim _date As Date = Today.AddDays(-21)
        ' Starts at the Monday of the week containing Today-21, covering the three full weeks
        ' before the current one.
        _date = _date.AddDays(-1 * (DatePart(DateInterval.Weekday, _date, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) - 1))
        Dim _date1 As Date = Today.AddDays(-1 * (DatePart(DateInterval.Weekday, Today, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)))

        For i As Integer = 1 To Activities.Count
            If Activities(i).ActivityType = Activity.ActivityType.Rest Then
                If Activities(i).Start >= _date And Activities(i).Start < _date1.AddDays(1) Then
                    If Activities(i).WeeklyRestCompensation > 0 And Activities(i).ActivityPartType(Activity.ActivityPartType.WeeklyRest) > 0 Then
                        total += Activities(i).WeeklyRestCompensation
                    End If
                    ' The reduction is deducted for every rest in the earning window, even when no
                    ' compensation was added for it.
                    total -= Activities(i).WeeklyRestCompensationReduction
                ElseIf Activities(i).Start >= _date1.AddDays(1) And Activities(i).Start < Today.AddDays(1) Then
                    total -= Activities(i).WeeklyRestCompensation
                End If
            End If
        Next
        If total < 0 Then total = 0
        Return total
    End Function
    Public Function WeeklyRestCompensationsForWeek(ByVal intPreviousWeekNumber As Integer) As Integer
        Dim total As Integer = 0
        ' intPreviousWeekNumber counts weeks back: 0 is the current week and 1 the previous one;
        ' e.g. 2 on a Thursday takes the Thursday two weeks ago and moves to its Monday.
        Dim StartWk As Date = Today.AddDays(-1 * intPreviousWeekNumber * 7)
        StartWk = StartWk.AddDays(-1 * (DatePart(DateInterval.Weekday, StartWk, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) - 1))
        Dim EndWk As Date = StartWk.AddDays(6)

        For i As Integer = 1 To Activities.Count
            If Activities(i).ActivityType = Activity.ActivityType.Rest Then
                If Activities(i).Start >= StartWk And Activities(i).Start < EndWk.AddDays(1) Then
                    If Activities(i).WeeklyRestCompensation > 0 And Activities(i).ActivityPartType(Activity.ActivityPartType.WeeklyRest) > 0 Then
                        total += Activities(i).WeeklyRestCompensation
                    End If
                    total -= Activities(i).WeeklyRestCompensationReduction
                ElseIf Activities(i).Start >= EndWk.AddDays(1) And Activities(i).Start < Today.AddDays(1) Then
                    total -= Activities(i).WeeklyRestCompensation
                End If
            End If
        Next
        If total < 0 Then total = 0
        Return total
    End Function

    Public Function Compensations() As Integer
        ' Each part is already clamped at zero, so the sum is never negative.
        Return DailyRestCompensations() + WeeklyRestCompensations()
    End Function
    Public Function NumberOf9HoursDailyRest() As Integer
        Dim total As Integer = 0
        Dim _date As Date = Today.AddDays(-1 * (DatePart(DateInterval.Weekday, Today, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) - 1))


        For i As Integer = 1 To Activities.Count
            If Activities(i).Start >= _date And Activities(i).Start < Today.AddDays(1) Then
                If Activities(i).ActivityPartType(Activity.ActivityPartType.DailyRest) > 0 Then
                    ' Counts rests with a Duration of at least 540 and under 660 that are not
                    ' marked WasDoubled.
                    If Activities(i).Duration >= 540 And Activities(i).Duration < 660 And Activities(i).WasDoubled = False Then total += 1
                End If
            End If
        Next
        Return total
    End Function

    Public Function HasWeeklyRest() As Boolean
        Dim total As Boolean
        Dim returnTrue As Boolean = False
        Dim _date As Date = Today.AddDays(-1 * (DatePart(DateInterval.Weekday, Today, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) - 1))
        total = False
        ' Returns True as soon as any activity this week has a weekly-rest part. Otherwise it
        ' returns True only when no activity started this week at all (e.g. early Monday with
        ' nothing logged), and False when activities exist but none is a weekly rest.
        For i As Integer = 1 To Activities.Count
            If Activities(i).Start >= _date And Activities(i).Start < Today.AddDays(1) Then
                If Activities(i).ActivityPartType(Activity.ActivityPartType.WeeklyRest) > 0 Then
                    returnTrue = True
                    Exit For
                Else
                    total = True
                End If
            End If
        Next
        If Not total And Not returnTrue Then returnTrue = True
        Return returnTrue
    End Function

    Public ReadOnly Property OverSpeedsDuration() As Integer
        Get
            Dim total As Integer = 0
            ' Sums Duration over all OverSpeeds blocks, giving 0 when there are none.
            For Each speed As SpeedBlock In OverSpeeds
                total += speed.Duration
            Next
            Return total
        End Get
    End Property

    ''' <summary>
    ''' As the Default property it can be read as driver(speed), and it counts the blocks whose
    ''' CheckSpeed exactly equals the argument.
    ''' </summary>
    Default Public ReadOnly Property OverSpeedCount(ByVal Speed As Integer) As Integer
        Get
            Dim total As Integer = 0
            For Each speed1 As SpeedBlock In OverSpeeds
                If speed1.CheckSpeed = Speed Then total += 1
            Next
            Return total
        End Get
    End Property
End Class
