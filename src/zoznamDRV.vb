Option Strict Off
Option Explicit On

''' <summary>
''' TDCS drivers. The one table is read from two files with DataTable.ReadXml:
''' DRV.xml (frmInfringements: ID, VODIC, RZ, DriverID, IdSubject, Address, ulica) and
''' driversRAW.xml (frmQuickEvaluation: ID, priezvisko, meno, profileID), so it has the columns
''' of both. ID is the customer (site) the driver belongs to in DRV.xml.
''' </summary>
Partial Public Class zoznamDRV
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "zoznamDRV"
        Me.Tables.Add(New driversDataTable)
    End Sub

    Partial Public Class driversDataTable
        Inherits System.Data.DataTable

        Public Sub New()
            MyBase.New("drivers")
            Me.Columns.Add("ID", GetType(Integer))
            ' DRV.xml
            Me.Columns.Add("VODIC", GetType(String))
            Me.Columns.Add("RZ", GetType(String))
            Me.Columns.Add("DriverID", GetType(Integer))
            Me.Columns.Add("IdSubject", GetType(String))
            Me.Columns.Add("Address", GetType(String))
            Me.Columns.Add("ulica", GetType(String))
            ' driversRAW.xml
            Me.Columns.Add("priezvisko", GetType(String))
            Me.Columns.Add("meno", GetType(String))
            Me.Columns.Add("profileID", GetType(Integer))
        End Sub
    End Class

End Class
