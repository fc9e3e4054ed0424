Option Strict Off
Option Explicit On

''' <summary>
''' TDCS vehicles. The one table is read from two files with DataTable.ReadXml:
''' zoznam.VEH (frmInfringements: KODST, EVCIS, TYPPV, POCET, DATKTR, DATKP1) and
''' vehiclesRAW.xml (frmQuickEvaluation: reg_number, profileID), so it has the columns of both.
''' KODST is the customer (site) the vehicle belongs to. DATKTR and DATKP1 are only shown, so
''' they are kept as the file's text.
''' </summary>
Partial Public Class zoznamVEH
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "zoznamVEH"
        Me.Tables.Add(New vehiclesDataTable)
    End Sub

    Partial Public Class vehiclesDataTable
        Inherits System.Data.DataTable

        Public Sub New()
            MyBase.New("vehicles")
            ' zoznam.VEH
            Me.Columns.Add("KODST", GetType(Integer))
            Me.Columns.Add("EVCIS", GetType(String))
            Me.Columns.Add("TYPPV", GetType(String))
            Me.Columns.Add("POCET", GetType(Integer))
            Me.Columns.Add("DATKTR", GetType(String))
            Me.Columns.Add("DATKP1", GetType(String))
            ' vehiclesRAW.xml
            Me.Columns.Add("reg_number", GetType(String))
            Me.Columns.Add("profileID", GetType(Integer))
        End Sub
    End Class

End Class
