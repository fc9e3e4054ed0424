''' <summary>
''' Preparing a driver's activities for the shifts: joining equal neighbours, filling gaps.
''' </summary>
Public Class ActivitiesTests

    ''' <summary>
    ''' Splits a moment into its day and the GetTime value that the Activity constructor takes
    ''' separately, so each case can give its start as one date literal.
    ''' </summary>
    Private Shared Function Act(ByVal Type As Activity.ActivityType, ByVal Start As Date, ByVal Minutes As Integer) As Activity
        Return New Activity(Type, Start.Date, GetTime(Start), Minutes)
    End Function

    <Fact>
    Public Sub JoinSameActivitiesJoinsEqualNeighboursOverTheGap()
        Dim col As New Collection
        col.Add(Act(Activity.ActivityType.Rest, #11/30/2026 6:00:00 AM#, 60))
        col.Add(Act(Activity.ActivityType.Rest, #11/30/2026 7:30:00 AM#, 30))
        col.Item(2).TwoDrivers = True
        col.Item(2).Driver2 = True
        col.Add(Act(Activity.ActivityType.Driving, #11/30/2026 8:00:00 AM#, 60))
        col.Add(Act(Activity.ActivityType.Driving, #11/30/2026 9:00:00 AM#, 60))
        col.Item(4).TwoDrivers = True

        ' The first rest ends at 7:00 and the second starts at 7:30, so the join must span the
        ' 30-minute gap: 6:00 to 8:00 is the 120 minutes asserted below. The 8:00 driving has one
        ' driver and the 9:00 one two, so they stay apart and three items remain.
        JoinSameActivities(col)

        ' Rests join whatever the crew; driving only with the same crew.
        Assert.Equal(3, col.Count)
        Assert.Equal(120, col.Item(1).Duration)
        Assert.Equal(#11/30/2026 8:00:00 AM#, col.Item(1).TimeTo)
        ' The joined rest carries the crew flags that were set only on the second rest.
        Assert.True(col.Item(1).TwoDrivers And col.Item(1).Driver2)
    End Sub

    ' Night is 22:00 to 06:00, on the start day and on the next.
    <Theory>
    <InlineData(1380, 480, 420)>
    <InlineData(1200, 660, 480)>
    <InlineData(600, 240, 0)>
    Public Sub DurationNightCountsTheMinutesFrom22To6(ByVal StartTime As Integer, ByVal Minutes As Integer, ByVal Night As Integer)
        ' First case: 23:00 plus 480 minutes ends at 7:00, and 23:00 to 6:00 gives 420 night
        ' minutes; second: 20:00 to 7:00 holds the full 480; third: 10:00 to 14:00 holds none.
        Dim A As Activity = Act(Activity.ActivityType.Rest, #11/30/2026#.AddMinutes(StartTime), Minutes)

        Assert.Equal(Night, A.DurationNight)
        Assert.Equal(Minutes - Night, A.DurationDay)
    End Sub

    <Theory>
    <InlineData(True, False, 45, Activity.ActivityType.Rest)>
    <InlineData(False, False, 45, Activity.ActivityType.Unknown)>
    <InlineData(False, True, 45, Activity.ActivityType.Unknown)>
    <InlineData(False, True, 90, Activity.ActivityType.Rest)>
    Public Sub DetectUnknownActivitiesFillsTheGapAsTheSettingsSay(ByVal SkipUnknown As Boolean, ByVal DoNotApplySkip As Boolean, ByVal Gap As Integer, ByVal Expected As Activity.ActivityType)
        ' These go to the registry and are deleted in Finally so other tests do not see them; 60
        ' is the limit that the 45- and 90-minute gaps fall either side of.
        SaveSetting("Infringements", "Settings", "SkipUnknownIfTimeReasonable", SkipUnknown)
        SaveSetting("Infringements", "Settings", "DoNotApplySkipUnknownIfTimeReasonable", DoNotApplySkip)
        SaveSetting("Infringements", "Settings", "UnknownTimeMax", 60)
        Try
            Dim col As New Collection
            col.Add(Act(Activity.ActivityType.Driving, #11/30/2026 11:00:00 PM#, 120))
            col.Add(Act(Activity.ActivityType.Work, #12/1/2026 1:00:00 AM#.AddMinutes(Gap), 30))

            DetectUnknownActivities(col)

            ' The gap starts where the driving ends, past midnight.
            Assert.Equal(3, col.Count)
            Assert.Equal(Expected, col.Item(2).Type)
            Assert.Equal(#12/1/2026 1:00:00 AM#, col.Item(2).TimeFrom)
            Assert.Equal(Gap, col.Item(2).Duration)
        Finally
            DeleteSetting("Infringements", "Settings", "SkipUnknownIfTimeReasonable")
            DeleteSetting("Infringements", "Settings", "DoNotApplySkipUnknownIfTimeReasonable")
            DeleteSetting("Infringements", "Settings", "UnknownTimeMax")
        End Try
    End Sub
End Class
