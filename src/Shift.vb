Public Class Shift

    Public Enum LegislationType As Integer
        Regulations = 0
        AETR = 1
        ORD = 2
        ORDDerivation = 3
    End Enum

    Public Sub New()

        MyBase.New()

        ' The collections are created here so the totals below work on an empty shift and return
        ' 0.
        Activities = New Collection
        Infringements = New Collection
        Charts = New Collection

    End Sub

    Public Activities As Collection

    ' Stores the infringements list for this shift. 
    ' It is a vocabulary of [Activity, Infringement] 
    ' key-value pairs, where 'Infringement' is an instance of 
    ' the class Infringement.
    Public Infringements As Collection

    ' Charts used during 48Hr slider displaying
    Public Charts As Collection

    Public StartDate As Date

    Public StartTime As Integer

    Public DailyRest As Activity

    '**********************************************
    'Calculates the Duration over all Activities
    '**********************************************

    Public ReadOnly Property Duration() As Integer
        Get
            Dim A As Integer = 0

            ' VB Collection indexes start at 1, so every loop runs from 1 To Count.
            For I As Integer = 1 To Activities.Count
                A += Activities(I).Duration
            Next

            Return A

        End Get
    End Property

    '*********************************************************
    'Calculates the Duration over all Activities of given Type
    '*********************************************************

    Public ReadOnly Property PartDuration(ByVal Type As Activity.ActivityPartType) As Integer
        Get
            Dim A As Integer
            A = 0

            For I As Integer = 1 To Activities.Count
                A += Activities(I).PartDuration(Type)
            Next

            Return A

        End Get
    End Property

    '*********************************************************
    'Calculates the Duration of WORK Activities;  
    '  i.e. all Activities except REST
    '*********************************************************

    Public ReadOnly Property WorkTime() As Integer
        Get
            Dim A As Integer
            A = 0

            For I As Integer = 1 To Activities.Count
                ' Rest, Passive and Unknown activities are all left out of work time.
                If Activities(I).Type = Activity.ActivityType.Rest Then

                ElseIf Activities(I).Type <> Activity.ActivityType.Passive And Activities(I).Type <> Activity.ActivityType.Unknown Then
                    A += Activities(I).Duration
                End If
            Next

            Return A

        End Get
    End Property


    Public ReadOnly Property EndDate() As Date
        Get
            ' This takes the last activity as the end, so activities must be added in time order.
            ' An empty shift raises an error here.
            Return Activities(Activities.Count).EndDate
        End Get
    End Property

    Public ReadOnly Property EndTime() As Integer
        Get
            Return Activities(Activities.Count).EndTime
        End Get
    End Property

    Public ReadOnly Property ActivitiesDuration(ByVal T As Activity.ActivityType) As Integer
        Get
            Dim A As Integer
            A = 0

            For I As Integer = 1 To Activities.Count
                If Activities(I).Type = T Then A += Activities(I).Duration
            Next

            Return A

        End Get
    End Property

    '*********************************************************
    'Calculates the Duration of night Activities;  
    '*********************************************************

    Public ReadOnly Property DurationNight() As Integer
        Get
            Dim A As Integer
            A = 0

            For I As Integer = 1 To Activities.Count
                A += Activities(I).DurationNight
            Next

            Return A

        End Get
    End Property

    '*********************************************************
    'Calculates the Duration of day Activities;  
    '*********************************************************

    Public ReadOnly Property DurationDay() As Integer
        Get

            ' For example, 600 in total with 150 at night gives 450 of day time.
            Return Duration - DurationNight

        End Get
    End Property

    Public ReadOnly Property SecondDriverName() As String
        Get
            Dim D As String
            D = ""

            ' Only the first activity is read. An empty shift gives "".
            If Activities.Count > 0 Then D = Activities.Item(1).SecondDriver

            Return D

        End Get
    End Property

    ''' <summary>
    ''' This field defaults to Regulations, the enum value 0, until it is set.
    ''' </summary>
    Public Legislation As Shift.LegislationType

    Public ReadOnly Property InfringementsString(Optional ByVal Language As String = "") As String
        Get
            Dim A As String
            A = ""

            For I As Integer = 1 To Activities.Count
                ' Each activity's text is appended with no separator between them.
                A &= Activities.Item(I).InfringementsString(Language)
            Next

            Return A

        End Get
    End Property

    '************************************************
    'Returns the Distance between the two Nodes, 
    'calculated as the sum of Distances between individual
    'Activities in this         
    '************************************************

    Public ReadOnly Property Distance() As Integer
        Get
            Dim D As Integer

            D = 0

            For I As Integer = 1 To Activities.Count
                D += Activities(I).Distance
            Next

            Return D

        End Get
    End Property

    Public ReadOnly Property TwoDrivers() As Boolean
        Get

            Dim T As Boolean = False
            Dim S As Integer

            S = 0

            'FIND OUT IF THERE ARE FATIGUE BOXES

            Dim NoFatigueBoxes As Integer
            ' GetSetting reads this limit from the registry and falls back to 5 when no value is
            ' stored.
            Dim MaxDriving As Integer = GetSetting("Infringement", "Settings", "TwoDriverTime", 5)
            NoFatigueBoxes = 0

            ' Under Is561 the first 60 units of driving may pass before a fatigue box still marks
            ' the shift as two-driver. Otherwise S stays 0.
            If Is561() Then
                S = 60
            End If

            'IF A DRIVING ACTIVITY HAS A FATIGUE BOX
            'THEN THE TIME IT IS NOT DRIVING IN CONSECUTIVE DRIVING TIME
            'IS ADDED TO NO SINGLE DRIVING TIME

            For I As Integer = 1 To Activities.Count
                ' Only driving activities count. NoFatigueBoxes holds the driving time before the
                ' current activity, because it is increased only after the checks.
                If Activities.Item(I).Type = Activity.ActivityType.Driving Then

                    If Activities.Item(I).TwoDrivers Then

                        If Not T Then
                            If NoFatigueBoxes <= S Then

                                T = True 'SHIFT TWO DRIVERS
                            Else
                                If NoFatigueBoxes <= MaxDriving Then
                                    T = True
                                Else
                                    ' If the first fatigue box comes after more than MaxDriving of
                                    ' driving, the shift stays single-driver and the rest is not
                                    ' examined.
                                    Exit For
                                End If

                            End If

                        End If

                    Else
                        If T Then
                            If NoFatigueBoxes <= S Then
                                T = True
                            Else

                                ' Once the shift is two-driver, a driving activity without a
                                ' fatigue box ends that state only after a qualifying break longer
                                ' than MaxDriving.
                                If Activities.Item(I).BreakBefore > MaxDriving And Activities.Item(I).QualifyingBreak Then


                                    T = False
                                    Exit For

                                End If

                            End If
                        End If

                    End If

                    NoFatigueBoxes += Activities.Item(I).Duration

                End If

            Next

            Return T

        End Get
    End Property

    Public Function Is561() As Boolean

        Dim A As Boolean = False

        ' AETR shifts never count as 561, whatever their start date.
        If Legislation = Shift.LegislationType.Regulations Then
            'Regulations are superseeded by new regulations
            If StartDate >= dat561 Then
                A = True
            End If
        End If

        Return A

    End Function

    Public Function IsAETR() As Boolean

        Return Legislation = Shift.LegislationType.AETR

    End Function

    '*********************************************************
    'The members the evaluation tab shows for a shift
    '*********************************************************

    Public ReadOnly Property TimeDate() As Date
        Get
            Return StartDate.AddMinutes(StartTime)
        End Get
    End Property

    ' The time in the shift that is not work time
    Public ReadOnly Property IdleTime() As Integer
        Get
            Return Duration - WorkTime
        End Get
    End Property

    ' True when no daily rest closes the shift, so the next shift is evaluated with it
    Public ReadOnly Property EvaluatedNext() As Boolean
        Get
            Return IsNothing(DailyRest)
        End Get
    End Property

    Public ReadOnly Property sShiftName() As String
        Get
            Return TimeDate.ToShortDateString & " " & GetTimeString(StartTime)
        End Get
    End Property

    Public ReadOnly Property sShiftComment() As String
        Get
            Return EndDate.ToShortDateString & " " & GetTimeString(EndTime)
        End Get
    End Property

    ' The shift read as a file of activity records: nActivities and kwFileShift(i)
    Public ReadOnly Property kwFileShift() As Shift
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property nActivities() As Integer
        Get
            Return Activities.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Integer) As FileShiftActivity
        Get
            Return New FileShiftActivity(Me, Index)
        End Get
    End Property

    ''' <summary>
    ''' Chart Index of the shift. A shift read without charts (TDCS) gets one chart of its own
    ''' activities.
    ''' </summary>
    Public Function GetChart(ByVal Index As Integer) As Chart
        If Index <= Charts.Count Then Return Charts(Index)
        Dim C As New Chart
        C.StartDate = StartDate
        C.StartTime = StartTime
        For Each A As Activity In Activities
            C.Activities.Add(A)
            If C.Vehicle = "" And A.Vehicle <> "" Then C.Vehicle = A.Vehicle
        Next
        ' The vehicle's odometer and place at the chart's start and end, from its position records
        Dim datStart As Date = StartDate.AddMinutes(StartTime), datEnd As Date = C.EndDate.AddMinutes(C.EndTime)
        For Each R As glDs.tVehActRow In VehicleRecords
            If R.VEH = C.Vehicle And R.DAT <= datEnd Then
                If R.DAT <= datStart Or C.StartOdo = "" Then C.StartOdo = R.KM : C.StartLocation = IIf(R.LOC <> "", R.LOC, R.VLOC)
                C.FinalOdo = R.KM : C.FinalLocation = IIf(R.LOC <> "", R.LOC, R.VLOC)
            End If
        Next
        If C.StartOdo <> "" Then C.Distance = C.FinalOdo - C.StartOdo
        Return C
    End Function

End Class

''' <summary>
''' Activity Index of a shift as one record of the shift's file (Shift.kwFileShift).
''' </summary>
Public Class FileShiftActivity
    Public oActivities As Activity.ActivityType
    Public nMinsActivity, nMinsStartTime As Integer
    ' The driving in the shift before and after the activity
    Public nMinsBeforeDriving, nMinsAfterDriving As Integer
    Public sComments As String
    ' Not driving, and whether it counts as work time
    Public bSecondaryActivity, bWorkInHours As Boolean
    ' Descriptions and durations: other activities within this one (none in TDCS data), and its parts
    Public oActivitiesTimes As New Collection
    Public oPartsofActivity As New Collection
    Private Act As Activity

    Public Sub New(ByVal S As Shift, ByVal Index As Integer)
        Act = S.Activities(Index)
        oActivities = Act.Type
        nMinsActivity = Act.Duration
        nMinsStartTime = Act.StartTime
        sComments = Act.GetName
        bSecondaryActivity = Act.Type <> Activity.ActivityType.Driving
        bWorkInHours = Act.Type = Activity.ActivityType.Active
        For I As Integer = 1 To S.Activities.Count
            If S.Activities(I).Type = Activity.ActivityType.Driving And I < Index Then nMinsBeforeDriving += S.Activities(I).Duration
            If S.Activities(I).Type = Activity.ActivityType.Driving And I > Index Then nMinsAfterDriving += S.Activities(I).Duration
        Next
        For Each P As Activity.ActivityPart In Act.ActivityParts
            oPartsofActivity.Add(New FileShiftTime(P.TextAbbr, P.Duration))
        Next
    End Sub

    Public ReadOnly Property oPartofActivity(ByVal PartType As Activity.ActivityPartType) As Integer
        Get
            Return Act.PartDuration(PartType)
        End Get
    End Property
End Class

Public Class FileShiftTime
    Public sDescription As String
    Public nDuration As Integer

    Public Sub New(ByVal Description As String, ByVal Duration As Integer)
        sDescription = Description
        nDuration = Duration
    End Sub
End Class
