Option Strict Off
Option Explicit On

''' <summary>
''' TDCS customers (zoznamKlientov.xml) and the permissions of card readers to customers
''' (opravnenia.xml). frmInfringements.FillSites reads each file into its own table with
''' DataTable.ReadXml, so every table carries its columns itself.
''' </summary>
Partial Public Class klienti
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "klienti"
        Me.Tables.Add(New zoznamKlientovDataTable)
        Me.Tables.Add(New opravneniaDataTable)
    End Sub

    ''' <summary>Customers: HardwareID is the card reader of the customer's own tool.</summary>
    Partial Public Class zoznamKlientovDataTable
        Inherits System.Data.DataTable

        Public Sub New()
            MyBase.New("zoznamKlientov")
            Me.Columns.Add("CustomerID", GetType(Integer))
            Me.Columns.Add("Firma", GetType(String))
            Me.Columns.Add("HardwareID", GetType(String))
        End Sub
    End Class

    ''' <summary>Permissions: the card reader TCRID may read the data of customer KlientID.</summary>
    Partial Public Class opravneniaDataTable
        Inherits System.Data.DataTable

        Public Sub New()
            MyBase.New("opravnenia")
            Me.Columns.Add("TCRID", GetType(Long))
            Me.Columns.Add("KlientID", GetType(Integer))
        End Sub
    End Class

End Class
