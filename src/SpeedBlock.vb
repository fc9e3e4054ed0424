' Holds one block of recorded speed data: where it starts, how long it lasts, its maximum, average
' and check speeds, and a vehicle label.
Option Strict On
Option Explicit On 

Public Class SpeedBlock
    Public StartDate As Date
    Public StartTime As Integer
    Public Duration As Integer
    Public MaximumSpeed As Integer
    Public AverageSpeed As Integer
    Public CheckSpeed As Integer
    Public Vehicle As String

    Public Sub New(ByVal SpeedBlockStartDate As Date, ByVal SpeedBlockStartTime As Integer, ByVal SpeedBlockDuration As Integer, ByVal SpeedBlockMaximumSpeed As Integer, ByVal SpeedBlockAverageSpeed As Integer, ByVal SpeedBlockCheckSpeed As Integer, ByVal SpeedBlockVehicle As String)
        StartDate = SpeedBlockStartDate
        StartTime = SpeedBlockStartTime
        Duration = SpeedBlockDuration
        MaximumSpeed = SpeedBlockMaximumSpeed
        AverageSpeed = SpeedBlockAverageSpeed
        CheckSpeed = SpeedBlockCheckSpeed
        Vehicle = SpeedBlockVehicle
    End Sub

    ''' <summary>
    ''' This shorter constructor leaves Duration and AverageSpeed at 0 and Vehicle at Nothing, so
    ''' readers of those fields get the defaults.
    ''' </summary>
    Public Sub New(ByVal SpeedBlockStartDate As Date, ByVal SpeedBlockStartTime As Integer, ByVal SpeedBlockMaximumSpeed As Integer, ByVal SpeedBlockCheckSpeed As Integer)
        StartDate = SpeedBlockStartDate
        StartTime = SpeedBlockStartTime
        MaximumSpeed = SpeedBlockMaximumSpeed
        CheckSpeed = SpeedBlockCheckSpeed
    End Sub
End Class
