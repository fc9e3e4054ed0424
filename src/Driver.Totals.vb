' Builds a driver's report totals by walking the class's OverSpeeds, Infringements, Shifts and
' Activities collections, keeping the items that match a filter and summing or comparing one
' figure from each. Every member starts its total at 0, so when nothing matches it returns 0.
' Shifts and Activities are read from index 1 up to Count.
Partial Public Class Driver

    ''' <summary>
    ''' Adds up the Duration of each SpeedBlock whose CheckSpeed equals Speed, so blocks checked
    ''' against other limits are left out.
    ''' </summary>
    Public ReadOnly Property OverSpeedDuration(ByVal Speed As Integer) As Integer
        Get
            Dim duration As Integer

            For Each OS As SpeedBlock In OverSpeeds
                If OS.CheckSpeed = Speed Then
                    duration += OS.Duration
                End If
            Next

            Return duration
        End Get
    End Property

    ''' <summary>
    ''' Keeps the highest MaximumSpeed among blocks checked against Speed. The running value starts
    ''' at 0, so peaks of 57 and 63 give 63, and no match gives 0.
    ''' </summary>
    Public ReadOnly Property OverSpeedMaximum(ByVal Speed As Integer) As Integer
        Get
            Dim maxspeed As Integer

            For Each OS As SpeedBlock In OverSpeeds
                If OS.CheckSpeed = Speed Then
                    If OS.MaximumSpeed > maxspeed Then
                        maxspeed = OS.MaximumSpeed
                    End If
                End If
            Next

            Return maxspeed
        End Get
    End Property

    Public ReadOnly Property OverSpeedAverage(ByVal Speed As Integer) As Integer
        Get
            Dim avespeed As Integer
            Dim total As Integer
            For Each OS As SpeedBlock In OverSpeeds
                If OS.CheckSpeed = Speed Then
                    total += OS.MaximumSpeed
                End If
            Next
            ' Averages each matching block's peak speed, not the speed over time. "/" divides as
            ' Double, so peaks of 57 and 60 give 58.5, which Math.Round takes to 58 (ties go to
            ' the even number). If OverSpeedCount is 0, the average is 0.
            If OverSpeedCount(Speed) = 0 Then Return 0
            avespeed = Math.Round(Math.Round(total / OverSpeedCount(Speed), 0))
            Return avespeed
        End Get
    End Property

    ''' <summary>
    ''' With no As clause this property is typed Object, though the value it holds is the Integer
    ''' count of infringements whose Type matches.
    ''' </summary>
    Public ReadOnly Property InfringementCount(ByVal InfringementType As Integer)
        Get
            Dim count As Integer
            For Each I As Infringement In Infringements
                If I.Type = InfringementType Then
                    count += 1
                End If
            Next
            Return count
        End Get
    End Property

    ''' <summary>
    ''' SecondTime chooses which figure is summed for every matching infringement: Duration when
    ''' False, Duration2 when True. The two are never mixed in one total.
    ''' </summary>
    Public ReadOnly Property InfringementDuration(ByVal InfringementType As Integer, Optional ByVal SecondTime As Boolean = False)
        Get
            Dim duration As Integer
            For Each I As Infringement In Infringements
                If I.Type = InfringementType Then
                    If Not SecondTime Then
                        duration += I.Duration
                    Else
                        duration += I.Duration2
                    End If
                End If
            Next
            Return duration
        End Get
    End Property

    ''' <summary>
    ''' stt picks the single shift figure to sum across all shifts. A value not listed in the Select
    ''' Case adds nothing, so the result is 0.
    ''' </summary>
    Function ShiftsTotal(ByVal stt As ShiftsTotalType, Optional ByVal at As Activity.ActivityType = Activity.ActivityType.Unknown) As Integer
        Dim total As Integer
        For a As Integer = 1 To Shifts.Count
            Select Case stt
                Case ShiftsTotalType.Worktime
                    total += Shifts(a).WorkTime
                Case ShiftsTotalType.DurationDay
                    total += Shifts(a).DurationDay
                Case ShiftsTotalType.DurationNight
                    total += Shifts(a).DurationNight
                Case ShiftsTotalType.Duration
                    total += Shifts(a).Duration
                Case ShiftsTotalType.ActivitiesDuration
                    ' Only the ActivitiesDuration category uses the activity type filter.
                    total += Shifts(a).ActivitiesDuration(at)
                Case ShiftsTotalType.Distance
                    total += Shifts(a).Distance
            End Select
        Next
        Return total
    End Function

    ''' <summary>
    ''' Sums the Duration of activities of the given Type, kept within the optional bounds; a bound
    ''' of 0 turns that limit off. With min 10 and max 30, durations of 5, 20 and 40 give 20.
    ''' </summary>
    Public Function ActivitiesDurationTotal(ByVal Type As Activity.ActivityType, _
                                Optional ByVal minDuration As Integer = 0, _
                                Optional ByVal maxDuration As Integer = 0) As Integer
        Dim duration As Integer
        Dim close As Boolean
        For a As Integer = 1 To Activities.Count
            If Activities(a).Type = Type Then
                ' close is reset for each matching activity, so a rejection from the previous
                ' activity does not carry over.
                close = True
                If minDuration > 0 Then
                    If Activities(a).Duration < minDuration Then close = False
                End If
                If maxDuration > 0 Then
                    If Activities(a).Duration > maxDuration Then close = False
                End If
                If close Then duration += Activities(a).Duration
            End If
        Next
        Return duration
    End Function

End Class
