Option Strict Off
Option Explicit On

''' <summary>
''' Companies. frmQuickEvaluation uses the first three tables by index and keeps them in
''' companies_lookup.xml: Tables(0) the companies (ID is assigned when a row is added),
''' Tables(1) which company each driver belongs to, Tables(2) which company each vehicle belongs
''' to. The "Companies" table is the data of rptCompanies (frmCompanies).
''' </summary>
Partial Public Class dsCompanies
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCompanies"

        Dim t As DataTable
        Dim c As DataColumn

        ' Tables(0)
        t = New DataTable("CompanyLookup")
        c = t.Columns.Add("ID", GetType(Integer))
        c.AutoIncrement = True
        c.AutoIncrementSeed = 1
        c.AutoIncrementStep = 1
        c.AllowDBNull = False
        t.Columns.Add("company", GetType(String))
        t.PrimaryKey = New DataColumn() {t.Columns("ID")}
        Me.Tables.Add(t)

        ' Tables(1): company is the ID of a CompanyLookup row.
        t = New DataTable("DriverCompany")
        t.Columns.Add("DRV_ID", GetType(Integer))
        t.Columns.Add("company", GetType(Integer))
        Me.Tables.Add(t)

        ' Tables(2): company is the ID of a CompanyLookup row.
        t = New DataTable("VehicleCompany")
        t.Columns.Add("reg_number", GetType(String))
        t.Columns.Add("company", GetType(Integer))
        Me.Tables.Add(t)

        t = New DataTable("Companies")
        t.Columns.Add("Company Name", GetType(String))
        t.Columns.Add("Company Address", GetType(String))
        t.Columns.Add("Post Code", GetType(String))
        t.Columns.Add("Telephone", GetType(String))
        t.Columns.Add("Fax", GetType(String))
        t.Columns.Add("Contact Name", GetType(String))
        t.Columns.Add("Contact Position", GetType(String))
        t.Columns.Add("E-Mail", GetType(String))
        Me.Tables.Add(t)
    End Sub

End Class
