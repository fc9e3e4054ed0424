' Splits a driver's recorded activities into shifts, each closed by a daily rest, then marks
' weekly rests and shortens the rests of projected future activities. CreateShifts first aligns
' the Activities and FutureActivities collections. It then walks Activities once in order, opening
' a shift at a non-rest activity and closing it when the following rest qualifies as daily rest.
' That rest can be one long rest, a chain of short rests joined by a ferry or train break, or a
' shorter rest that no longer rest in the following window outweighs. Closed shifts are appended
' to Shifts and numbered from 1. CreateWeeklyRests runs only after all shifts exist.
Partial Public Class Driver

    Public Sub CreateShifts()
        Dim StartDailyRest As Boolean = False

        Dim StartRestDate As Date

        Dim CloseDailyRest As Boolean

        Dim ContinuousDri As Integer
        Dim EndOfRest As Date
        Dim FatigueDailyLimit As Integer
        Dim FatigueWeeklyLimit As Integer
        Dim HasCombinedRest As Boolean
        Dim CurrentShift As New Shift
        Dim CurrentShiftID As Integer = 0
        Dim StartDailyRestPosition As Integer

        Dim StartDailyRestDriID As Integer

        Dim actTemp As Activity
        Dim DriID As Integer

        Dim WaitForNEDaysSeconds As Integer

        Dim CanBeDailyRest As Boolean
        Dim StartNextDailyRest As Integer

        Dim i As Integer
        Dim j As Integer
        Dim d As Integer

        Dim actTemp3 As Activity
        Dim LastActivityStart As Date

        Dim ShiftNo As Integer

        WaitForNEDaysSeconds = GetSetting(appname, ClassName, "WaitForNEDaysSeconds", 8) * 60

        ' When this setting is on, a stored row in the daily-rest table decides the result for
        ' rests of 180 to 539 minutes instead of the computed check.
        Dim SetDailyRestByDefault As Boolean = GetSetting(appname, ClassName, "SetDailyRestByDefault", False)

        StartDailyRestPosition = 0

        EndOfRest = DateSerial(1900, 1, 1)

        DetectUnknownActivities(Activities)
        DetectUnknownActivities(FutureActivities)

        JoinSameActivities(Activities)
        JoinSameActivities(FutureActivities)

        ' Makes the first Activities.Count entries of FutureActivities the very same objects as
        ' Activities: where position i holds a different object, the recorded one is inserted
        ' before i and the displaced item, now at i+1, is removed. Parts and shift numbers set
        ' later are therefore seen through both collections, which are 1-based.
        If FutureActivities.Count >= Activities.Count Then
            For i = 1 To Activities.Count
                If Not Activities.Item(i) Is FutureActivities.Item(i) Then
                    FutureActivities.Add(Activities.Item(i), , i)
                    FutureActivities.Remove(i + 1)
                End If
            Next
        End If

        ShiftNo = 1

        StartDailyRest = False

        ContinuousDri = 0
        FatigueDailyLimit = 0

        DriID = 0

        ' DriID is the 1-based index of the activity being processed; besides this step it can
        ' jump forward when a combined rest is recognized, skipping the rests it absorbed.
        Do While DriID < Activities.Count
            DriID = DriID + 1
            actTemp = Activities.Item(DriID)

            CanBeDailyRest = False

            CloseDailyRest = False

            HasCombinedRest = False

            ' Look ahead: if the next activity is a rest, try to chain it with following rests
            ' into one daily rest. At most 3 pieces are chained, or 2 when the first piece is a
            ' ferry or train rest, and a piece without ferry or train ends the chain unless an
            ' earlier piece had one.
            If DriID < Activities.Count Then
                With CType(Activities.Item(DriID + 1), Activity)
                    If .Type = Activity.ActivityType.Rest Then
                        ContinuousDri = 1

                        FatigueWeeklyLimit = 3

                        If .FerryTrain = True Then
                            FatigueWeeklyLimit = 2
                            HasCombinedRest = True

                            StartNextDailyRest = DriID + 1
                        End If

                        FatigueDailyLimit = .Duration

                        EndOfRest = MyCDate(.EndDate(, ) & " " & GetTimeString(.EndTime(, )))

                        ' Non-rest activities between rests are passed over rather than ending the
                        ' scan; each later rest must start no more than 60 minutes after the
                        ' previous piece ended.
                        For j = DriID + 2 To Activities.Count
                            If Activities.Item(j).Type = Activity.ActivityType.Rest Then
                                StartRestDate = MyCDate(Activities.Item(j).StartDate & " " & GetTimeString(Activities.Item(j).StartTime))

                                If DateDiff(DateInterval.Minute, EndOfRest, StartRestDate) <= 60 Then
                                    If Activities.Item(j).FerryTrain Then
                                        HasCombinedRest = True
                                    End If

                                    If HasCombinedRest = True Then
                                        ContinuousDri = ContinuousDri + 1
                                        FatigueDailyLimit = FatigueDailyLimit + Activities.Item(j).Duration
                                        StartNextDailyRest = j
                                        If ContinuousDri = FatigueWeeklyLimit Then
                                            Exit For
                                        End If
                                    Else
                                        Exit For
                                    End If
                                    EndOfRest = MyCDate(Activities.Item(j).EndDate(, ) & " " & GetTimeString(Activities.Item(j).EndTime(, )))
                                Else
                                    Exit For
                                End If
                            End If
                        Next j

                        ' Example: a 300-minute ferry rest followed 30 minutes later by a
                        ' 280-minute rest gives 580, which is at least 540, so the second rest
                        ' gets a DailyRest part of 580, DriID jumps to it, and any open shift
                        ' closes with the current activity.
                        If (FatigueDailyLimit >= 9 * 60) And HasCombinedRest Then
                            ' next rest is daily rest
                            Activities.Item(StartNextDailyRest).ActivityParts.Add(New Activity.ActivityPart(Activity.ActivityPartType.DailyRest, FatigueDailyLimit))

                            DriID = StartNextDailyRest
                            HasCombinedRest = True
                            CloseDailyRest = StartDailyRest
                            StartDailyRest = False
                        Else
                            HasCombinedRest = False
                        End If
                    End If
                End With
            End If

            ' A shift opens only when none is open, no combined rest was just taken, and the
            ' current activity is not a rest, so a rest never starts a shift.
            If StartDailyRest = False And Not HasCombinedRest Then
                If actTemp.Type <> Activity.ActivityType.Rest Then
                    CanBeDailyRest = True
                End If
            End If

            If CanBeDailyRest Then
                StartDailyRest = True

                CurrentShift = New Shift

                CurrentShift.StartDate = actTemp.StartDate
                CurrentShift.StartTime = actTemp.StartTime

                actTemp.ShiftNumber = ShiftNo

                CurrentShift.Activities.Add(actTemp)
                AddChartToShift(actTemp.dbChartID, CurrentShift)

                CurrentShiftID = actTemp.dbChartID
                StartDailyRestDriID = WaitForNEDaysSeconds
                ' Where the shift began; the window check below scans activities from this index.
                StartDailyRestPosition = DriID
            End If

            ' With a shift open, the following rest decides whether it closes: 540 minutes or more
            ' always qualifies, below 180 never does, and 180 to 539 goes through the stored
            ' lookup and the window check.
            If StartDailyRest = True Then
                If DriID < Activities.Count Then

                    If Activities.Item(DriID + 1).Type = Activity.ActivityType.Rest Then

                        Dim isDailyRest = False

                        If Activities.Item(DriID + 1).Duration >= 9 * 60 Then
                            isDailyRest = True
                        Else
                            If Activities.Item(DriID + 1).Duration >= 3 * 60 Then
                                Dim tmpIsDailyRest = True

                                If SetDailyRestByDefault Then
                                    Dim results() As System.Data.DataRow

                                    ' The filter matches this driver's ID and the rest's start
                                    ' date, quoted as a short date string, and its start time.
                                    results = dsDR.Tables(TABLEID_DRIVER_DAILYRESTS).Select(DBID_DAILYRESTACTIVITY_UDRSYSTEMNO_COLUMN & " = " & ID & " AND " & DBID_DAILYRESTACTIVITY_STARTDATE_COLUMN & " = '" & Activities.Item(DriID + 1).StartDate.ToShortDateString & "' AND " & DBID_DAILYRESTACTIVITY_STARTTIME_COLUMN & " = " & Activities.Item(DriID + 1).StartTime)

                                    ' A stored row sets the result, skips the window check and
                                    ' marks the rest's flag as not changeable.
                                    If results.Length > 0 Then
                                        isDailyRest = results(0).Item(DBID_DAILYRESTACTIVITY_ISDAILYREST_COLUMN)
                                        tmpIsDailyRest = False
                                        Activities.Item(DriID + 1).SetDailyRestCanChange = False

                                        SetDailyRest = True
                                    End If

                                    ' The rest is flagged whether or not a stored row was found.
                                    Activities.Item(DriID + 1).SetDailyRest = True
                                End If

                                If tmpIsDailyRest Then
                                    isDailyRest = True

                                    Dim ferryBeforeDailyRest As Date
                                    ' Holds the start date and time of the current shift; the
                                    ' window of d minutes is measured from it.
                                    ferryBeforeDailyRest = MyCDate(CStr(CurrentShift.StartDate) & " " & GetTimeString(CurrentShift.StartTime))

                                    ' Finds the start of the last non-rest activity in the whole
                                    ' record.
                                    For i = Activities.Count To 1 Step -1
                                        If Activities.Item(i).Type <> Activity.ActivityType.Rest Then
                                            LastActivityStart = MyCDate(Activities.Item(i).StartDate & " " & GetTimeString(Activities.Item(i).StartTime))
                                            Exit For
                                        End If
                                    Next

                                    ' The short rest stays a daily rest unless, within d minutes
                                    ' of the shift start (1440, or 1800 for a two-driver
                                    ' activity), the record's last non-rest activity starts, or an
                                    ' activity from the shift's start onward reaches, counting at
                                    ' most 540 of its minutes, and is longer than this rest. The
                                    ' scan stops at the first activity reaching beyond the window.
                                    ' Example: shift starts 06:00, rest 240; a 600-minute activity
                                    ' from 20:00 counts to 05:00, 1380 minutes, and 600 exceeds
                                    ' 240, so not daily.
                                    For j = StartDailyRestPosition To Activities.Count
                                        If j <> DriID + 1 Then
                                            actTemp3 = Activities.Item(j)

                                            If j < Activities.Count Then
                                                d = 24 * 60

                                                If actTemp3.TwoDrivers Then
                                                    d = 30 * 60
                                                End If

                                                If DateDiff(DateInterval.Minute, ferryBeforeDailyRest, LastActivityStart) <= d Then
                                                    isDailyRest = False
                                                    Exit For
                                                ElseIf DateDiff(DateInterval.Minute, ferryBeforeDailyRest, MyCDate(actTemp3.StartDate & " " & GetTimeString(actTemp3.StartTime)).AddMinutes(IIf(actTemp3.Duration > 9 * 60, 9 * 60, actTemp3.Duration))) <= d Then
                                                    If actTemp3.Duration > Activities.Item(DriID + 1).Duration Then
                                                        isDailyRest = False
                                                        Exit For
                                                    End If
                                                Else
                                                    Exit For
                                                End If
                                            End If
                                        End If
                                    Next
                                End If
                            End If
                        End If

                        ' A qualifying rest becomes the shift's DailyRest with a part of its full
                        ' duration; it is not put in the shift's Activities, and after the shift
                        ' closes no iteration adds it, since a rest never opens a shift.
                        If isDailyRest Then
                            CloseDailyRest = True
                            CurrentShift.DailyRest = Activities.Item(DriID + 1)

                            Activities.Item(DriID + 1).ActivityParts.Add(New Activity.ActivityPart(Activity.ActivityPartType.DailyRest, Activities.Item(DriID + 1).Duration))

                            ' With defaults on, a shift whose daily rest is not flagged has the
                            ' changeable flags of its activities cleared.
                            If SetDailyRestByDefault Then
                                If Not CurrentShift.DailyRest.SetDailyRest Then
                                    For Each x As Activity In CurrentShift.Activities
                                        If x.SetDailyRestCanChange Then
                                            x.SetDailyRest = False
                                        End If
                                    Next
                                Else
                                    SetDailyRest = True
                                End If
                            End If
                        End If
                    End If
                End If

                ' Without a daily rest the shift still closes when only rests remain after the
                ' current activity, including when it is the last one, so an open shift is stored
                ' at the end.
                If Not CloseDailyRest Then
                    CloseDailyRest = True
                    For j = DriID + 1 To Activities.Count
                        If Activities.Item(j).Type <> Activity.ActivityType.Rest Then
                            CloseDailyRest = False
                            Exit For
                        End If
                    Next
                End If
            End If

            If CloseDailyRest Then
                StartDailyRest = False

                ' The ShiftNumber check keeps the activity from being added twice when it was the
                ' one that opened this shift.
                If actTemp.ShiftNumber <> ShiftNo Then
                    actTemp.ShiftNumber = ShiftNo
                    CurrentShift.Activities.Add(actTemp)
                End If

                If CurrentShiftID <> actTemp.dbChartID Then
                    AddChartToShift(actTemp.dbChartID, CurrentShift)
                    CurrentShiftID = actTemp.dbChartID
                End If

                ' Only selector positions 1 and 2 set a legislation; any other position leaves the
                ' shift's default.
                Select Case frmInfringements.cmbLegislationType.SelectedIndex
                    Case 1 : CurrentShift.Legislation = Shift.LegislationType.Regulations
                    Case 2 : CurrentShift.Legislation = Shift.LegislationType.AETR
                End Select

                Shifts.Add(CurrentShift)

                ShiftNo = ShiftNo + 1
            End If

            ' Activities between opening and closing, short rests included, join the open shift;
            ' the chart is registered only when the chart ID changes.
            If Not CanBeDailyRest And Not CloseDailyRest And StartDailyRest Then
                actTemp.ShiftNumber = ShiftNo
                CurrentShift.Activities.Add(actTemp)

                If CurrentShiftID <> actTemp.dbChartID Then
                    AddChartToShift(actTemp.dbChartID, CurrentShift)
                    CurrentShiftID = actTemp.dbChartID
                End If
            End If
        Loop

        ' Weekly-rest parts are added after every shift is built.
        CreateWeeklyRests()

        ' Future rests beyond the recorded ones are shortened: over 660 up to 1440 loses 660, over
        ' 2700 loses 2700, and 1441 to 2700 stays unchanged. Example: 900 becomes 240, 3000
        ' becomes 300.
        For i = Activities.Count + 1 To FutureActivities.Count
            If FutureActivities.Item(i).Type = Activity.ActivityType.Rest Then
                If (FutureActivities.Item(i).Duration > 11 * 60) And (FutureActivities.Item(i).Duration <= 24 * 60) Then
                    FutureActivities.Item(i).Duration = FutureActivities.Item(i).Duration - 11 * 60
                ElseIf FutureActivities.Item(i).Duration > 45 * 60 Then
                    FutureActivities.Item(i).Duration = FutureActivities.Item(i).Duration - 45 * 60
                End If
            End If
        Next
    End Sub

    Private Sub CreateWeeklyRests()
        ' The setting is multiplied by 60, so the default threshold is 1440, compared against rest
        ' durations.
        Dim WaitForWeeklyRestSeconds As Integer = GetSetting(appname, ClassName, "WaitForWeeklyRestSeconds", 24) * 60

        Dim i As Integer
        Dim lngWeeklyRest As Integer

        ' Each rest is checked on its own; the part length is the value DurationWithoutPart
        ' returns for the weekly-rest type, capped at 2700. Example: 3000 gives a part of 2700,
        ' 1500 gives 1500, 1000 gives none at the default.
        For i = 1 To Activities.Count
            If Activities.Item(i).Type = Activity.ActivityType.Rest Then
                lngWeeklyRest = Activities.Item(i).DurationWithoutPart(Activity.ActivityPartType.WeeklyRest)

                If lngWeeklyRest >= WaitForWeeklyRestSeconds Then
                    If lngWeeklyRest > 45 * 60 Then
                        lngWeeklyRest = 45 * 60
                    End If
                    Activities.Item(i).ActivityParts.Add(New Activity.ActivityPart(Activity.ActivityPartType.WeeklyRest, lngWeeklyRest))
                End If
            End If
        Next
    End Sub
End Class
