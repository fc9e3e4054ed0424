' Checks a driver's recorded Shifts and Activities against limits on driving time, breaks, daily
' and weekly rest, and working time, and turns each breach into an Infringement. One method picks
' the rule by name, and each Case walks the 1-based collections in time order with its own local
' accumulators. Most cases reset those accumulators at Monday-to-Sunday week boundaries worked out
' with DatePart. The rest and break cases also write results back onto activities: ActivityParts,
' ShortDailyRest, CanCompensate, MustCompensate and the compensation counters. Other cases read
' those values, so the rule chosen first changes what a later rule sees.
Partial Public Class Driver

#Region "Infringement Evaluation"
    ''' <summary>
    ''' Runs the one rule named by strInfringement over this driver's Shifts and Activities. Each
    ''' breach is added to Infringements, and usually also to the shift or activity it concerns. A
    ''' name that matches no Case does nothing. Durations and times are in minutes, and start times
    ''' count from midnight of the start date, so 1440 is one day. Some cases depend on others
    ''' having run first: MinDailyBreak sets ShortDailyRest, which MaxDailyPeriod reads, and
    ''' MinWeeklyBreak sets the MustCompensate that WeeklyRestCompensation reads. Breaks and rests
    ''' are marked by appending ActivityParts, so running a case twice on the same data adds the
    ''' parts twice.
    ''' </summary>
    Public Sub EvaluateInfringement(ByVal strInfringement As String, ByVal intInfringementType As Integer, ByVal blnInternationalCarriageOfPassengers As Boolean)
        ' Each Case declares its own locals, so no counter carries over from one rule to the next.
        ' Anything a later rule needs travels through fields on the Activity objects.
        Select Case strInfringement
            ' Driving minutes in each shift are summed and checked against 600 or 540. Which limit
            ' applies depends on how many earlier shifts in the same week already drove more than
            ' 540.
            Case "TotalWorkTime"
                Dim Infringement As Infringement
                Dim d As Date
                Dim intDurationAcum As Integer
                Dim intStartTime As Integer
                Dim intShiftsAboveMaxHoursCounter As Integer
                Dim intYear As Integer
                Dim intElapsedWeek As Integer
                Dim intshiftCounter As Integer
                Dim intDayCounter As Integer
                Dim intMaxDuration As Integer
                Dim m As Integer
                Dim intDay As Integer

                intDurationAcum = 0
                intStartTime = 0
                intShiftsAboveMaxHoursCounter = 0
                intYear = 0
                intElapsedWeek = 0
                intshiftCounter = 0
                intDayCounter = 0
                For m = 1 To Shifts.Count
                    intShiftsAboveMaxHoursCounter = 0
                    ' WeekOfYear with Sunday as the first day and the Jan1 rule gives
                    ' Sunday-to-Saturday weeks, where week 1 is the week holding January 1. The
                    ' year is compared too, so equal week numbers from different years are not
                    ' merged.
                    If Shifts(m).StartDate.Year <> intYear Or DatePart(DateInterval.WeekOfYear, Shifts(m).StartDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <> intElapsedWeek Then 'New week of the shift
                        intYear = Shifts(m).StartDate.Year
                        intElapsedWeek = DatePart(DateInterval.WeekOfYear, Shifts(m).StartDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        intshiftCounter = 0
                    End If
                    ' intshiftCounter counts this week's shifts that went over 540. The limit is
                    ' chosen before the current shift is counted, so the first two such shifts get
                    ' 600 and the third onward get 540.
                    If intshiftCounter < 2 Then
                        intMaxDuration = 600
                    Else
                        intMaxDuration = 540
                    End If

                    intDurationAcum = 0
                    For intDay = 1 To Shifts(m).Activities.Count
                        If Shifts(m).Activities(intDay).Type = Activity.ActivityType.Driving Then
                            ' Only the activity that lifts the total from at or below the limit to
                            ' above it is located. Driving after that just adds to the total.
                            If intDurationAcum <= intMaxDuration Then
                                If intDurationAcum + Shifts(m).Activities(intDay).Duration > intMaxDuration Then 'Infringement
                                    d = Shifts(m).Activities(intDay).StartDate
                                    ' This reduces to StartTime + intMaxDuration -
                                    ' intDurationAcum, the minute inside this activity at which
                                    ' the limit is reached. Example: with 500 already driven, a
                                    ' limit of 540 and an activity starting at 600, the crossing
                                    ' is at 640.
                                    intStartTime = Shifts(m).Activities(intDay).StartTime + Shifts(m).Activities(intDay).Duration - (Shifts(m).Activities(intDay).Duration + intDurationAcum - intMaxDuration)

                                    ' The crossing minute can run past midnight of the activity's
                                    ' StartDate. Each 1440 taken off moves the date on one day, so
                                    ' 1500 becomes 60 on the next day.
                                    While intStartTime > 1440
                                        intStartTime -= 1440
                                        d = d.AddDays(1)
                                    End While

                                    ' The index of the crossing activity is kept so the
                                    ' infringement can be attached to that activity below.
                                    intShiftsAboveMaxHoursCounter = intDay
                                End If
                            End If
                            intDurationAcum += Shifts(m).Activities(intDay).Duration
                        End If
                    Next

                    If intDurationAcum > 540 Then 'Total work duration considers only the 9 hours maximum
                        If intshiftCounter < 2 Then
                            intshiftCounter += 1
                        Else
                            intDayCounter += 1
                        End If
                        ' Example: with a limit of 600, a shift driving 570 uses one allowance and
                        ' has no breach, while a shift driving 650 uses one and breaches by 50,
                        ' dated at d and intStartTime.
                        If intDurationAcum > intMaxDuration Then
                            Infringement = New Infringement()

                            Infringement.Type = intInfringementType
                            Infringement.Duration = intDurationAcum - intMaxDuration
                            Infringement.StartDate = d
                            Infringement.StartTime = intStartTime
                            If intMaxDuration = 600 Then
                                Infringement.Description = Translate("Greater than 10h per working day", "")
                            ElseIf intMaxDuration = 540 Then
                                Infringement.Description = Translate("Greater than 9h per working day", "")
                            End If
                            If Shifts(m).IsAETR Then
                                Infringement.LegislationType = Shift.LegislationType.AETR
                            Else
                                Infringement.LegislationType = Shift.LegislationType.Regulations
                            End If

                            Infringements.Add(Infringement)
                            Shifts(m).Infringements.Add(Infringement)

                            ' If no crossing index was stored, the shift's last activity receives
                            ' the infringement.
                            If intShiftsAboveMaxHoursCounter = 0 Then intShiftsAboveMaxHoursCounter = Shifts(m).Activities.Count
                            Shifts(m).Activities(intShiftsAboveMaxHoursCounter).Infringements.Add(Infringement)
                        End If
                    End If
                Next

            ' Total driving in each Monday-to-Sunday week is checked against 3360 minutes, over
            ' Activities rather than shifts. A week's total is judged when the first driving
            ' activity of another week appears, and the last week is judged after the loop.
            Case "MaxContinuousDrivingTime"
                Dim Infringement As Infringement
                Dim d As Date
                Dim i As Integer
                Dim intContinuousDurationAcum As Integer
                Dim intStartTime As Integer
                Dim intStartTimeContinuousDurationAcum As Integer
                Dim intMaxDuration As Integer
                Dim startweekDate As Date
                Dim endweekDate As Date

                intContinuousDurationAcum = 0
                intStartTime = 0
                intStartTimeContinuousDurationAcum = 0
                ' The 1900 dates make an empty window, so the first driving activity always opens
                ' a week while the total is still 0 and nothing is reported.
                startweekDate = DateSerial(1900, 1, 1)
                endweekDate = DateSerial(1900, 1, 1)
                intMaxDuration = 3360

                For i = 1 To Activities.Count
                    If Activities(i).Type = Activity.ActivityType.Driving Then

                        If Activities(i).StartDate < startweekDate Or Activities(i).StartDate > endweekDate Then
                            ' intStartTimeContinuousDurationAcum holds the ShiftNumber of the
                            ' activity that crossed the limit, not a time. A breach is reported
                            ' only when that ShiftNumber is above 0.
                            If intContinuousDurationAcum > intMaxDuration And intStartTimeContinuousDurationAcum > 0 Then
                                Infringement = New Infringement()

                                Infringement.Type = intInfringementType
                                Infringement.Duration = intContinuousDurationAcum - intMaxDuration
                                Infringement.StartDate = d
                                Infringement.StartTime = intStartTime
                                Infringement.Description = Translate("Maximum continuous work time between two weekly rests exceeded", "")

                                Infringements.Add(Infringement)
                            End If
                            ' Weekday with Monday as the first day runs from 1 for Monday to 7 for
                            ' Sunday, so going back weekday minus one days lands on that week's
                            ' Monday. For a Wednesday (3) that is two days back, and endweekDate
                            ' is the Sunday six days later.
                            startweekDate = Activities(i).StartDate.AddDays(-DatePart(DateInterval.Weekday, Activities(i).StartDate, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) + 1)
                            endweekDate = startweekDate.AddDays(6)
                            intContinuousDurationAcum = 0
                        End If

                        If intContinuousDurationAcum <= intMaxDuration Then
                            ' This is the same crossing search as TotalWorkTime. The limit is
                            ' reached at StartTime + 3360 minus the total so far.
                            If intContinuousDurationAcum + Activities(i).Duration > intMaxDuration Then
                                d = Activities(i).StartDate
                                intStartTime = Activities(i).StartTime + intMaxDuration - intContinuousDurationAcum
                                While intStartTime > 1440
                                    intStartTime -= 1440
                                    d = d.AddDays(1)
                                End While
                                intStartTimeContinuousDurationAcum = Activities(i).ShiftNumber
                            End If
                        End If
                        intContinuousDurationAcum += Activities(i).Duration

                        ' When a driving activity ends after the week's Sunday, its EndTime, the
                        ' minutes past midnight on its end date, is taken off this week's total.
                        If Activities(i).EndDate > endweekDate Then
                            intContinuousDurationAcum -= Activities(i).EndTime
                        End If
                    End If
                Next

                ' The week still open at the end of the data is checked here, because no later
                ' activity triggers the check inside the loop.
                If intContinuousDurationAcum > intMaxDuration And intStartTimeContinuousDurationAcum > 0 Then
                    Infringement = New Infringement()
                    Infringement.Type = intInfringementType
                    Infringement.Duration = intContinuousDurationAcum - intMaxDuration
                    Infringement.StartDate = d
                    Infringement.StartTime = intStartTime
                    Infringement.Description = Translate("Maximum continuous work time between two weekly rests exceeded", "")
                    Infringement.LegislationType = Shift.LegislationType.Regulations
                    Infringements.Add(Infringement)
                End If

            ' Driving in any two consecutive Monday-to-Sunday weeks is checked against 5400
            ' minutes. intPreviousWeekAcum holds the previous week's total and intDurationAcum the
            ' current week's, and each adjacent pair is judged once, when the next week starts or
            ' after the loop.
            Case "MaxContinuousDriving"
                Dim Infringement As Infringement
                Dim d As Date
                Dim i As Integer
                Dim intDurationAcum As Integer
                Dim intPreviousWeekAcum As Integer
                Dim intStartTime As Integer
                Dim startweekDate As Date
                Dim endweekDate As Date
                Dim intMaxDuration As Object

                intDurationAcum = 0
                intPreviousWeekAcum = 0
                intStartTime = 0
                startweekDate = DateSerial(1900, 1, 1)
                endweekDate = DateSerial(1900, 1, 1)
                intMaxDuration = 5400

                ' Only driving activities move the week window or the totals.
                For i = 1 To Activities.Count
                    If Activities(i).Type = Activity.ActivityType.Driving Then

                        If Activities(i).StartDate < startweekDate Or Activities(i).StartDate > endweekDate Then
                            ' Example: a week of 3000 followed by a week of 2600 gives 5600 here,
                            ' a breach of 200. It is dated where the pair's running total passed
                            ' 5400.
                            If intDurationAcum + intPreviousWeekAcum > intMaxDuration Then
                                Infringement = New Infringement()

                                Infringement.Type = intInfringementType
                                Infringement.Duration = intDurationAcum + intPreviousWeekAcum - intMaxDuration
                                Infringement.StartDate = d
                                Infringement.StartTime = intStartTime
                                Infringement.Description = Translate("Maximum driving time in two consecutive weeks exceeded", "")

                                Infringements.Add(Infringement)
                            End If
                            ' AddDays(-weekday) is the Sunday just before the new week. If the old
                            ' window ended before that Sunday, a week with no driving lies between
                            ' them, so the old total is dropped instead of being paired with the
                            ' new week.
                            If endweekDate < Activities(i).StartDate.AddDays(-DatePart(DateInterval.Weekday, Activities(i).StartDate, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)) Then intDurationAcum = 0
                            startweekDate = Activities(i).StartDate.AddDays(-DatePart(DateInterval.Weekday, Activities(i).StartDate, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) + 1)
                            endweekDate = startweekDate.AddDays(6)
                            ' The week just closed becomes the previous week, so every week is
                            ' counted in two pairs: one with the week before and one with the week
                            ' after.
                            intPreviousWeekAcum = intDurationAcum
                            intDurationAcum = 0
                        End If

                        ' The crossing minute for the pair is the activity's start plus what was
                        ' left of 5400 after both weeks' totals so far.
                        If intDurationAcum + intPreviousWeekAcum <= intMaxDuration Then
                            If intDurationAcum + intPreviousWeekAcum + Activities(i).Duration > intMaxDuration Then
                                d = Activities(i).StartDate
                                intStartTime = Activities(i).StartTime + intMaxDuration - intDurationAcum - intPreviousWeekAcum
                                While intStartTime > 1440
                                    intStartTime -= 1440
                                    d = d.AddDays(1)
                                End While
                            End If
                        End If
                        intDurationAcum += Activities(i).Duration

                        ' As in MaxContinuousDrivingTime, the minutes past midnight of an end date
                        ' beyond the week's Sunday are taken off the current week.
                        If Activities(i).EndDate > endweekDate Then
                            intDurationAcum -= Activities(i).EndTime
                        End If
                    End If
                Next

                ' The last pair is checked after the loop, since no later week triggers it.
                If intDurationAcum + intPreviousWeekAcum > intMaxDuration Then
                    Infringement = New Infringement()
                    Infringement.Type = intInfringementType
                    Infringement.Duration = intDurationAcum + intPreviousWeekAcum - intMaxDuration
                    Infringement.StartDate = d
                    Infringement.StartTime = intStartTime
                    Infringement.Description = Translate("Maximum driving time in two consecutive weeks exceeded", "")
                    Infringements.Add(Infringement)
                End If

            ' Within each shift, driving minutes are summed until 45 minutes of qualifying break
            ' reset them. Driving past the limit before such a reset creates a breach. Break
            ' minutes that count are recorded on their activities as SecurityBreak parts.
            Case "BreaksSequences"
                Dim Infringement As Infringement
                Dim dtmStart As Date
                Dim intDrivingAcum As Integer
                Dim intBreakAcum As Integer
                Dim intFirstIdx As Integer
                Dim blnDriving As Boolean
                Dim intStartTime As Integer
                Dim intMaxDriving As Integer
                Dim intRequiredBreak As Integer
                Dim intMinBreak As Integer
                Dim intBreak As Integer
                Dim intSplitBreak As Integer
                Dim blnNoMoreDriving As Boolean
                Dim m As Integer
                Dim j As Integer
                Dim k As Integer
                Dim n As Integer

                intDrivingAcum = 0
                intBreakAcum = 0
                intFirstIdx = 0
                blnDriving = False
                intStartTime = 0
                intMaxDriving = 270
                intRequiredBreak = 45
                intMinBreak = 15
                For m = 1 To Shifts.Count
                    intDrivingAcum = 0
                    intBreakAcum = 0
                    intMinBreak = 15
                    blnDriving = False
                    intFirstIdx = 0
                    ' A shift with 180 minutes of driving or less cannot pass either limit, so it
                    ' is skipped whole.
                    If Shifts(m).ActivitiesDuration(Activity.ActivityType.Driving) > 180 Then
                        For j = 1 To Shifts(m).Activities.Count
                            If Shifts(m).Activities(j).Type = Activity.ActivityType.Driving Then
                                intMaxDriving = 270
                                ' The limit falls to 180 only when all of these hold:
                                ' international carriage of passengers, an activity starting after
                                ' the date in the check, a single driver on that activity, and
                                ' some night minutes in it. Otherwise it is 270.
                                If blnInternationalCarriageOfPassengers Then
                                    If Shifts(m).Activities(j).StartDate > DateSerial(2014, 1, 1) Then
                                        If Shifts(m).Activities(j).TwoDrivers = False Then
                                            If Shifts(m).Activities(j).DurationNight > 0 Then intMaxDriving = 180
                                        End If
                                    End If
                                End If
                                If j >= intFirstIdx Then
                                    If intDrivingAcum <= intMaxDriving Then
                                        If intDrivingAcum + Shifts(m).Activities(j).Duration > intMaxDriving Then
                                            dtmStart = Shifts(m).Activities(j).StartDate
                                            ' The crossing minute is StartTime plus what remained
                                            ' of the limit, moved across midnights the same way as
                                            ' in TotalWorkTime.
                                            intStartTime = Shifts(m).Activities(j).StartTime + Shifts(m).Activities(j).Duration - (Shifts(m).Activities(j).Duration + intDrivingAcum - intMaxDriving)
                                            While intStartTime > 1440
                                                intStartTime -= 1440
                                                dtmStart = dtmStart.AddDays(1)
                                            End While
                                        End If
                                    End If
                                    intDrivingAcum += Shifts(m).Activities(j).Duration
                                    blnDriving = True
                                End If
                                ' Once the limit is passed, the non-driving activities up to the
                                ' next driving activity are searched for the break still owed.
                                ' This decides whether the breach also reports a missing break.
                                If intDrivingAcum > intMaxDriving Then
                                    For k = j + 1 To Shifts(m).Activities.Count
                                        If Shifts(m).Activities(k).Type = Activity.ActivityType.Driving Then Exit For
                                        If intBreakAcum >= intRequiredBreak Then Exit For
                                        ' Each qualifying break counts at least intMinBreak and at
                                        ' most what is still owed, capped by its own length.
                                        ' Example: with 45 owed, a 20-minute break counts 20, and
                                        ' then a 40-minute break counts the remaining 25.
                                        If BreakIsActivityType(Me, m, k) And Shifts(m).Activities(k).Duration >= intMinBreak Then
                                            intBreak = intRequiredBreak - intBreakAcum
                                            If intBreak < intMinBreak Then intBreak = intMinBreak
                                            If intBreak > Shifts(m).Activities(k).Duration Then
                                                intBreak = Shifts(m).Activities(k).Duration
                                            End If
                                            intBreakAcum += intBreak
                                            Shifts(m).Activities(k).ActivityParts.Add(New Activity.ActivityPart(Activity.ActivityPartType.SecurityBreak, intBreak))
                                        End If
                                    Next
                                    ' If the shift has no driving after this activity, the missing
                                    ' break is treated as taken, so the breach reports only the
                                    ' excess driving.
                                    If intBreakAcum < intRequiredBreak Then
                                        blnNoMoreDriving = True
                                        For n = j + 1 To Shifts(m).Activities.Count
                                            If Shifts(m).Activities(n).Type = Activity.ActivityType.Driving Then
                                                blnNoMoreDriving = False
                                                Exit For
                                            End If
                                        Next
                                        If blnNoMoreDriving Then intBreakAcum = intRequiredBreak
                                    End If
                                    ' Duration is the driving past the limit. Duration2 and the
                                    ' extra wording are added only when the break is still short.
                                    Infringement = New Infringement()
                                    Infringement.Type = intInfringementType
                                    Infringement.Duration = intDrivingAcum - intMaxDriving
                                    Infringement.StartDate = dtmStart
                                    Infringement.StartTime = intStartTime
                                    Infringement.Description = Translate("Continuous driving time exceeded", "")
                                    If Shifts(m).IsAETR Then
                                        Infringement.LegislationType = Shift.LegislationType.AETR
                                    Else
                                        Infringement.LegislationType = Shift.LegislationType.Regulations
                                    End If
                                    If intBreakAcum < intRequiredBreak Then
                                        Infringement.Duration2 = intRequiredBreak - intBreakAcum
                                        Infringement.Description &= Translate(" without the required break", "")
                                    End If
                                    Infringements.Add(Infringement)
                                    Shifts(m).Infringements.Add(Infringement)
                                    Shifts(m).Activities(j).Infringements.Add(Infringement)
                                    ' After a breach the sequence starts again from zero, so the
                                    ' next driving activity opens a fresh count.
                                    intDrivingAcum = 0
                                    intBreakAcum = 0
                                    intMinBreak = 15
                                    blnDriving = False
                                End If
                            End If
                            ' Before the limit is reached, breaks taken after some driving in the
                            ' sequence count toward the 45 minutes. After the first part,
                            ' intMinBreak rises to 30, so a split break needs at least 15 and then
                            ' 30. Example: a 20-minute break counts 20; the next must last at
                            ' least 30, and its 25 owed is raised to 30, making 50.
                            If blnDriving Then
                                If intBreakAcum < intRequiredBreak Then
                                    If BreakIsActivityType(Me, m, j) And Shifts(m).Activities(j).Duration >= intMinBreak Then
                                        intSplitBreak = intRequiredBreak - intBreakAcum
                                        If intSplitBreak < intMinBreak Then intSplitBreak = intMinBreak
                                        If intSplitBreak > Shifts(m).Activities(j).Duration Then
                                            intSplitBreak = Shifts(m).Activities(j).Duration
                                        End If
                                        intBreakAcum += intSplitBreak
                                        Shifts(m).Activities(j).ActivityParts.Add(New Activity.ActivityPart(Activity.ActivityPartType.SecurityBreak, intSplitBreak))
                                        intMinBreak = 30
                                    End If
                                End If
                            End If
                            ' Once the break total reaches 45, driving, break and the minimum all
                            ' reset, and the next driving starts a new sequence.
                            If intBreakAcum >= intRequiredBreak Then
                                intDrivingAcum = 0
                                intBreakAcum = 0
                                intMinBreak = 15
                                blnDriving = False
                            End If
                        Next
                    End If
                Next

            ' Any shift whose WorkTime exceeds 360 needs 30 minutes of break, or 45 when WorkTime
            ' exceeds 540. Breaks that count are recorded as RestBreak parts.
            Case "WorkBreaks"
                Dim Infringement As Infringement
                Dim objBreakActivity As Activity
                Dim intWorkAcum As Integer
                Dim intMaxWork As Integer
                Dim intWorkBeforeBreak As Integer
                Dim intBreakAcum As Integer
                Dim intRequiredBreak As Integer
                Dim intMinBreak As Integer
                Dim intBreak As Integer
                Dim m As Integer
                Dim j As Integer

                intWorkAcum = 0
                intMaxWork = 360
                intWorkBeforeBreak = 0
                intBreakAcum = 0
                intMinBreak = 15
                For m = 1 To Shifts.Count
                    objBreakActivity = Nothing
                    ' Shifts(m).WorkTime only decides whether the shift is examined and which
                    ' break length applies. The counters are then rebuilt activity by activity.
                    intWorkAcum = Shifts(m).WorkTime
                    If intWorkAcum > intMaxWork Then
                        If intWorkAcum <= 540 Then
                            intRequiredBreak = 30
                        Else
                            intRequiredBreak = 45
                        End If
                        intWorkAcum = 0
                        intWorkBeforeBreak = 0
                        intBreakAcum = 0
                        For j = 1 To Shifts(m).Activities.Count
                            ' Breaks are collected in order with the same 15-minute minimum and
                            ' capping as BreaksSequences, but without the raise to 30. Once the
                            ' required total is met the loop stops, and later activities are not
                            ' counted.
                            If intBreakAcum < intRequiredBreak Then
                                If BreakIsActivityType(Me, m, j) And Shifts(m).Activities(j).Duration >= intMinBreak Then
                                    intBreak = intRequiredBreak - intBreakAcum
                                    If intBreak < intMinBreak Then intBreak = intMinBreak
                                    If intBreak > Shifts(m).Activities(j).Duration Then
                                        intBreak = Shifts(m).Activities(j).Duration
                                    End If
                                    intBreakAcum += intBreak
                                    Shifts(m).Activities(j).ActivityParts.Add(New Activity.ActivityPart(Activity.ActivityPartType.RestBreak, intBreak))
                                End If
                            Else
                                Exit For
                            End If
                            ' Every type other than Passive, Unknown and Rest counts as work.
                            ' intWorkBeforeBreak stops growing once the break total is complete,
                            ' so it measures the work done before that point.
                            If Shifts(m).Activities(j).Type <> Activity.ActivityType.Passive And Shifts(m).Activities(j).Type <> Activity.ActivityType.Unknown And Shifts(m).Activities(j).Type <> Activity.ActivityType.Rest Then
                                intWorkAcum += Shifts(m).Activities(j).Duration
                                If intBreakAcum < intRequiredBreak Then
                                    intWorkBeforeBreak += Shifts(m).Activities(j).Duration
                                End If
                            End If
                            ' objBreakActivity ends as the last activity where cumulative work was
                            ' still below 360, or the first activity if work already exceeded 360
                            ' there. Example: work of 200, 150 and 100 minutes selects the second
                            ' activity.
                            If intWorkAcum < intMaxWork Or IsNothing(objBreakActivity) Then
                                objBreakActivity = Shifts(m).Activities(j)
                            End If
                        Next
                        ' A breach is reported for a short break, for more than 360 minutes of
                        ' work before the break was complete, or for both. Duration holds the
                        ' excess work and Duration2 the missing break.
                        If intBreakAcum < intRequiredBreak Or intWorkBeforeBreak > intMaxWork Then
                            Infringement = New Infringement()
                            Infringement.Type = intInfringementType
                            Infringement.StartDate = objBreakActivity.StartDate
                            Infringement.StartTime = objBreakActivity.StartTime
                            If intWorkBeforeBreak > intMaxWork Then
                                Infringement.Description = Translate("Working time without break exceeded", "")
                                Infringement.Duration = intWorkBeforeBreak - intMaxWork
                            End If
                            If intBreakAcum < intRequiredBreak Then
                                Infringement.Duration2 = intRequiredBreak - intBreakAcum
                                If Infringement.Description.Length > 0 Then
                                    Infringement.Description &= ", "
                                End If
                                ' When the break is short the loop has visited every activity, so
                                ' intWorkAcum here is the shift's full counted work. It chooses
                                ' between the 30- and 45-minute wording.
                                If intWorkAcum <= 540 Then
                                    Infringement.Description &= Translate("Break of less than 30 minutes after 6 hours of work", "")
                                Else
                                    Infringement.Description &= Translate("Break of less than 45 minutes after 9 hours of work", "")
                                End If
                            End If
                            Infringements.Add(Infringement)
                            Shifts(m).Infringements.Add(Infringement)
                            objBreakActivity.Infringements.Add(Infringement)
                        End If
                    End If
                Next

            ' Each activity with a DailyRest part, except the last activity, is checked against a
            ' minimum. The minimum depends on whether it is a two-driver rest and on how many
            ' reduced rests of 540 to 659 minutes were used in the current period. Rest beyond the
            ' minimum is stored in CanCompensate for the compensation rules.
            Case "MinDailyBreak"
                Dim Infringement As Infringement
                Dim intRestFromOriginalShift As Integer
                Dim intReducedRestCount As Integer
                Dim blnTwoDrivers As Boolean
                Dim strTwoDriversInfo As String
                Dim colExtendedRests As Collection
                Dim startweekDate As Date
                Dim endweekDate As Date
                Dim startPeriodDate As Date
                Dim endPeriodDate As Date
                Dim blnNewPeriod As Boolean
                Dim intExtendedIdx As Integer
                Dim intMinRest As Integer
                Dim intRest As Integer
                Dim intCanCompensate As Integer
                Dim intRestLimit As Integer
                Dim intSplitCount As Integer
                Dim intMaxSplitCount As Integer
                Dim intMinSplitRest As Integer
                Dim intSplitRest As Integer
                Dim intShift As Integer
                Dim i As Integer
                Dim j As Integer
                Dim k As Integer
                Dim n As Integer
                Dim r As Integer

                intRestFromOriginalShift = intRestFromOriginal
                intReducedRestCount = 0
                blnTwoDrivers = False
                strTwoDriversInfo = ""
                colExtendedRests = New Collection
                startweekDate = DateSerial(1900, 1, 1)
                endweekDate = DateSerial(1900, 1, 1)
                startPeriodDate = DateSerial(1900, 1, 1)
                endPeriodDate = DateSerial(1900, 1, 1)
                For i = 1 To Activities.Count - 1
                    If Activities(i).PartDuration(Activity.ActivityPartType.DailyRest) > 0 Then
                        ' Whether this is a two-driver rest selects the minimum and turns off the
                        ' reduced-rest counting and the split search below.
                        blnTwoDrivers = IsTwoDriversRest(Me, i, strTwoDriversInfo)
                        blnNewPeriod = False
                        If Activities(i).StartDate < startweekDate Or Activities(i).StartDate > endweekDate Then
                            startweekDate = Activities(i).StartDate.AddDays(-DatePart(DateInterval.Weekday, Activities(i).StartDate, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) + 1)
                            endweekDate = startweekDate.AddDays(6)
                        End If
                        ' A period runs from this rest to the start of the next activity with a
                        ' WeeklyRest part, or to the end of the data. Reduced rests are counted
                        ' within one period.
                        If Activities(i).StartDate < startPeriodDate Or Activities(i).StartDate > endPeriodDate Then
                            startPeriodDate = Activities(i).StartDate
                            endPeriodDate = Activities(Activities.Count).EndDate
                            For j = i + 1 To Activities.Count - 1
                                If Activities(j).PartDuration(Activity.ActivityPartType.WeeklyRest) > 0 Then
                                    endPeriodDate = Activities(j).StartDate
                                    Exit For
                                End If
                            Next
                            blnNewPeriod = True
                        End If
                        ' When a new period opens, rests of the closed period that were at least
                        ' 660 minutes gain 120 minutes of CanCompensate, in order, one per step of
                        ' k from intReducedRestCount to 3. Example: with one reduced rest used,
                        ' the loop runs three times, so up to three such rests are credited; with
                        ' none used, up to four.
                        If blnNewPeriod Then
                            intExtendedIdx = 1
                            For k = intReducedRestCount To 3
                                If colExtendedRests.Count >= intExtendedIdx Then
                                    Activities(colExtendedRests(intExtendedIdx)).CanCompensate += 120
                                    intExtendedIdx += 1
                                End If
                            Next
                            intReducedRestCount = 0
                            colExtendedRests = New Collection
                        End If
                        ' A single driver gets 540 while fewer than three reduced rests are used
                        ' and 660 after that. Two-driver rests always need 540.
                        If Not blnTwoDrivers Then
                            If intReducedRestCount < 3 Then
                                intMinRest = 540
                            Else
                                intMinRest = 660
                            End If
                            intRestFromOriginalShift = intRestFromOriginal
                        Else
                            intMinRest = 540
                            intRestFromOriginalShift = 360
                        End If
                        intRest = Activities(i).PartDuration(Activity.ActivityPartType.DailyRest)
                        ' Rests that also have a WeeklyRest part are left to the weekly rules.
                        ' Otherwise CanCompensate is the surplus: over the minimum for a 540-659
                        ' rest, which also uses a reduced rest; over 660 for a longer
                        ' single-driver rest, which is listed for the 120 credit; and over 540 for
                        ' two-driver rests. Example: 600 against 540 gives 60, and 700 gives 40.
                        If Activities(i).PartDuration(Activity.ActivityPartType.DailyRest) >= intMinRest Then
                            If Activities(i).PartDuration(Activity.ActivityPartType.WeeklyRest) = 0 Then
                                If Activities(i).PartDuration(Activity.ActivityPartType.DailyRest) >= 540 And Activities(i).PartDuration(Activity.ActivityPartType.DailyRest) < 660 And Not blnTwoDrivers Then
                                    intCanCompensate = Activities(i).PartDuration(Activity.ActivityPartType.DailyRest) - intMinRest
                                    intReducedRestCount += 1
                                ElseIf Not blnTwoDrivers Then
                                    intCanCompensate = Activities(i).PartDuration(Activity.ActivityPartType.DailyRest) - 660
                                    colExtendedRests.Add(i)
                                Else
                                    intCanCompensate = Activities(i).PartDuration(Activity.ActivityPartType.DailyRest) - intMinRest
                                End If
                                Activities(i).CanCompensate = intCanCompensate
                            End If
                        Else
                            ' A single driver's rest below 600 is treated as the second part of a
                            ' split rest. It then needs 720 minutes in total, and one Rest
                            ' activity of at least 180 minutes in the earlier shift adds exactly
                            ' 180, recorded there as a DailyRest part.
                            intRestLimit = 600
                            If Activities(i).PartDuration(Activity.ActivityPartType.DailyRest) < intRestLimit And Not blnTwoDrivers Then
                                intMinRest = 720
                                intSplitCount = 0
                                If i > 1 Then
                                    intShift = 0
                                    ' The first part of the split is looked for in the shift of
                                    ' the nearest earlier activity with ShiftNumber above 0.
                                    For n = i - 1 To 1 Step -1
                                        If Activities(n).ShiftNumber > 0 Then
                                            intShift = Activities(n).ShiftNumber
                                            Exit For
                                        End If
                                    Next
                                    If intShift > 0 Then
                                        intMaxSplitCount = 1
                                        intMinSplitRest = 180
                                        ' intMaxSplitCount of 1 means only the first qualifying
                                        ' Rest counts, and anything it has beyond 180 is not
                                        ' added. Example: a rest of 500 plus 180 gives 680, a
                                        ' breach of 40; with no such Rest the breach is 220.
                                        For r = 1 To Shifts(intShift).Activities.Count
                                            If intRest < intMinRest And intSplitCount < intMaxSplitCount Then
                                                If Shifts(intShift).Activities(r).Type = Activity.ActivityType.Rest Then
                                                    If Shifts(intShift).Activities(r).Duration >= intMinSplitRest Then
                                                        intSplitRest = Shifts(intShift).Activities(r).Duration
                                                        If intSplitRest > intMinSplitRest Then intSplitRest = intMinSplitRest
                                                        Shifts(intShift).Activities(r).ActivityParts.Add(New Activity.ActivityPart(Activity.ActivityPartType.DailyRest, intSplitRest))
                                                        intRest += intSplitRest
                                                        intSplitCount += 1
                                                    End If
                                                End If
                                            Else
                                                Exit For
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                            ' Duration is how far the rest, including any split part, falls short
                            ' of the minimum in force.
                            If intRest < intMinRest Then
                                Infringement = New Infringement()
                                Infringement.Type = intInfringementType
                                Infringement.Duration = intMinRest - intRest
                                Infringement.StartDate = Activities(i).StartDate
                                Infringement.StartTime = Activities(i).StartTime
                                ' With a 540 minimum, the short rest still uses one of the three
                                ' reduced rests and is flagged ShortDailyRest, which MaxDailyPeriod
                                ' counts.
                                If intMinRest = 540 Then
                                    ' Only two-driver rests reach this branch, because a single
                                    ' driver's rest below 540 is also below 600 and has already
                                    ' moved to the 720 minimum.
                                    Infringement.Description = Translate("Reduced daily rest of less than 9h", "")
                                    If intReducedRestCount < 3 Then
                                        intReducedRestCount += 1
                                        Activities(i).ShortDailyRest = True
                                    End If
                                ElseIf intMinRest = 660 Then
                                    Infringement.Description = Translate("Daily rest of less than 11h", "")
                                    If intReducedRestCount < 3 Then intReducedRestCount += 1
                                ElseIf intMinRest = 480 Then
                                    Infringement.Description = Translate("Daily rest of less than 8h", "")
                                ElseIf intMinRest = 720 Then
                                    Infringement.Description = Translate("Split daily rest of less than 12h", "")
                                End If
                                If blnTwoDrivers Then Infringement.Comment = Translate("Multi-manning rest", "")
                                If IsAETRRest(Me, i) Then
                                    Infringement.LegislationType = Shift.LegislationType.AETR
                                Else
                                    Infringement.LegislationType = Shift.LegislationType.Regulations
                                End If
                                ' Infringement.Activity links the breach back to the rest it
                                ' concerns, in addition to the rest's own Infringements list.
                                Infringement.Activity = Activities(i)
                                Infringements.Add(Infringement)
                                Activities(i).Infringements.Add(Infringement)
                            Else
                                ' A split rest that reaches 720 still uses a reduced rest when its
                                ' own daily part is 540 to 659 minutes.
                                If Activities(i).PartDuration(Activity.ActivityPartType.DailyRest) >= 540 And Activities(i).PartDuration(Activity.ActivityPartType.DailyRest) < 660 And Not blnTwoDrivers Then
                                    intReducedRestCount += 1
                                End If
                            End If
                        End If
                    End If
                Next

            ' For each daily rest outside any shift, the preceding shift's Duration plus the rest
            ' counted toward it must fit in 1440 minutes, or 1800 when that shift has two drivers.
            Case "MaxDailyPeriod"
                Dim Infringement As Infringement
                Dim intShift As Integer
                Dim intReducedRests As Integer
                Dim intMaxPeriod As Integer
                Dim intShiftDuration As Integer
                Dim intRestDuration As Integer
                Dim i As Integer
                Dim j As Integer

                intShift = 0
                intReducedRests = 0
                For i = 1 To Activities.Count
                    ' At the start, and at each weekly rest, intReducedRests is preset to the
                    ' number of rests flagged ShortDailyRest before the next weekly rest. This only
                    ' works if MinDailyBreak has already run.
                    If Activities(i).PartDuration(Activity.ActivityPartType.WeeklyRest) > 0 Or i = 1 Then
                        intReducedRests = 0
                        For j = i + 1 To Activities.Count
                            If Activities(j).ShortDailyRest Then intReducedRests += 1
                            If Activities(j).PartDuration(Activity.ActivityPartType.WeeklyRest) > 0 Then Exit For
                        Next
                    End If
                    ' Only daily rests outside any shift (ShiftNumber 0) are checked here, against
                    ' intShift, the shift last seen before them.
                    If Activities(i).PartDuration(Activity.ActivityPartType.DailyRest) > 0 And Activities(i).ShiftNumber = 0 Then
                        If intShift > 0 Then
                            If Shifts(intShift).TwoDrivers Then
                                intMaxPeriod = 1800
                            Else
                                intMaxPeriod = 1440
                            End If
                            intShiftDuration = Shifts(intShift).Duration
                            intRestDuration = Activities(i).Duration
                            ' Without a split part in the shift, the rest counts up to 660. If
                            ' that overruns the limit and a reduced rest is still available, only
                            ' 540 is counted and one reduced rest is used. Example: 900 + 660 =
                            ' 1560 exceeds 1440, so it becomes 900 + 540 = 1440 with no breach,
                            ' while a 950-minute shift breaches by 50.
                            If Shifts(intShift).PartDuration(Activity.ActivityPartType.DailyRest) = 0 Then
                                If intRestDuration > 660 Then intRestDuration = 660
                                If intShiftDuration + intRestDuration > intMaxPeriod And intReducedRests < 3 Then
                                    intReducedRests += 1
                                    intRestDuration = 540
                                End If
                            ElseIf intRestDuration + Shifts(intShift).PartDuration(Activity.ActivityPartType.DailyRest) > 720 Then
                                intRestDuration = 720 - Shifts(intShift).PartDuration(Activity.ActivityPartType.DailyRest)
                            End If
                            If intShiftDuration + intRestDuration > intMaxPeriod Then
                                Infringement = New Infringement()
                                Infringement.Type = intInfringementType
                                Infringement.Duration = intShiftDuration + intRestDuration - intMaxPeriod
                                Infringement.StartDate = Activities(i).StartDate
                                Infringement.StartTime = Activities(i).StartTime
                                If intMaxPeriod = 1800 Then
                                    Infringement.Description = Translate("Daily rest not taken within 30 hours", "")
                                ElseIf intMaxPeriod = 1440 Then
                                    Infringement.Description = Translate("Daily rest not taken within 24 hours", "")
                                End If
                                If IsAETRRest(Me, i) Then
                                    Infringement.LegislationType = Shift.LegislationType.AETR
                                Else
                                    Infringement.LegislationType = Shift.LegislationType.Regulations
                                End If
                                If Shifts(intShift).TwoDrivers Then Infringement.Comment = Translate("Multi-manning", "")
                                Infringements.Add(Infringement)
                                Activities(i).Infringements.Add(Infringement)
                                Shifts(intShift).Infringements.Add(Infringement)
                            End If
                        End If
                    ElseIf Activities(i).ShiftNumber <> intShift Then
                        intShift = Activities(i).ShiftNumber
                    End If
                Next

            ' Each daily rest with MustCompensate must be repaid from the spare CanCompensate of a
            ' later activity in FutureActivities before the deadline. Otherwise the whole amount
            ' is reported.
            Case "DailyRestCompensation"
                Dim Infringement As Infringement
                Dim startweekDate As Date
                Dim endweekDate As Date
                Dim endCompensationDate As Date
                Dim blnNotCompensated As Boolean
                Dim intMustCompensate As Integer
                Dim i As Integer
                Dim j As Integer

                startweekDate = DateSerial(1900, 1, 1)
                endweekDate = DateSerial(1900, 1, 1)
                endCompensationDate = DateSerial(1900, 1, 1)
                For i = 1 To Activities.Count
                    If Activities(i).PartDuration(Activity.ActivityPartType.DailyRest) > 0 Then
                        If Activities(i).MustCompensate > 0 Then
                            ' The deadline is 13 days after the Monday of the rest's week, which
                            ' is the Sunday of the following week.
                            If Activities(i).StartDate < startweekDate Or Activities(i).StartDate > endweekDate Then
                                startweekDate = Activities(i).StartDate.AddDays(-DatePart(DateInterval.Weekday, Activities(i).StartDate, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) + 1)
                                endweekDate = startweekDate.AddDays(6)
                                endCompensationDate = startweekDate.AddDays(13)
                            End If
                            blnNotCompensated = True
                            intMustCompensate = Activities(i).MustCompensate
                            ' The whole amount must come from a single activity. The first
                            ' activity whose unused compensation (CanCompensate minus
                            ' CompensationTime) covers it takes all of it, and the scan stops at
                            ' the first activity starting after the deadline. Example: 120 owed
                            ' against 180 available with 100 already used leaves 80, so that
                            ' activity is passed over.
                            For j = i + 1 To FutureActivities.Count
                                If FutureActivities(j).StartDate <= endCompensationDate Then
                                    If FutureActivities(j).CanCompensate - FutureActivities(j).CompensationTime >= intMustCompensate Then
                                        FutureActivities(j).CompensationTime += intMustCompensate
                                        FutureActivities(j).CompensationDailyRest += intMustCompensate
                                        blnNotCompensated = False
                                        Exit For
                                    End If
                                Else
                                    Exit For
                                End If
                            Next
                            If blnNotCompensated Then
                                Infringement = New Infringement()
                                Infringement.Type = intInfringementType
                                Infringement.Duration = intMustCompensate
                                Infringement.StartDate = Activities(i).StartDate
                                Infringement.StartTime = Activities(i).StartTime
                                Infringement.Description = Translate("Reduced daily rest not compensated", "")
                                If IsAETRRest(Me, i) Then
                                    Infringement.LegislationType = Shift.LegislationType.AETR
                                Else
                                    Infringement.LegislationType = Shift.LegislationType.Regulations
                                End If
                                Infringements.Add(Infringement)
                                Activities(i).Infringements.Add(Infringement)
                            End If
                        End If
                    End If
                Next

            Case "MinWeeklyBreak" ' Week pause less than 45h
                Dim Infringement As Infringement
                Dim objActivity As Activity
                Dim blnReducedRest As Boolean
                Dim intFirstIdx As Integer
                Dim dtmNextWeek As Date
                Dim intMinRest As Integer
                Dim strDescription As String
                Dim i As Integer
                Dim j As Integer

                blnReducedRest = False
                ' Weekly rests are judged only when the data hold more than six shifts. The next
                ' rule uses the same condition.
                If Shifts.Count > 6 Then
                    intFirstIdx = 1
                    ' Leading Rest activities are skipped, so a rest at the very start of the data
                    ' is never judged.
                    For i = 1 To Activities.Count
                        If Activities(i).Type <> Activity.ActivityType.Rest Then
                            intFirstIdx = i
                            Exit For
                        End If
                    Next
                    For j = intFirstIdx To Activities.Count
                        objActivity = Activities(j)
                        If objActivity.PartDuration(Activity.ActivityPartType.WeeklyRest) > 0 Then
                            ' Going back weekday days and forward eight lands on the next Monday.
                            ' For a Wednesday (3) that is five days ahead.
                            dtmNextWeek = objActivity.StartDate.AddDays(-DatePart(DateInterval.Weekday, objActivity.StartDate, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) + 8)
                            ' A rest is judged only if it is the longest weekly rest of its week,
                            ' as returned by LongestWeeklyRest, and only if the data run past the
                            ' next Monday. Other weekly rests just record their surplus over 660
                            ' as CanCompensate.
                            If Activities(Activities.Count).EndDate > dtmNextWeek And LongestWeeklyRest(objActivity.StartDate) = j Then
                                intMinRest = 2700
                                strDescription = Translate("Weekly rest of less than 45h", "")
                                ' The first judged rest, and any rest after one of at least 2700,
                                ' may be reduced to 1440. After a reduced rest, 2700 is required.
                                ' Example: 2800 and then 2000 gives no breach but MustCompensate
                                ' of 700; a following 2000 then breaches by 700.
                                If Not blnReducedRest Then
                                    intMinRest = 1440
                                    strDescription = Translate("Reduced weekly rest of less than 24h", "")
                                End If
                                If objActivity.Duration < intMinRest Then
                                    Infringement = New Infringement()
                                    Infringement.Type = intInfringementType
                                    Infringement.Duration = intMinRest - objActivity.Duration
                                    Infringement.StartDate = Activities(j).StartDate
                                    Infringement.StartTime = Activities(j).StartTime
                                    Infringement.Description = strDescription
                                    If IsAETRRest(Me, j) Then
                                        Infringement.LegislationType = Shift.LegislationType.AETR
                                    Else
                                        Infringement.LegislationType = Shift.LegislationType.Regulations
                                    End If
                                    Infringements.Add(Infringement)
                                    Activities(j).Infringements.Add(Infringement)
                                End If
                                ' The shortfall or surplus against 2700 is stored for
                                ' WeeklyRestCompensation, whether or not a breach was reported.
                                If objActivity.Duration < 2700 Then
                                    objActivity.MustCompensate = 2700 - objActivity.Duration
                                Else
                                    objActivity.CanCompensate = objActivity.Duration - 2700
                                End If
                                blnReducedRest = objActivity.Duration < 2700
                            Else
                                objActivity.CanCompensate = objActivity.Duration - 660
                            End If
                        End If
                    Next
                End If

            ' The time from the end of one weekly rest to the start of the next must not exceed
            ' 8640 minutes (six times 1440), or 17280 for international carriage of passengers.
            Case "MaxPeriodBetweenWeeklyRests"
                Dim Infringement As Infringement
                Dim objActivity As Activity
                Dim intMaxPeriod As Integer
                Dim intFirstIdx As Integer
                Dim intPeriod As Integer
                Dim dtmLastRestEnd As Date
                Dim intLastRestEndTime As Integer
                Dim i As Integer
                Dim j As Integer

                intMaxPeriod = 8640
                If blnInternationalCarriageOfPassengers Then intMaxPeriod = 17280
                If Shifts.Count > 6 Then
                    intFirstIdx = 1
                    ' The first period is counted from the start of the first non-Rest activity.
                    For i = 1 To Activities.Count
                        If Activities(i).Type <> Activity.ActivityType.Rest Then
                            dtmLastRestEnd = Activities(i).StartDate
                            intLastRestEndTime = Activities(i).StartTime
                            intFirstIdx = i
                            Exit For
                        End If
                    Next
                    For j = intFirstIdx To Activities.Count
                        objActivity = Activities(j)
                        If objActivity.PartDuration(Activity.ActivityPartType.WeeklyRest) > 0 Then
                            ' Both ends are built as a short date string plus GetTimeString text,
                            ' parsed by MyCDate, and compared with DateDiff in whole minutes.
                            ' Example: an end at 06:00 on one day and a start at 07:00 six days
                            ' later gives 8700, a breach of 60.
                            intPeriod = CInt(DateDiff(DateInterval.Minute, MyCDate(dtmLastRestEnd.ToShortDateString() & " " & GetTimeString(intLastRestEndTime)), MyCDate(objActivity.StartDate.ToShortDateString() & " " & GetTimeString(objActivity.StartTime))))
                            If intPeriod > intMaxPeriod Then
                                Infringement = New Infringement()
                                Infringement.Type = intInfringementType
                                Infringement.Duration = intPeriod - intMaxPeriod
                                Infringement.StartDate = Activities(j).StartDate
                                Infringement.StartTime = Activities(j).StartTime
                                Infringement.Description = Translate("Weekly rest not started after six 24-hour periods", "")
                                If IsAETRRest(Me, j) Then
                                    Infringement.LegislationType = Shift.LegislationType.AETR
                                Else
                                    Infringement.LegislationType = Shift.LegislationType.Regulations
                                End If
                                Infringements.Add(Infringement)
                                Activities(j).Infringements.Add(Infringement)
                            End If
                            ' The next period is counted from this rest's end, read through the
                            ' EndDate and EndTime overloads that take two False arguments.
                            dtmLastRestEnd = objActivity.EndDate(False, False)
                            intLastRestEndTime = objActivity.EndTime(False, False)
                        End If
                    Next
                End If

            ' Each weekly rest shortfall stored by MinWeeklyBreak must be repaid from a single
            ' later activity with positive CanCompensate, using the same first-fit search as
            ' DailyRestCompensation but with a longer deadline.
            Case "WeeklyRestCompensation"
                Dim Infringement As Infringement
                Dim objActivity As Activity
                Dim startweekDate As Date
                Dim endweekDate As Date
                Dim endCompensationDate As Date
                Dim blnNotCompensated As Boolean
                Dim intMustCompensate As Integer
                Dim i As Integer
                Dim j As Integer

                startweekDate = DateSerial(1900, 1, 1)
                endweekDate = DateSerial(1900, 1, 1)
                endCompensationDate = DateSerial(1900, 1, 1)
                For i = 1 To Activities.Count
                    If Activities(i).PartDuration(Activity.ActivityPartType.WeeklyRest) > 0 Then
                        If Activities(i).StartDate < startweekDate Or Activities(i).StartDate > endweekDate Then
                            startweekDate = Activities(i).StartDate.AddDays(-DatePart(DateInterval.Weekday, Activities(i).StartDate, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) + 1)
                            endweekDate = startweekDate.AddDays(6)
                            ' 27 days after the Monday of the rest's week is the Sunday that
                            ' closes the third week after it.
                            endCompensationDate = startweekDate.AddDays(27)
                        End If
                        If Activities(i).MustCompensate > 0 Then
                            blnNotCompensated = True
                            intMustCompensate = Activities(i).MustCompensate
                            For j = i + 1 To FutureActivities.Count
                                objActivity = FutureActivities(j)
                                If objActivity.StartDate <= endCompensationDate Then
                                    If objActivity.CanCompensate > 0 Then
                                        If objActivity.CanCompensate - objActivity.CompensationTime >= intMustCompensate Then
                                            objActivity.CompensationTime += intMustCompensate
                                            objActivity.CompensationWeeklyRest += intMustCompensate
                                            blnNotCompensated = False
                                            Exit For
                                        End If
                                    End If
                                Else
                                    Exit For
                                End If
                            Next
                            ' If the data end on or before the deadline, an unpaid amount is not
                            ' reported, because repayment could still come after the data end.
                            ' Example: a Sunday deadline with data ending the Friday before gives
                            ' no breach.
                            If FutureActivities.Count > 0 Then
                                If blnNotCompensated And FutureActivities(FutureActivities.Count).EndDate <= endCompensationDate Then
                                    blnNotCompensated = False
                                End If
                            End If
                            If blnNotCompensated Then
                                Infringement = New Infringement()
                                Infringement.Type = intInfringementType
                                Infringement.Duration = intMustCompensate
                                Infringement.StartDate = Activities(i).StartDate
                                Infringement.StartTime = Activities(i).StartTime
                                Infringement.Description = Translate("Reduced weekly rest not compensated", "")
                                If IsAETRRest(Me, i) Then
                                    Infringement.LegislationType = Shift.LegislationType.AETR
                                Else
                                    Infringement.LegislationType = Shift.LegislationType.Regulations
                                End If
                                Infringements.Add(Infringement)
                                Activities(i).Infringements.Add(Infringement)
                            End If
                        End If
                    End If
                Next

            ' WorkTime of all shifts is summed per Monday-to-Sunday week of each shift's StartDate
            ' and checked against 3600. A week is judged when a shift from another week arrives,
            ' and there is no check after the loop.
            Case "MaxWeekWorkTime"
                Dim Infringement As Infringement
                Dim intMaxDuration As Integer
                Dim intWeekAcum As Integer
                Dim startweekDate As Date
                Dim endweekDate As Date
                Dim m As Integer

                intMaxDuration = 3600
                intWeekAcum = 0
                startweekDate = DateSerial(1900, 1, 1)
                endweekDate = DateSerial(1900, 1, 1)
                For m = 1 To Shifts.Count
                    If Shifts(m).StartDate < startweekDate Or Shifts(m).StartDate > endweekDate Then
                        If intWeekAcum > intMaxDuration Then
                            Infringement = New Infringement()
                            Infringement.Type = intInfringementType
                            Infringement.Duration = intWeekAcum - intMaxDuration
                            ' The breach is dated at the week's Monday, minute 0, with Duration
                            ' the minutes over 3600.
                            Infringement.StartDate = startweekDate
                            Infringement.StartTime = 0
                            Infringement.Description = Translate("Weekly working time greater than 60h", "")
                            Infringements.Add(Infringement)
                        End If
                        startweekDate = Shifts(m).StartDate.AddDays(-DatePart(DateInterval.Weekday, Shifts(m).StartDate, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) + 1)
                        endweekDate = startweekDate.AddDays(6)
                        intWeekAcum = 0
                    End If
                    intWeekAcum += Shifts(m).WorkTime
                Next

            ' Working time is averaged over four-month periods starting on a Monday. The rule runs
            ' only when the data span at least four months.
            Case "MaxAverageWeekWorkTime"
                Dim Infringement As Infringement
                Dim intMaxDuration As Integer
                Dim intPeriodAcum As Integer
                Dim startPeriodDate As Date
                Dim endPeriodDate As Date
                Dim m As Integer

                intMaxDuration = 2880
                intPeriodAcum = 0
                startPeriodDate = DateSerial(1900, 1, 1)
                endPeriodDate = DateSerial(1900, 1, 1)
                If Activities.Count > 0 Then
                    ' DateDiff with Month counts calendar month boundaries crossed, not elapsed
                    ' time, so the first start and last end must lie at least four calendar months
                    ' apart.
                    If DateDiff(DateInterval.Month, Activities(1).StartDate, Activities(Activities.Count).EndDate) >= 4 Then
                        For m = 1 To Shifts.Count
                            If Shifts(m).StartDate < startPeriodDate Or Shifts(m).StartDate > endPeriodDate Then
                                ' The total is divided by 16 weeks with /, which gives a Double.
                                ' Example: 48000 / 16 = 3000, which exceeds 2880, so Duration is
                                ' 48000 - 46080 = 1920, the excess over the whole period.
                                If intPeriodAcum / 16 > intMaxDuration Then
                                    Infringement = New Infringement()
                                    Infringement.Type = intInfringementType
                                    Infringement.Duration = intPeriodAcum - 16 * intMaxDuration
                                    Infringement.StartDate = startPeriodDate
                                    Infringement.StartTime = 0
                                    Infringement.Description = Translate("Average weekly working time greater than 48h over 4 months", "")
                                    Infringements.Add(Infringement)
                                End If
                                ' A period spans four calendar months from the Monday of the shift
                                ' that opened it, and a new period opens only when a shift starts
                                ' outside it.
                                startPeriodDate = Shifts(m).StartDate.AddDays(-DatePart(DateInterval.Weekday, Shifts(m).StartDate, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) + 1)
                                endPeriodDate = startPeriodDate.AddMonths(4)
                                intPeriodAcum = 0
                            End If
                            intPeriodAcum += Shifts(m).WorkTime
                        Next
                    End If
                End If

            ' Each Unknown activity becomes a breach for its whole duration, with no Description
            ' or LegislationType set.
            Case "UnknownActivities"
                Dim Infringement As Infringement
                Dim i As Integer

                For i = 1 To Activities.Count
                    If Activities(i).Type = Activity.ActivityType.Unknown Then
                        Infringement = New Infringement()
                        Infringement.Type = intInfringementType
                        Infringement.Duration = Activities(i).Duration
                        Infringement.StartDate = Activities(i).StartDate
                        Infringement.StartTime = Activities(i).StartTime
                        Infringements.Add(Infringement)
                        Activities(i).Infringements.Add(Infringement)
                    End If
                Next

            Case "OverlappingActivities"
                Dim Infringement As Infringement
                Dim intTolerance As Integer
                Dim i As Integer

                ' GetSetting reads the user's stored application setting and falls back to 5
                ' minutes. A stored value that is not numeric makes CInt throw.
                intTolerance = CInt(GetSetting("Infringements", "Options", "ActivityOverlapTolerance", CStr(5)))
                For i = 1 To Activities.Count - 1
                    ' A negative gap between consecutive activities is an overlap. Overlaps within
                    ' the tolerance, and any involving an Unknown activity, are ignored. Example:
                    ' a gap of -8 with tolerance 5 is reported with Duration 8 on the later
                    ' activity, while -5 is not reported.
                    If Activity.GetTimeBetweenActivities(Activities(i), Activities(i + 1)) < -intTolerance And Activities(i).Type <> Activity.ActivityType.Unknown And Activities(i + 1).Type <> Activity.ActivityType.Unknown Then
                        Infringement = New Infringement()
                        Infringement.Type = intInfringementType
                        Infringement.Duration = -Activity.GetTimeBetweenActivities(Activities(i), Activities(i + 1))
                        Infringement.StartDate = Activities(i + 1).StartDate
                        Infringement.StartTime = Activities(i + 1).StartTime
                        Infringements.Add(Infringement)
                        Activities(i + 1).Infringements.Add(Infringement)
                    End If
                Next

        End Select

    End Sub

#End Region

End Class
