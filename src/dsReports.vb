Option Strict Off
Option Explicit On

''' <summary>
''' Log of generated reports. "Reports" is filled by SaveReport in frmInfringements and in
''' frmInfringementsTDCS; the two forms write different column sets, so the table holds both.
''' tblInfringementsReports and tblInfringementsReportsDetails are read from and written back to
''' rep.xml by frmReportsDB.
''' </summary>
Partial Public Class dsReports
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsReports"

        Dim t As DataTable
        Dim c As DataColumn

        t = New DataTable("Reports")
        t.Columns.Add("ReportID", GetType(Integer))
        t.Columns.Add("ReportType", GetType(String))
        t.Columns.Add("DriverGroupID", GetType(Integer))
        ' Columns written by frmInfringements.SaveReport
        t.Columns.Add("DateFrom", GetType(Date))
        t.Columns.Add("DateTo", GetType(Date))
        t.Columns.Add("DateCreated", GetType(Date))
        t.Columns.Add("CompanyName", GetType(String))
        t.Columns.Add("DriversClosed", GetType(Boolean))
        ' Columns written by frmInfringementsTDCS.SaveReport
        t.Columns.Add("ReportPeriodFrom", GetType(Date))
        t.Columns.Add("ReportPeriodTo", GetType(Date))
        t.Columns.Add("ReportDateTime", GetType(Date))
        t.Columns.Add("User", GetType(String))
        t.Columns.Add("PeriodReport", GetType(Boolean))
        Me.Tables.Add(t)

        ' One row per saved report. intID names the files rep<intID>.rpt and rep<intID>_flt.xml.
        t = New DataTable("tblInfringementsReports")
        c = t.Columns.Add("intID", GetType(Integer))
        c.AutoIncrement = True
        c.AutoIncrementSeed = 1
        c.AutoIncrementStep = 1
        c.AllowDBNull = False
        t.Columns.Add("strReportName", GetType(String))
        t.Columns.Add("dtmStartDate", GetType(Date))
        t.Columns.Add("dtmEndDate", GetType(Date))
        t.Columns.Add("dtmCreatedDate", GetType(Date))
        t.Columns.Add("strNPU", GetType(String))
        t.Columns.Add("strNPUName", GetType(String))
        ' Empty (DBNull) for a report that does not expire.
        t.Columns.Add("dtmExpiryDate", GetType(Date))
        ' True for reports made with the "drivers close" option, filtered as 'True'/'False'.
        t.Columns.Add("boolDrivers", GetType(Boolean))
        t.PrimaryKey = New DataColumn() {t.Columns("intID")}
        Me.Tables.Add(t)

        ' The drivers of each report: intReport is the report's intID, intDriverNo is 0 for a
        ' driver without a driver number, ptrDriver is the driver's name as listed.
        t = New DataTable("tblInfringementsReportsDetails")
        t.Columns.Add("intDriverNo", GetType(Integer))
        t.Columns.Add("intReport", GetType(Integer))
        t.Columns.Add("ptrDriver", GetType(String))
        Me.Tables.Add(t)
    End Sub

End Class
