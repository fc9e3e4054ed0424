Public Class Chart

    Public dbChartID As Integer = 0
    ' Summary:
    '     The chart ID name.
    Public strChartID As String = ""
    ' Summary:
    '     The name of the driver recorded in the chart.
    Public DriverName As String
    ' Summary:
    '     The vehicle name recorded in the chart.
    Public Vehicle As String = ""
    ' Summary:
    '     The start location recorded in the chart.
    Public StartLocation As String
    ' Summary:
    '     The finish location recorded in the chart.
    Public FinalLocation As String
    ' Summary:
    '     The starting odometer reading recorded in the chart.
    Public StartOdo As String = ""
    ' Summary:
    '     The finishing odometer reading recorded in the chart.
    Public FinalOdo As String = ""
    ' Summary:
    '     The distance reading recorded in the chart.
    Public Distance As String = ""
    ' Summary:
    '     The duration of the chart in seconds.
    Public ReadOnly Property Duration() As Integer
        Get
            Dim total As Integer = 0
            ' Activities is a VB Collection, which is 1-based, so the loop runs 1 To Count. An
            ' empty collection gives a duration of 0.
            For index As Integer = 1 To Activities.Count
                total = total + Activities(index).Duration
                ' From the second activity on, the time between each consecutive pair is added.
                ' For example, activities of 3600 and 1800 with a 600 gap give 6000.
                If index > 1 Then total = total + Activity.GetTimeBetweenActivities(CType(Activities(index - 1), Activity), CType(Activities(index), Activity))
            Next
            Return total
        End Get
    End Property
    ' Summary:
    '     A collection of Activity object.
    Public Activities As New Collection
    ' Summary:
    '     The starting date of the chart
    Public StartDate As Date
    ' Summary:
    '     The chart's start time as an integer in seconds
    Public StartTime As Integer
    ' Summary:
    '     The chart's end time as an integer in seconds
    Public ReadOnly Property EndTime() As Integer
        Get
            EndTime = StartTime
            If Activities.Count > 0 Then
                ' The chart ends where its last activity ends. With no activities, EndTime falls
                ' back to StartTime.
                EndTime = Activities(Activities.Count).EndTime
            End If
        End Get
    End Property
    ' Summary:
    '     The end date of the chart
    Public ReadOnly Property EndDate(Optional ByVal Original As Boolean = False) As Date
        Get
            EndDate = StartDate
            If Activities.Count > 0 Then
                ' The last activity supplies the end date. With no activities, EndDate stays
                ' StartDate.
                EndDate = Activities(Activities.Count).EndDate(Original)
            End If
        End Get
    End Property

    ' Summary:
    '     A collection of Infringement objects.
    Public Infringements As New Collection
    ' Summary:
    '     Are there two drivers?
    Public TwoDrivers As Boolean = False
    ' Summary:
    '     Name of second driver
    Public SecondDriverName As String
    ' Summary:
    '     Is this a DTCO chart?
    Public DTCO As Boolean = False

End Class
