Public Class Fault

    Sub New(ByVal FaultDescription As String, ByVal FaultVehicle As String, ByVal FaultStartDate As Date, ByVal FaultStartTime As Integer, ByVal FaultEndDate As Date, ByVal FaultEndTime As Integer)
        Description = FaultDescription
        Vehicle = FaultVehicle
        StartDate = FaultStartDate
        StartTime = FaultStartTime
        EndDate = FaultEndDate
        EndTime = FaultEndTime
    End Sub

    Public Description As String
    Public Vehicle As String
    Public StartDate As Date
    ''' <summary>
    ''' Minutes past midnight, paired with StartDate.
    ''' </summary>
    Public StartTime As Integer 'Fault start date and Time
    Public EndDate As Date
    Public EndTime As Integer ' Fault End Date and Time

    ''' <summary>
    ''' Example: start 1380 on one day and end 60 the next gives (1440-1380)+60 = 120 minutes; each
    ''' whole day in between adds 1440.
    ''' </summary>
    Public ReadOnly Property Duration() As Integer
        'Calculates the Duration of a Fault
        Get
            Dim TotalDur As Integer
            'If more than one day
            If EndDate > StartDate Then
                'Add On the time from the start date
                TotalDur = TotalDur + ((24 * 60) - StartTime)
                'add on the time from the end date
                TotalDur = TotalDur + EndTime
                'Add on a days duration for evey day in between the start and End dates
                TotalDur = CInt(TotalDur + (DateDiff(DateInterval.Day, _
                    MyCDate(StartDate.ToShortDateString), _
                    MyCDate(EndDate.ToShortDateString)) - 1) * 24 * 60)
            Else
                ' Same day: end minus start, both in minutes past midnight.
                TotalDur = EndTime - StartTime
            End If
            Return TotalDur
        End Get
    End Property
End Class
