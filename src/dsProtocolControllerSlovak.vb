Option Strict Off
Option Explicit On

''' <summary>
''' Data of rptProtocolControllerSlovak and rptProtocolControllerSlovak2: the one protocol row
''' built by frmProtocolControllerSlovak. Most values are text printed as they are; the counts
''' are numbers.
''' </summary>
Partial Public Class dsProtocolControllerSlovak
    Inherits System.Data.DataSet

    ''' <summary>
    ''' The one table is built here in code, with no primary key, constraints or expressions, so
    ''' every column of a new row starts as DBNull and nothing is derived from another column.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsProtocolControllerSlovak"

        Dim t As New DataTable("tblProtocolControllerSlovak")
        t.Columns.Add("ProtocolHeader", GetType(String))
        t.Columns.Add("ProtocolNumber", GetType(String))
        t.Columns.Add("InspectionDate", GetType(String))
        t.Columns.Add("InspectionTime", GetType(String))
        t.Columns.Add("InspectionPlace", GetType(String))
        t.Columns.Add("PlaceOfInspection", GetType(String))
        ' Driver
        t.Columns.Add("DriverName", GetType(String))
        t.Columns.Add("DriverBorn", GetType(String))
        t.Columns.Add("DriverAddress", GetType(String))
        t.Columns.Add("NationalityOfDriver", GetType(String))
        t.Columns.Add("CoP", GetType(String))
        t.Columns.Add("CvP", GetType(String))
        ' Company
        t.Columns.Add("CompanyAddress", GetType(String))
        t.Columns.Add("CompanyID", GetType(String))
        ' Vehicle (Vt) and trailer (Tn)
        t.Columns.Add("VtECV", GetType(String))
        t.Columns.Add("VtState", GetType(String))
        t.Columns.Add("VtEV", GetType(String))
        t.Columns.Add("TnECV", GetType(String))
        t.Columns.Add("TnState", GetType(String))
        t.Columns.Add("TnEV", GetType(String))
        t.Columns.Add("vehicleMass", GetType(String))
        ' Kind of transport: the text of a checked box, otherwise empty
        t.Columns.Add("PersonTransport", GetType(String))
        t.Columns.Add("ItemTransport", GetType(String))
        t.Columns.Add("OtherTypeTransport", GetType(String))
        t.Columns.Add("DomesticTransport", GetType(String))
        t.Columns.Add("InternationalTransport", GetType(String))
        t.Columns.Add("OwnTransport", GetType(String))
        t.Columns.Add("ForeignTransport", GetType(String))
        t.Columns.Add("EuTraffic", GetType(String))
        t.Columns.Add("AetrTraffic", GetType(String))
        t.Columns.Add("DigitalTahograph", GetType(String))
        t.Columns.Add("AnalogDiskTahograph", GetType(String))
        ' Infringements: count followed by the description
        t.Columns.Add("PorNumber306_06", GetType(String))
        t.Columns.Add("PorNumber306_07", GetType(String))
        t.Columns.Add("PorNumber306_08", GetType(String))
        t.Columns.Add("PorNumber306_14", GetType(String))
        t.Columns.Add("PorNumber306_15", GetType(String))
        t.Columns.Add("PorNumber306_16", GetType(String))
        t.Columns.Add("PorNumber306_17", GetType(String))
        t.Columns.Add("PorNumber306_18", GetType(String))
        t.Columns.Add("PorNumber306_23", GetType(String))
        t.Columns.Add("PorNumber306_28", GetType(String))
        t.Columns.Add("PorNumber306_34", GetType(String))
        t.Columns.Add("PorNumber701_10", GetType(String))
        ' TotalSum is a plain Integer column rather than an expression over the PorNumber texts,
        ' so it has to be set on its own, and text that does not convert to a whole number fails
        ' when it is assigned.
        t.Columns.Add("TotalSum", GetType(Integer))
        ' Charts / driver card
        t.Columns.Add("DriverCardChiefInspector", GetType(String))
        t.Columns.Add("DriverCardSupervisor", GetType(String))
        ' DriverNumberOfCharts and Occurences are also Integer columns, while the period, amount
        ' and position columns around them stay text.
        t.Columns.Add("DriverNumberOfCharts", GetType(Integer))
        t.Columns.Add("DriverCardPeriodFrom", GetType(String))
        t.Columns.Add("DriverCardPeriodTo", GetType(String))
        t.Columns.Add("Occurences", GetType(Integer))
        t.Columns.Add("VinkuleraAmount", GetType(String))
        t.Columns.Add("Comment", GetType(String))
        t.Columns.Add("DriverPosition", GetType(String))
        t.Columns.Add("ControlPosition", GetType(String))
        ' Fees
        For i As Integer = 1 To 6
            t.Columns.Add("FeeText" & i, GetType(String))
        Next
        For i As Integer = 1 To 6
            ' The amounts are strings, so the table does no arithmetic on fees.
            t.Columns.Add("FeeAmount" & i, GetType(String))
        Next
        ' The table is attached only after all its columns exist, and it is the set's only table,
        ' so Tables(0) refers to it.
        Me.Tables.Add(t)
    End Sub

End Class
