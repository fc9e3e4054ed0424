Option Strict Off
Option Explicit On

''' <summary>
''' Data of rptAttestationOfActivities: one row per free period of a driver
''' (frmAttestationOfActivities.btnContinue_Click). The dates arrive already formatted as text.
''' </summary>
Partial Public Class dsAttestationOfActivities
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Builds the schema in code as one untyped table, so any code that fills rows or reads fields
    ''' must use exactly these column names.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAttestationOfActivities"

        Dim t As New DataTable("Report")
        ' Report_Index is the only Integer column, so a value stored there must convert to a whole
        ' number; every other column is String.
        t.Columns.Add("Report_Index", GetType(Integer))
        t.Columns.Add("Report_CompanyName", GetType(String))
        t.Columns.Add("Report_Address", GetType(String))
        t.Columns.Add("Report_Phone", GetType(String))
        t.Columns.Add("Report_Fax", GetType(String))
        t.Columns.Add("Report_Email", GetType(String))
        t.Columns.Add("Report_EvaluatedBy", GetType(String))
        t.Columns.Add("Report_CreatorPosition", GetType(String))
        t.Columns.Add("Report_DriverName", GetType(String))
        t.Columns.Add("Report_DriverDateOfBirth", GetType(String))
        t.Columns.Add("Report_DrivingLicence", GetType(String))
        t.Columns.Add("Report_InCompanyFrom", GetType(String))
        ' Report_DateFrom and Report_DateTo are plain text like the other date columns, so any
        ' sorting or comparison on them is textual, not chronological.
        t.Columns.Add("Report_DateFrom", GetType(String))
        t.Columns.Add("Report_DateTo", GetType(String))
        t.Columns.Add("Report_SickLeave", GetType(String))
        t.Columns.Add("Report_AnnualLeave", GetType(String))
        t.Columns.Add("Report_Rest", GetType(String))
        t.Columns.Add("Report_ExemptedFromScope", GetType(String))
        t.Columns.Add("Report_OtherActivity", GetType(String))
        t.Columns.Add("Report_Available", GetType(String))
        t.Columns.Add("Report_CreatorPlace", GetType(String))
        t.Columns.Add("Report_CreatorDate", GetType(String))
        t.Columns.Add("Report_UndertakingPlace", GetType(String))
        t.Columns.Add("Report_UndertakingDate", GetType(String))
        ' This is the only table in the set, so Tables(0) and Tables("Report") are the same table.
        Me.Tables.Add(t)
    End Sub

End Class
