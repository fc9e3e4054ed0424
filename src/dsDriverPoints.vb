Option Strict Off
Option Explicit On

''' <summary>
''' Accumulated points per driver for the TDCS source, kept in Points.xml (frmWarnings).
''' EvaluationWarning is the flag that frmWarnings resets to 0 once a warning is printed.
''' </summary>
Partial Public Class dsDriverPoints
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsDriverPoints"

        Dim t As New DataTable("PointsPerDriver")
        t.Columns.Add("InfringerID", GetType(Integer))
        t.Columns.Add("TotalPoints", GetType(Integer))
        t.Columns.Add("Points", GetType(Integer))
        t.Columns.Add("EvaluationWarning", GetType(Integer))
        Me.Tables.Add(t)
    End Sub

End Class
