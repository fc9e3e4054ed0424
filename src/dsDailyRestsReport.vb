Option Strict Off
Option Explicit On

''' <summary>
''' Data of rptDailyRests (frmDailyRests.btnPrint_Click). The dates and times arrive already
''' formatted as text.
''' </summary>
Partial Public Class dsDailyRestsReport
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Defines a single table, DR, in which every column is text except Alternate Colours, a
    ''' Boolean set for each row.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsDailyRestsReport"

        Dim t As New DataTable("DR")
        t.Columns.Add("Driver", GetType(String))
        t.Columns.Add("Site", GetType(String))
        t.Columns.Add("Date From", GetType(String))
        t.Columns.Add("Date To", GetType(String))
        ' Start, End and Duration are text as well, so a duration appears exactly as the caller
        ' formatted it and cannot be summed here.
        t.Columns.Add("Start", GetType(String))
        t.Columns.Add("End", GetType(String))
        t.Columns.Add("Duration", GetType(String))
        t.Columns.Add("Alternate Colours", GetType(Boolean))
        Me.Tables.Add(t)
    End Sub

End Class
