Partial Public Class glDs
    Inherits Global.System.Data.DataSet
    
    Partial Public Class vehiclesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CisloSchvaleniaSenzoraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCisloSchvaleniaSenzora
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DatumSparovaniaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatumSparovania
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PoslenaKalibraciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPoslenaKalibracia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NazovDielneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNazovDielne
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AdresaDielneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdresaDielne
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property KrajinaRegistracieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKrajinaRegistracie
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As vehiclesRow
            Get
                Return CType(Me.Rows(index),vehiclesRow)
            End Get
        End Property
        
        Public Event vehiclesRowChanging As vehiclesRowChangeEventHandler
        
        Public Event vehiclesRowChanged As vehiclesRowChangeEventHandler
        
        Public Event vehiclesRowDeleting As vehiclesRowChangeEventHandler
        
        Public Event vehiclesRowDeleted As vehiclesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddvehiclesRow(ByVal row As vehiclesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddvehiclesRow( _
                    ByVal VIN As String,  _
                    ByVal VRN As String,  _
                    ByVal klient As String,  _
                    ByVal datumLow As String,  _
                    ByVal datumHigh As String,  _
                    ByVal RozmerPneu As String,  _
                    ByVal MaxRychlost As String,  _
                    ByVal VyrobcaTachografu As String,  _
                    ByVal VyrobcaAdresa As String,  _
                    ByVal TypTachografu As String,  _
                    ByVal SerioveCisloTachografu As String,  _
                    ByVal VerziaSoftwaru As String,  _
                    ByVal DatumInstalacieSoftwaru As String,  _
                    ByVal DatumVyrobyTachografu As String,  _
                    ByVal CisloSchvaleniaTachografu As String,  _
                    ByVal SerioveCisloSenzora As String,  _
                    ByVal CisloSchvaleniaSenzora As String,  _
                    ByVal DatumSparovania As String,  _
                    ByVal PoslenaKalibracia As String,  _
                    ByVal NazovDielne As String,  _
                    ByVal AdresaDielne As String,  _
                    ByVal KrajinaRegistracie As String) As vehiclesRow
            Dim rowvehiclesRow As vehiclesRow = CType(Me.NewRow,vehiclesRow)
            Dim columnValuesArray() As Object = New Object() {VIN, VRN, klient, datumLow, datumHigh, RozmerPneu, MaxRychlost, VyrobcaTachografu, VyrobcaAdresa, TypTachografu, SerioveCisloTachografu, VerziaSoftwaru, DatumInstalacieSoftwaru, DatumVyrobyTachografu, CisloSchvaleniaTachografu, SerioveCisloSenzora, CisloSchvaleniaSenzora, DatumSparovania, PoslenaKalibracia, NazovDielne, AdresaDielne, KrajinaRegistracie}
            rowvehiclesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowvehiclesRow)
            Return rowvehiclesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As vehiclesDataTable = CType(MyBase.Clone,vehiclesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New vehiclesDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnVIN = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(433866))
            Me.columnVRN = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(433876))
            Me.columnklient = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(433886))
            Me.columndatumLow = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(433902))
            Me.columndatumHigh = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(433922))
            Me.columnRozmerPneu = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(433944))
            Me.columnMaxRychlost = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(433968))
            Me.columnVyrobcaTachografu = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(433994))
            Me.columnVyrobcaAdresa = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434032))
            Me.columnTypTachografu = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434062))
            Me.columnSerioveCisloTachografu = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434092))
            Me.columnVerziaSoftwaru = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434140))
            Me.columnDatumInstalacieSoftwaru = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434172))
            Me.columnDatumVyrobyTachografu = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434222))
            Me.columnCisloSchvaleniaTachografu = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434268))
            Me.columnSerioveCisloSenzora = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434322))
            Me.columnCisloSchvaleniaSenzora = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434364))
            Me.columnDatumSparovania = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434412))
            Me.columnPoslenaKalibracia = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434446))
            Me.columnNazovDielne = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434484))
            Me.columnAdresaDielne = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434510))
            Me.columnKrajinaRegistracie = MyBase.Columns(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434538))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnVIN = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434578), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVIN)
            Me.columnVRN = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434588), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVRN)
            Me.columnklient = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434598), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnklient)
            Me.columndatumLow = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434614), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndatumLow)
            Me.columndatumHigh = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434634), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndatumHigh)
            Me.columnRozmerPneu = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434656), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRozmerPneu)
            Me.columnMaxRychlost = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434680), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxRychlost)
            Me.columnVyrobcaTachografu = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434706), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVyrobcaTachografu)
            Me.columnVyrobcaAdresa = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434744), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVyrobcaAdresa)
            Me.columnTypTachografu = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434774), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypTachografu)
            Me.columnSerioveCisloTachografu = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434804), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerioveCisloTachografu)
            Me.columnVerziaSoftwaru = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434852), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerziaSoftwaru)
            Me.columnDatumInstalacieSoftwaru = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434884), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatumInstalacieSoftwaru)
            Me.columnDatumVyrobyTachografu = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434934), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatumVyrobyTachografu)
            Me.columnCisloSchvaleniaTachografu = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(434980), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCisloSchvaleniaTachografu)
            Me.columnSerioveCisloSenzora = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(435034), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerioveCisloSenzora)
            Me.columnCisloSchvaleniaSenzora = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(435076), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCisloSchvaleniaSenzora)
            Me.columnDatumSparovania = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(435124), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatumSparovania)
            Me.columnPoslenaKalibracia = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(435158), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPoslenaKalibracia)
            Me.columnNazovDielne = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(435196), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNazovDielne)
            Me.columnAdresaDielne = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(435222), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdresaDielne)
            Me.columnKrajinaRegistracie = New Global.System.Data.DataColumn(eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(435250), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKrajinaRegistracie)
            Me.columnVIN.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewvehiclesRow() As vehiclesRow
            Return CType(Me.NewRow,vehiclesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New vehiclesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(vehiclesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.vehiclesRowChangedEvent) Is Nothing) Then
                RaiseEvent vehiclesRowChanged(Me, New vehiclesRowChangeEvent(CType(e.Row,vehiclesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.vehiclesRowChangingEvent) Is Nothing) Then
                RaiseEvent vehiclesRowChanging(Me, New vehiclesRowChangeEvent(CType(e.Row,vehiclesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.vehiclesRowDeletedEvent) Is Nothing) Then
                RaiseEvent vehiclesRowDeleted(Me, New vehiclesRowChangeEvent(CType(e.Row,vehiclesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.vehiclesRowDeletingEvent) Is Nothing) Then
                RaiseEvent vehiclesRowDeleting(Me, New vehiclesRowChangeEvent(CType(e.Row,vehiclesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemovevehiclesRow(ByVal row As vehiclesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As glDs = New glDs
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(435290)
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(435358)
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(435444)
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(435466)
            attribute2.FixedValue = eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(435496)
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Partial Public Class tFaultsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnRID As Global.System.Data.DataColumn
        
        Private columnDAT As Global.System.Data.DataColumn
        
        Private columnCAS As Global.System.Data.DataColumn
        
        Private columnOBD As Global.System.Data.DataColumn
        
        Private columnDCARD As Global.System.Data.DataColumn
        
        Private columnCOUN As Global.System.Data.DataColumn
        
        Private columnFNM As Global.System.Data.DataColumn
        
        Private columnLNM As Global.System.Data.DataColumn
        
        Private columnCIN As Global.System.Data.DataColumn
        
        Private columnEVT As Global.System.Data.DataColumn
        
        Private columnMAX As Global.System.Data.DataColumn
        
        Private columnAVG As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = eYO1TM7iGlKLL86lCw.empvh6dZSo5pSUG8BZ.eF0YZf0gO(435534)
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
        
        Public Event tFaultsRowChanging As tFaultsRowChangeEventHandler
        
        Public Event tFaultsRowChanged As tFaultsRowChangeEventHandler
        
        Public Event tFaultsRowDeleting As tFaultsRowChangeEventHandler
        
        Public Event tFaultsRowDeleted As tFaultsRowChangeEventHandler
        
    End Class
    
End Class
