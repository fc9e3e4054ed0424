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
                A += Activities(I).Duration(Type)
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
                A += Activities(I).NightTime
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

                    If Activities.Item(I).FatigueBox Then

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

End Class
