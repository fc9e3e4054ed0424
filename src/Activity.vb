''' <summary>
''' Models one tachograph activity: a type, a local start given as a date plus minutes after
''' midnight, and a duration in minutes, with optional UTC start fields. The end date and time, day
''' and night minutes and the time between two activities are all worked out from that start and
''' duration. Attached break parts and infringements are plain Collections that the duration and
''' text properties walk over. Shared helpers turn a type into a display name, a TDCS export code or
''' a colour, and turn a TDCS code back into a type.
''' </summary>
Public Class Activity
    Public Enum ActivityType
        Unknown = 0
        Driving = 1  'Τμήμα Μεταφοράς
        Active = 2 'Λοιπή (Εργασία)
        Passive = 3 'Διαθεσιμότητα (Αναμονή/Standby)
        Rest = 4 'Ανάπαυση
        Finish = 5
        ''' <summary>
        ''' Work, Availability and DailyRest are aliases with the same values as Active, Passive and
        ''' Rest, so they compare equal and fall into the same Select Case branches.
        ''' </summary>
        Work = Active
        Availability = Passive
        DailyRest = Rest
    End Enum
    Public Enum ActivityPartType
        SecurityBreak = 1
        RestBreak = 2
        DailyRest = 3
        WeeklyRest = 4
    End Enum
    Structure ActivityPart
        Public Type As ActivityPartType
        Public Duration As Integer
        Public Sub New(ByVal PartType As ActivityPartType, ByVal PartDuration As Integer)
            Me.Type = PartType
            Me.Duration = PartDuration
        End Sub
        ''' <summary>
        ''' Gives an empty string for any part type outside the four listed.
        ''' </summary>
        ReadOnly Property TextAbbr
            Get
                Dim strTmp As String = ""
                Select Case Me.Type
                    Case ActivityPartType.SecurityBreak
                        strTmp = Translate("Break", "")
                    Case ActivityPartType.RestBreak
                        strTmp = Translate("Rest Break", "")
                    Case ActivityPartType.DailyRest
                        strTmp = Translate("Daily Rest", "")
                    Case ActivityPartType.WeeklyRest
                        strTmp = Translate("Weekly Rest", "")
                End Select
                Return strTmp
            End Get
        End Property
    End Structure
    Public Type As ActivityType
    Public StartDate As DateTime
    Public StartDateUTC As DateTime
    Public StartTime As Integer
    Public StartTimeUTC As Integer
    ''' <summary>
    ''' Backing store for Duration, which TimeTo and DurationNightFirst read directly.
    ''' </summary>
    Private myDuration As Integer
    ''' <summary>
    ''' Zero means no duration has been recorded yet; the Duration setter uses this to keep the
    ''' first value it is given.
    ''' </summary>
    Public OriginalDuration As Integer = 0
    Public Property Duration
        Get
            Return Me.myDuration
        End Get
        Set(ByVal value)
            Me.myDuration = value
            If OriginalDuration = 0 Then OriginalDuration = value
        End Set
    End Property
    ''' <summary>
    ''' Holds Infringement objects; HasInfringement and InfringementsString read their Type, Name
    ''' and Duration.
    ''' </summary>
    Public Infringements As New Collection
    ''' <summary>
    ''' The loops below read each item as an ActivityPart, so only ActivityPart values should be
    ''' added.
    ''' </summary>
    Public ActivityParts As New Collection 'ActivityPart
    Public ShiftNumber As Integer
    Public TwoDrivers As Boolean = False
    Public CardInserted As Boolean = True
    Public SecondDriverName As String = ""
    Public CompensationTime As Integer 'In minutes
    Public CompensationDailyRest As Integer 'In minutes
    Public CompensationWeeklyRest As Integer 'In minutes
    Public CanCompensate As Integer
    Public MustCompensate As Integer
    Public Distance As Integer = 0
    Public SetDailyRest As Boolean = False
    Public SetDailyRestCanChange As Boolean = True
    Public FerryTrain As Boolean = False
    Public OutOfScope As Boolean = False
    Public ShortDailyRest As Boolean = False
    Public dbChartID As Integer = 0
    Public Vehicle As String
    Public VehicleVIN As String
    Public Driver1, Driver2 As Boolean 'The card was in the first / second driver slot
    ' The break right before this driving and whether it qualifies; the TDCS data marks neither
    Public BreakBefore As Integer = 0
    Public QualifyingBreak As Boolean = False

    ''' <summary>
    ''' Usually subtracts every part from Duration. A RestBreak that comes after a part has already
    ''' been subtracted instead resets the result to Duration minus that break. With Duration 600,
    ''' SecurityBreak 30 then RestBreak 45, the result is 555. With RestBreak first, the result is
    ''' 525.
    ''' </summary>
    ReadOnly Property DurationWithoutParts As Integer
        Get
            Dim intTmp As Integer = Duration
            For Each objTmp As ActivityPart In Me.ActivityParts
                If objTmp.Type = ActivityPartType.RestBreak And Duration - intTmp > 0 Then
                    intTmp = Duration - objTmp.Duration
                Else
                    intTmp -= objTmp.Duration
                End If
            Next
            Return intTmp
        End Get
    End Property
    ''' <summary>
    ''' Default property, so activity(ActivityPartType.RestBreak) gives Duration minus every part of
    ''' that type.
    ''' </summary>
    Default ReadOnly Property DurationWithoutPart(ByVal Type As ActivityPartType) As Integer
        Get
            Dim intTmp As Integer = Duration
            For Each objTmp As ActivityPart In Me.ActivityParts
                If objTmp.Type = Type Then intTmp -= objTmp.Duration
            Next
            Return intTmp
        End Get
    End Property
    ''' <summary>
    ''' Sums all parts of the given type; gives 0 when there are none.
    ''' </summary>
    ReadOnly Property PartDuration(ByVal Type As ActivityPartType) As Integer
        Get
            Dim intTmp As Integer = 0
            For Each objTmp As ActivityPart In Me.ActivityParts
                If objTmp.Type = Type Then intTmp += objTmp.Duration
            Next
            Return intTmp
        End Get
    End Property
    ''' <summary>
    ''' Sets only the local start, so StartDateUTC and StartTimeUTC keep their defaults until
    ''' assigned. Setting Duration here also records OriginalDuration.
    ''' </summary>
    Public Sub New(ByVal ActivityType As ActivityType, ByVal ActivityStartDate As Date, ByVal ActivityStartTime As Integer, ByVal ActivityDuration As Integer)
        Me.Type = ActivityType
        Me.StartDate = ActivityStartDate
        Me.StartTime = ActivityStartTime
        Me.Duration = ActivityDuration
    End Sub
    ''' <summary>
    ''' Start and end as one date and time.
    ''' </summary>
    ReadOnly Property TimeFrom() As Date
        Get
            Return StartDate.AddMinutes(StartTime)
        End Get
    End Property
    ''' <summary>
    ''' Uses the current duration, not OriginalDuration.
    ''' </summary>
    ReadOnly Property TimeTo() As Date
        Get
            Return TimeFrom.AddMinutes(myDuration)
        End Get
    End Property
    ''' <summary>
    ''' Builds each moment as date-and-time text and converts it back to Date, so the result depends
    ''' on that text parsing in the current culture. The result is in minutes and is negative when
    ''' Activity2 starts before Activity1 ends.
    ''' </summary>
    Public Shared Function GetTimeBetweenActivities(ByVal Activity1 As Activity, ByVal Activity2 As Activity) As Integer
        Dim tmpAct1 As Date = Activity1.EndDate & " " & GetTimeString(Activity1.EndTime)
        Dim tmpAct2 As Date = Activity2.StartDate & " " & GetTimeString(Activity2.StartTime)
        Return DateDiff(DateInterval.Minute, tmpAct1, tmpAct2)
    End Function
    Public Function HasInfringement(ByVal InfringementType As Integer) As Boolean
        Dim blnTmp As Boolean = False
        Dim i As Infringement
        ' Stops at the first infringement with a matching Type.
        For Each i In Me.Infringements
            If i.Type = InfringementType Then
                blnTmp = True
                Exit For
            End If
        Next
        Return blnTmp
    End Function
    ''' <summary>
    ''' Adds the duration, current or original, to the local or UTC start minutes. It then moves
    ''' forward one day for every full 1440 minutes. For example, a start of 23:00 (1380) plus 180
    ''' minutes gives 1560, so the end is the next day.
    ''' </summary>
    ReadOnly Property EndDate(Optional ByVal Original As Boolean = False, Optional ByVal UTC As Boolean = False) As DateTime
        Get
            Dim dtmActEndDate As DateTime = Me.StartDate
            Dim intTmp As Integer = Me.StartTime + IIf(Not Original, Me.Duration, OriginalDuration)
            If UTC Then
                dtmActEndDate = Me.StartDateUTC
                intTmp = Me.StartTimeUTC + IIf(Not Original, Me.Duration, OriginalDuration)
            End If
            Do While intTmp >= 1440
                dtmActEndDate = dtmActEndDate.AddDays(1)
                intTmp -= 1440
            Loop
            Return dtmActEndDate
        End Get
    End Property
    ''' <summary>
    ''' Same sum as EndDate but keeps only the minutes past midnight of that end date; the 1560
    ''' example gives 120 (02:00).
    ''' </summary>
    ReadOnly Property EndTime(Optional ByVal Original As Boolean = False, Optional ByVal UTC As Boolean = False) As Integer
        Get
            Dim intTmp As Integer = Me.StartTime + IIf(Not Original, Me.Duration, OriginalDuration)
            If UTC Then intTmp = Me.StartTimeUTC + IIf(Not Original, Me.Duration, OriginalDuration)
            Do While intTmp >= 1440
                intTmp -= 1440
            Loop
            Return intTmp
        End Get
    End Property
    ''' <summary>
    ''' ForExportTDCS is checked before ForExportTISCompact, so TDCS codes win when both are set.
    ''' Finish has an empty TDCS code.
    ''' </summary>
    Public Shared Function ActivityName(ByVal Type As Activity.ActivityType, Optional ByVal ForExportTISCompact As Boolean = False, Optional ByVal ForExportTDCS As Boolean = False) As String
        Dim strTmp As String = ""
        If Not ForExportTISCompact And Not ForExportTDCS Then
            Select Case Type
                Case ActivityType.Rest
                    strTmp = Translate("Rest Time", "")
                Case ActivityType.Passive
                    strTmp = Translate("Available Time", "")
                Case ActivityType.Active
                    strTmp = Translate("Other Work", "")
                Case ActivityType.Driving
                    strTmp = Translate("Driving", "")
                Case ActivityType.Unknown
                    strTmp = Translate("Unknown", "")
                Case ActivityType.Finish
                    strTmp = Translate("Finish", "")
            End Select
        ElseIf ForExportTDCS Then
            Select Case Type
                Case ActivityType.Rest
                    strTmp = "6"
                Case ActivityType.Passive
                    strTmp = "5"
                Case ActivityType.Active
                    strTmp = "2"
                Case ActivityType.Driving
                    strTmp = "1"
                Case ActivityType.Unknown
                    strTmp = "0"
                Case ActivityType.Finish
                    strTmp = ""
            End Select
        ElseIf ForExportTISCompact Then
            Select Case Type
                Case ActivityType.Rest
                    strTmp = Translate("Rest", "STO REGUSTNAME")
                Case ActivityType.Passive
                    strTmp = Translate("Passive", "STO REGUSTNAME")
                Case ActivityType.Active
                    strTmp = Translate("Other", "STO REGUSTNAME")
                Case ActivityType.Driving
                    strTmp = Translate("Driving", "STO REGUSTNAME")
                Case ActivityType.Unknown
                    strTmp = Translate("Unknown", "STO REGUSTNAME")
                Case ActivityType.Finish
                    strTmp = Translate("Finish", "STO REGUSTNAME")
            End Select
        End If
        Return strTmp
    End Function
    ReadOnly Property GetName() As String
        Get
            Dim strTmp As String = ActivityName(Type)
            If OutOfScope Then
                strTmp &= " " & Translate("Out of Scope", "") & "!!!"
            End If
            If FerryTrain Then
                strTmp &= " " & Translate("Φ/Τ", "") & "!!!"
            End If
            Return strTmp
        End Get
    End Property
    ''' <summary>
    ''' Reverses the TDCS codes from ActivityName. Finish is not matched, and any unmatched text,
    ''' including an empty string, falls out of the Select and returns the enum default 0, which is
    ''' Unknown.
    ''' </summary>
    Public Shared Function GetActivityType(ByVal strActivity As String) As ActivityType
        Select Case strActivity
            Case ActivityName(ActivityType.Rest, False, True)
                Return ActivityType.Rest
            Case ActivityName(ActivityType.Passive, False, True)
                Return ActivityType.Passive
            Case ActivityName(ActivityType.Active, False, True)
                Return ActivityType.Active
            Case ActivityName(ActivityType.Driving, False, True)
                Return ActivityType.Driving
            Case ActivityName(ActivityType.Unknown, False, True)
                Return ActivityType.Unknown
        End Select

    End Function
    ''' <summary>
    ''' Finish and any other unlisted value fall out of the Select and return the default Color,
    ''' which is Color.Empty.
    ''' </summary>
    Public Shared Function ActivityColor(ByVal Type As ActivityType) As System.Drawing.Color
        Select Case Type
            Case ActivityType.Rest
                Return Color.LightGreen
            Case ActivityType.Passive
                Return Color.LightBlue
            Case ActivityType.Active
                Return Color.Yellow
            Case ActivityType.Driving
                Return Color.LightCoral
            Case ActivityType.Unknown
                Return Color.Gray
        End Select
    End Function
    ''' <summary>
    ''' Counts minutes inside the 22:00–06:00 night window, looking at a single night only. A start
    ''' from 22:00 counts to the end, or to 06:00 the next morning. A start before 06:00 counts up
    ''' to 06:00. A daytime start counts from 22:00 onward. Example: 20:00 for 6 hours ends at 02:00
    ''' the next day, giving 120 + 120 = 240.
    ''' </summary>
    ReadOnly Property DurationNight() As Integer
        Get
            Dim intTmp As Integer = 0
            If Me.StartTime >= 1320 Then
                If Me.StartDate = EndDate Then
                    intTmp = Duration
                ElseIf EndTime <= 6 * 60 Then
                    intTmp = Duration
                Else
                    intTmp = 24 * 60 - Me.StartTime + 6 * 60
                End If
            ElseIf Me.StartTime < 6 * 60 Then
                If Me.StartDate = EndDate And Me.EndTime <= 6 * 60 Then
                    intTmp = Duration
                Else
                    intTmp = 6 * 60 - Me.StartTime
                End If
            ElseIf Me.EndTime >= 22 * 60 And Me.EndTime <= 24 * 60 Then
                intTmp = Me.EndTime - 22 * 60
            ElseIf Me.EndTime <= 6 * 60 Then
                intTmp = 120 + Me.EndTime
            ElseIf Me.StartDate <> EndDate Then
                intTmp = 120 + 6 * 60
            End If
            Return intTmp
        End Get
    End Property
    ''' <summary>
    ''' All minutes outside what DurationNight counts; for 20:00 for 6 hours that is 360 - 240 =
    ''' 120.
    ''' </summary>
    ReadOnly Property DurationDay() As Integer
        Get
            Return Duration - DurationNight
        End Get
    End Property
    ''' <summary>
    ''' The night time that falls on the start date, as text. Example: 21:00 for 6 hours gives
    ''' 02:00 (22:00 to midnight).
    ''' </summary>
    ReadOnly Property DurationNightFirst() As String
        Get
            ' Clips the end at midnight. It then adds the early-morning overlap (start up to
            ' 06:00) and the late-evening overlap (from 22:00 on). For example, 05:00 for 2 hours
            ' gives 60 + 0, shown as 01:00.
            Dim intEnd As Integer = Math.Min(StartTime + myDuration, 1440)
            Return GetTimeString(Math.Max(0, Math.Min(intEnd, 6 * 60) - StartTime) + Math.Max(0, intEnd - Math.Max(StartTime, 22 * 60)))
        End Get
    End Property

    ''' <summary>
    ''' With no language, each item ends in ", ", including the last one. With a language, each name
    ''' is translated from strLanguage and each item ends with a line break.
    ''' </summary>
    ReadOnly Property InfringementsString(Optional ByVal Language As String = "") As String
        Get
            Dim strTmp As String = ""
            For i As Integer = 1 To Me.Infringements.Count
                If Language = "" Then
                    strTmp &= Me.Infringements(i).Name & " [" & GetTimeString(Me.Infringements(i).Duration) & "], "
                Else
                    strTmp &= TranslateFromTo(Me.Infringements(i).Name, strLanguage, Language, "") & " [" & GetTimeString(Me.Infringements(i).Duration) & "]" & vbNewLine
                End If
            Next
            Return strTmp
        End Get
    End Property
    ''' <summary>
    ''' Same format as InfringementsString, built from each part's TextAbbr and Duration.
    ''' </summary>
    ReadOnly Property PartsString(Optional ByVal Language As String = "") As String
        Get
            Dim strTmp As String = ""
            For i As Integer = 1 To Me.ActivityParts.Count
                If Language = "" Then
                    strTmp &= Me.ActivityParts(i).TextAbbr & " [" & GetTimeString(Me.ActivityParts(i).Duration) & "], "
                Else
                    strTmp &= TranslateFromTo(Me.ActivityParts(i).TextAbbr, strLanguage, Language, "") & " [" & GetTimeString(Me.ActivityParts(i).Duration) & "]" & vbNewLine
                End If
            Next
            Return strTmp
        End Get
    End Property
End Class
