' Declares the Driver class's enums and value structures, plus helpers that classify a driver's
' activities against the shifts they belong to. BreakIsActivityType reads shared settings flags to
' decide whether a shift activity counts as a security break. Is561Rest and IsAETRRest apply the
' same test to the shifts of the activities on either side of a given activity. IsTwoDriversRest
' walks back to the nearest activity that lasted and reports whether its shift had two drivers.
Imports System.ComponentModel.Design
Imports TachoReader
Imports System.Xml.Serialization
Imports System.Drawing.Design

Partial Public Class Driver
    ''' <summary>
    ''' The members are fixed integers 0 to 5, so any stored or compared value keeps its meaning
    ''' only while this numbering stays unchanged.
    ''' </summary>
    Public Enum ShiftsTotalType As Integer
        Duration = 0
        DurationDay = 1
        DurationNight = 2
        Worktime = 3
        ActivitiesDuration = 4
        Distance = 5
    End Enum
    Public Enum FreePeriodReason As Integer
        Sick = 0
        Annual = 1
        Rest = 2
        ExemptedFromScope = 3
        OtherActivity = 4
        Available = 5
    End Enum
    ''' <summary>
    ''' Articles of the annexes of the Slovak controllers' protocol, as infringement types (indexes
    ''' of the rules in lstInfringements).
    ''' </summary>
    Public Enum RegulationInfringements As Integer
        ''' <summary>
        ''' The values skip numbers (4, 6, 7 and 9 to 12), so they are not a dense range and can't
        ''' be looped over. Each value must equal its rule's position.
        ''' </summary>
        Annex1Art9 = 1
        Annex1Art10 = 2
        Annex1Art11 = 3
        Annex1Art13 = 5
        Annex1Art14 = 8
        Annex3Art13Sec3 = 13
    End Enum
    ''' <summary>
    ''' The date and the hour, minute and second are kept as separate fields rather than as one
    ''' timestamp.
    ''' </summary>
    Public Structure DetailSpeed
        Dim SpeedDate As Date
        Dim SpeedHour As Integer
        Dim SpeedMinute As Integer
        Dim SpeedSecond As Integer
        Dim Speed As Integer
        ''' <summary>
        ''' The parameters have no declared type, so each argument is converted when it is assigned,
        ''' and a value that can't convert throws at run time.
        ''' </summary>
        Sub New(ByVal Dat, ByVal Hou, ByVal Min, ByVal Sec, ByVal Spe)
            SpeedDate = Dat : SpeedHour = Hou : SpeedMinute = Min : SpeedSecond = Sec : Speed = Spe
        End Sub
    End Structure
    Public Structure FreePeriod
        Dim DateFrom As Date
        Dim TimeFrom As Integer
        Dim DateTo As Date
        Dim TimeTo As Integer
        Dim Reason As FreePeriodReason
        Dim FromSheduler As Boolean
    End Structure

    ''' <summary>
    ''' intBreak indexes the shift's own Activities, not the driver's. A Rest activity always
    ''' counts. Passive and Active activities count only under their settings flags. Any other type
    ''' returns False.
    ''' </summary>
    Private Function BreakIsActivityType(ByVal tmpDriver As Driver, ByVal intShift As Integer, ByVal intBreak As Integer) As Boolean
        BreakIsActivityType = False
        Select Case tmpDriver.Shifts(intShift).Activities(intBreak).Type
            Case Activity.ActivityType.Rest : BreakIsActivityType = True
            Case Activity.ActivityType.Passive
                If blnSecurityBreak2DriversFromPassive Then If tmpDriver.Shifts(intShift).TwoDrivers Then BreakIsActivityType = True
                ' The Not BreakIsActivityType guard lets the two-driver rule win. For example, a
                ' passive activity in a two-driver shift that also holds rest still counts when
                ' the two-driver flag is set.
                If Not BreakIsActivityType And blnSecurityBreakFromPassive Then If tmpDriver.Shifts(intShift).ActivitiesDuration(Activity.ActivityType.Rest) = 0 Then BreakIsActivityType = True
            Case Activity.ActivityType.Active
                ' An active activity becomes a break only in a shift with no rest time at all.
                If blnSecurityBreakFromActive Then If tmpDriver.Shifts(intShift).ActivitiesDuration(Activity.ActivityType.Rest) = 0 Then BreakIsActivityType = True
        End Select
    End Function
    Private Function Is561Rest(ByVal tmpDriver As Driver, ByVal intActivity As Integer) As Boolean
        Is561Rest = False
        If tmpDriver.Activities.Item(intActivity).Duration >= dat561 Then
            Dim intShift As Integer
            ' Activities is 1-based, so a previous neighbour exists only when the index is above 1
            ' and a next one only below Count. A rest long enough for 561 is refused only when
            ' both neighbours belong to AETR shifts. A missing neighbour or a ShiftNumber of 0 leaves
            ' it a 561 rest.
            If intActivity > 1 Then
                intShift = tmpDriver.Activities.Item(intActivity - 1).ShiftNumber
                If intShift > 0 Then
                    If tmpDriver.Shifts.Item(intShift).Legislation = Shift.LegislationType.AETR Then
                        If intActivity < tmpDriver.Activities.Count Then
                            intShift = tmpDriver.Activities.Item(intActivity + 1).ShiftNumber
                            If intShift > 0 Then
                                If tmpDriver.Shifts.Item(intShift).Legislation = Shift.LegislationType.AETR Then
                                    Is561Rest = False : Exit Function
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Reached for any rest of at least dat561 whose neighbours are not both in AETR
            ' shifts.
            Is561Rest = True
        End If
    End Function
    ''' <summary>
    ''' This repeats the neighbour test of Is561Rest but ignores duration. For any rest of at least
    ''' dat561, exactly one of the two functions returns True.
    ''' </summary>
    Private Function IsAETRRest(ByVal tmpDriver As Driver, ByVal intActivity As Integer) As Boolean
        IsAETRRest = False
        Dim intShift As Integer
        If intActivity > 1 Then
            intShift = tmpDriver.Activities.Item(intActivity - 1).ShiftNumber
            If intShift > 0 Then
                If tmpDriver.Shifts.Item(intShift).Legislation = Shift.LegislationType.AETR Then
                    If intActivity < tmpDriver.Activities.Count Then
                        intShift = tmpDriver.Activities.Item(intActivity + 1).ShiftNumber
                        If intShift > 0 Then
                            If tmpDriver.Shifts.Item(intShift).Legislation = Shift.LegislationType.AETR Then
                                IsAETRRest = True
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns False when intActivity is 1 or when every earlier activity has zero duration.
    ''' </summary>
    Private Function IsTwoDriversRest(ByVal tmpDriver As Driver, ByVal intActivity As Integer, ByRef strSecondDriverName As String) As Boolean
        IsTwoDriversRest = False
        If intActivity > 1 Then
            ' Walks backward past zero-length entries, so the nearest activity that actually
            ' lasted decides whether the shift had a second driver. One in no shift (ShiftNumber 0)
            ' leaves it False, as in the functions above.
            For intIndex As Integer = intActivity - 1 To 1 Step -1
                ' AndAlso keeps Shifts from being indexed with 0 when the activity belongs to no
                ' shift.
                If tmpDriver.Activities.Item(intIndex).Duration > 0 Then IsTwoDriversRest = tmpDriver.Activities.Item(intIndex).ShiftNumber > 0 AndAlso tmpDriver.Shifts(tmpDriver.Activities.Item(intIndex).ShiftNumber).TwoDrivers : Exit Function
            Next
        End If
    End Function
End Class
