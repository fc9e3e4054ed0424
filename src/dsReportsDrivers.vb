Option Strict Off
Option Explicit On

''' <summary>
''' Data of rptReportsDrivers: the drivers of the reports selected in frmReportsDB. Every value
''' is copied from list view text.
''' </summary>
Partial Public Class dsReportsDrivers
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsReportsDrivers"

        Dim t As New DataTable("tblDrivers")
        t.Columns.Add("Report", GetType(String))
        t.Columns.Add("Start Date", GetType(String))
        t.Columns.Add("End Date", GetType(String))
        t.Columns.Add("Infringement Type", GetType(String))
        t.Columns.Add("NPU", GetType(String))
        t.Columns.Add("Drivers", GetType(String))
        t.Columns.Add("Driver", GetType(String))
        Me.Tables.Add(t)
    End Sub

End Class
