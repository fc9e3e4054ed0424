Option Strict Off
Option Explicit On

Partial Public Class glDs
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tVodDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event tVodRowChanging As tVodRowChangeEventHandler
        
        Public Event tVodRowChanged As tVodRowChangeEventHandler
        
        Public Event tVodRowDeleting As tVodRowChangeEventHandler
        
        Public Event tVodRowDeleted As tVodRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtVodRow(ByVal row As tVodRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtVodRow( _
                    ByVal RID As String,  _
                    ByVal OBD As String,  _
                    ByVal DAT As Date,  _
                    ByVal CAS As String,  _
                    ByVal TRV As String,  _
                    ByVal CIN As String,  _
                    ByVal KM As Decimal,  _
                    ByVal DRV As String,  _
                    ByVal SLOT As String,  _
                    ByVal CRINS As String,  _
                    ByVal VLOC As String,  _
                    ByVal VEH As String,  _
                    ByVal LOC As String,  _
                    ByVal CHID As String,  _
                    ByVal EVT As String) As tVodRow
            Dim rowtVodRow As tVodRow = CType(Me.NewRow,tVodRow)
            Dim columnValuesArray() As Object = New Object() {RID, OBD, DAT, CAS, TRV, CIN, KM, DRV, SLOT, CRINS, VLOC, VEH, LOC, CHID, EVT}
            rowtVodRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtVodRow)
            Return rowtVodRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByRID(ByVal RID As String) As tVodRow
            Return CType(Me.Rows.Find(New Object() {RID}),tVodRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tVodDataTable = CType(MyBase.Clone,tVodDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tVodDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnRID = MyBase.Columns("RID")
            Me.columnOBD = MyBase.Columns("OBD")
            Me.columnDAT = MyBase.Columns("DAT")
            Me.columnCAS = MyBase.Columns("CAS")
            Me.columnTRV = MyBase.Columns("TRV")
            Me.columnCIN = MyBase.Columns("CIN")
            Me.columnKM = MyBase.Columns("KM")
            Me.columnDRV = MyBase.Columns("DRV")
            Me.columnSLOT = MyBase.Columns("SLOT")
            Me.columnCRINS = MyBase.Columns("CRINS")
            Me.columnVLOC = MyBase.Columns("VLOC")
            Me.columnVEH = MyBase.Columns("VEH")
            Me.columnLOC = MyBase.Columns("LOC")
            Me.columnCHID = MyBase.Columns("CHID")
            Me.columnEVT = MyBase.Columns("EVT")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnRID = New Global.System.Data.DataColumn("RID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRID)
            Me.columnOBD = New Global.System.Data.DataColumn("OBD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBD)
            Me.columnDAT = New Global.System.Data.DataColumn("DAT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAT)
            Me.columnCAS = New Global.System.Data.DataColumn("CAS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAS)
            Me.columnTRV = New Global.System.Data.DataColumn("TRV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTRV)
            Me.columnCIN = New Global.System.Data.DataColumn("CIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCIN)
            Me.columnKM = New Global.System.Data.DataColumn("KM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKM)
            Me.columnDRV = New Global.System.Data.DataColumn("DRV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDRV)
            Me.columnSLOT = New Global.System.Data.DataColumn("SLOT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSLOT)
            Me.columnCRINS = New Global.System.Data.DataColumn("CRINS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCRINS)
            Me.columnVLOC = New Global.System.Data.DataColumn("VLOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVLOC)
            Me.columnVEH = New Global.System.Data.DataColumn("VEH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVEH)
            Me.columnLOC = New Global.System.Data.DataColumn("LOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOC)
            Me.columnCHID = New Global.System.Data.DataColumn("CHID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHID)
            Me.columnEVT = New Global.System.Data.DataColumn("EVT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVT)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("tVodConstraint1", New Global.System.Data.DataColumn() {Me.columnRID}, true))
            Me.columnRID.AllowDBNull = false
            Me.columnRID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtVodRow() As tVodRow
            Return CType(Me.NewRow,tVodRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tVodRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tVodRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tVodRowChangedEvent) Is Nothing) Then
                RaiseEvent tVodRowChanged(Me, New tVodRowChangeEvent(CType(e.Row,tVodRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tVodRowChangingEvent) Is Nothing) Then
                RaiseEvent tVodRowChanging(Me, New tVodRowChangeEvent(CType(e.Row,tVodRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tVodRowDeletedEvent) Is Nothing) Then
                RaiseEvent tVodRowDeleted(Me, New tVodRowChangeEvent(CType(e.Row,tVodRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tVodRowDeletingEvent) Is Nothing) Then
                RaiseEvent tVodRowDeleting(Me, New tVodRowChangeEvent(CType(e.Row,tVodRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetVodRow(ByVal row As tVodRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As glDs = New glDs()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tVodDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class vehiclesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnVIN As Global.System.Data.DataColumn
        
        Private columnVRN As Global.System.Data.DataColumn
        
        Private columnklient As Global.System.Data.DataColumn
        
        Private columndatumLow As Global.System.Data.DataColumn
        
        Private columndatumHigh As Global.System.Data.DataColumn
        
        Private columnRozmerPneu As Global.System.Data.DataColumn
        
        Private columnMaxRychlost As Global.System.Data.DataColumn
        
        Private columnVyrobcaTachografu As Global.System.Data.DataColumn
        
        Private columnVyrobcaAdresa As Global.System.Data.DataColumn
        
        Private columnTypTachografu As Global.System.Data.DataColumn
        
        Private columnSerioveCisloTachografu As Global.System.Data.DataColumn
        
        Private columnVerziaSoftwaru As Global.System.Data.DataColumn
        
        Private columnDatumInstalacieSoftwaru As Global.System.Data.DataColumn
        
        Private columnDatumVyrobyTachografu As Global.System.Data.DataColumn
        
        Private columnCisloSchvaleniaTachografu As Global.System.Data.DataColumn
        
        Private columnSerioveCisloSenzora As Global.System.Data.DataColumn
        
        Private columnCisloSchvaleniaSenzora As Global.System.Data.DataColumn
        
        Private columnDatumSparovania As Global.System.Data.DataColumn
        
        Private columnPoslenaKalibracia As Global.System.Data.DataColumn
        
        Private columnNazovDielne As Global.System.Data.DataColumn
        
        Private columnAdresaDielne As Global.System.Data.DataColumn
        
        Private columnKrajinaRegistracie As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "vehicles"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VRNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVRN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property klientColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnklient
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property datumLowColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndatumLow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property datumHighColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndatumHigh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RozmerPneuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRozmerPneu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaxRychlostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaxRychlost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VyrobcaTachografuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVyrobcaTachografu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VyrobcaAdresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVyrobcaAdresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TypTachografuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypTachografu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SerioveCisloTachografuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerioveCisloTachografu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VerziaSoftwaruColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVerziaSoftwaru
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DatumInstalacieSoftwaruColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatumInstalacieSoftwaru
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DatumVyrobyTachografuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatumVyrobyTachografu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CisloSchvaleniaTachografuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCisloSchvaleniaTachografu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SerioveCisloSenzoraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerioveCisloSenzora
            End Get
        End Property
        
    End Class
    
End Class
