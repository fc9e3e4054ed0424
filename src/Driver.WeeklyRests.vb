Option Strict Off
Option Explicit On 
Partial Public Class Driver

    ' Return index of day with longest potential weekly rest
    Public Function LongestWeeklyRest(ByVal datWeek As Date) As Integer
        Dim datStartOfWeek As Date
        Dim datEndOfWeek As Date
        Dim intStart As Integer = 0
        Dim intLength As Integer = 0

        ' Find end of weekly rest - must finish by end of week
        datStartOfWeek = datWeek.AddDays(-(DatePart(DateInterval.Weekday, datWeek, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) - 1))
        datEndOfWeek = datStartOfWeek.AddDays(7)

        For j As Integer = 1 To Activities.Count
            Dim datAct As Date = MyCDate(Activities(j).StartDate.ToShortDateString & " " & GetTimeString(Activities(j).StartTime))
            ' An activity starting exactly at datStartOfWeek is included; the window ends at the
            ' start of the following Monday.
            If (datAct >= datStartOfWeek) And (datAct < datEndOfWeek) Then
                If Activities(j).Type = Activity.ActivityType.Rest Then
                    Dim intLen As Integer = Activities(j).PartDuration(Activity.ActivityPartType.WeeklyRest)

                    If intLen > intLength Then
                        intStart = j
                        intLength = intLen
                    End If
                End If
            ElseIf datAct >= datEndOfWeek Then
                ' Leaving at the first later activity assumes Activities are in start-time order.
                Exit For
            End If
        Next

        ' 1-based index into Activities, or 0 if no rest started in the window; ties keep the
        ' earliest.
        Return intStart
    End Function

    Public Function HasAETRShifts() As Boolean
        HasAETRShifts = False

        For Each sft As Shift In Shifts
            If sft.Legislation = Shift.LegislationType.AETR Then
                HasAETRShifts = True
                Exit For
            End If
        Next
    End Function

    ' Set number of activites that form part of DRIVER (counts for set daily rest)
    Public Function SetDailyRestNumber() As Integer
        SetDailyRestNumber = 0

        For Each act As Activity In Activities
            If act.SetDailyRest Then SetDailyRestNumber += 1
        Next
    End Function

End Class
