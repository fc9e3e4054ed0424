Option Strict Off
Option Explicit On

''' <summary>
''' Data of rptEvaluationWarnings: one row per warned driver (frmWarnings.btnPrint_Click).
''' </summary>
Partial Public Class dsEvaluationWarnings
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Builds the single EvaluationWarnings table; Line, TotalPoints and Points are Integer, so
    ''' values put there must convert to whole numbers.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsEvaluationWarnings"

        Dim t As New DataTable("EvaluationWarnings")
        t.Columns.Add("Line", GetType(Integer))
        t.Columns.Add("Name", GetType(String))
        t.Columns.Add("Site", GetType(String))
        t.Columns.Add("TotalPoints", GetType(Integer))
        t.Columns.Add("Points", GetType(Integer))
        ' EvaluationWarning is String here, while the column of the same name in dsDriverPoints is
        ' Integer, so the two differ in type.
        t.Columns.Add("EvaluationWarning", GetType(String))
        t.Columns.Add("WarningGivenBy", GetType(String))
        Me.Tables.Add(t)
    End Sub

End Class
