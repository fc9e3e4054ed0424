' Provides typed cell access for three row types of a DataSet subclass: vehiclesRow, tFaultsRow
' and tVehActRow. Each accessor indexes the base DataRow with a DataColumn object taken from a
' typed table reference, which tFaultsRow and tVehActRow cache in their constructors from
' Me.Table. Getters cast the boxed cell to the property type and rethrow an InvalidCastException,
' which is what a DBNull cell produces, as a StrongTypingException. Callers should therefore test
' IsXNull before reading a column that may be empty, and use SetXNull to empty it. Option Strict
' Off applies to the whole file, so implicit narrowing and late binding are allowed here.
Option Strict Off

Partial Public Class glDs
    Inherits Global.System.Data.DataSet
    
    Partial Public Class vehiclesRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Empties the cell by storing Convert.DBNull, the same singleton as DBNull.Value. The row
        ''' then reports this column as null through DataRow.IsNull, and a typed read of it would
        ''' fail its cast.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDatumInstalacieSoftwaruNull()
            Me(Me.tablevehicles.DatumInstalacieSoftwaruColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' DataRow.IsNull is True only when the cell holds DBNull. An empty string or a default
        ''' date counts as a value, not as null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDatumVyrobyTachografuNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.DatumVyrobyTachografuColumn)
        End Function
        
        ''' <summary>
        ''' Pairs with IsDatumVyrobyTachografuNull. After this call that test returns True until a
        ''' real value is written back.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDatumVyrobyTachografuNull()
            Me(Me.tablevehicles.DatumVyrobyTachografuColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Use this as the guard before reading the column through a typed property, because a
        ''' DBNull cell cannot be cast to a .NET type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCisloSchvaleniaTachografuNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.CisloSchvaleniaTachografuColumn)
        End Function
        
        ''' <summary>
        ''' The assignment goes through the DataRow indexer, so the table's ColumnChanging and
        ''' ColumnChanged events fire just as they would for an ordinary value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCisloSchvaleniaTachografuNull()
            Me(Me.tablevehicles.CisloSchvaleniaTachografuColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The column object, not its name, is the key, so no lookup by name happens on each call.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerioveCisloSenzoraNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.SerioveCisloSenzoraColumn)
        End Function
        
        ''' <summary>
        ''' Writing DBNull is the only way the shown code marks this cell as empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerioveCisloSenzoraNull()
            Me(Me.tablevehicles.SerioveCisloSenzoraColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns the null state of the current value of the row. It does not look at any original
        ''' version kept for change tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCisloSchvaleniaSenzoraNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.CisloSchvaleniaSenzoraColumn)
        End Function
        
        ''' <summary>
        ''' Like the other setters, this changes the row's current value. Until AcceptChanges runs,
        ''' a modified row keeps its earlier value as the original version.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCisloSchvaleniaSenzoraNull()
            Me(Me.tablevehicles.CisloSchvaleniaSenzoraColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Check this before converting the cell. DBNull cast to a date or a string raises
        ''' InvalidCastException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDatumSparovaniaNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.DatumSparovaniaColumn)
        End Function
        
        ''' <summary>
        ''' Sets the cell to DBNull. Calling it again on a cell that is already null stores the same
        ''' DBNull again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDatumSparovaniaNull()
            Me(Me.tablevehicles.DatumSparovaniaColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Reports whether the cell is DBNull, whatever the column's DataType is.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPoslenaKalibraciaNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.PoslenaKalibraciaColumn)
        End Function
        
        ''' <summary>
        ''' Gives the cell the same empty state that IsPoslenaKalibraciaNull detects.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPoslenaKalibraciaNull()
            Me(Me.tablevehicles.PoslenaKalibraciaColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Test this before reading the column to avoid a cast failure on an empty cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNazovDielneNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.NazovDielneColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull through the indexer and goes through the same DataRow validation as any
        ''' other assignment.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNazovDielneNull()
            Me(Me.tablevehicles.NazovDielneColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Uses the cached typed table's column object to find the cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdresaDielneNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.AdresaDielneColumn)
        End Function
        
        ''' <summary>
        ''' Paired with IsAdresaDielneNull. Together they form the null protocol for this column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdresaDielneNull()
            Me(Me.tablevehicles.AdresaDielneColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns True only for DBNull. A zero-length text still counts as present.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKrajinaRegistracieNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.KrajinaRegistracieColumn)
        End Function
        
        ''' <summary>
        ''' Empties the cell. Callers that read this column through a typed accessor should check
        ''' IsKrajinaRegistracieNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKrajinaRegistracieNull()
            Me(Me.tablevehicles.KrajinaRegistracieColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tFaultsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Holds the owning table, typed, once so that every accessor below can reach its
        ''' DataColumn objects without casting Me.Table again. The constructor assigns it and
        ''' nothing in this class reassigns it.
        ''' </summary>
        Private tabletFaults As tFaultsDataTable
        
        ''' <summary>
        ''' Friend keeps construction inside the assembly. Rows come from the table's row factory,
        ''' which passes in the DataRowBuilder, rather than from New in outside code.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor must run first. It binds the row to its table, and Me.Table on
            ' the next line depends on that.
            MyBase.New(rb)
            ' CType throws InvalidCastException if the builder's table is not a tFaultsDataTable.
            ' A row of this type therefore only exists inside such a table.
            Me.tabletFaults = CType(Me.Table,tFaultsDataTable)
        End Sub
        
        ''' <summary>
        ''' Unlike the properties below, this getter has no Try block. A DBNull cell surfaces as a
        ''' plain InvalidCastException rather than as a StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RID() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                ' CType from Object to String follows VB conversion rules, so a non-string value
                ' stored in the cell is converted rather than rejected.
                Return CType(Me(Me.tabletFaults.RIDColumn),String)
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                ' Assigning through the indexer converts the value to the column's DataType. If
                ' that conversion is impossible, DataRow raises ArgumentException.
                Me(Me.tabletFaults.RIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter casts the boxed cell to Date. For example, after SetDATNull the cell holds
        ''' DBNull, the cast throws, and the caller receives a StrongTypingException instead. Check
        ''' IsDATNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DAT() As Date
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                ' Only InvalidCastException is translated. Other failures from the indexer, such
                ' as reading a deleted row, pass through unchanged.
                Try 
                    Return CType(Me(Me.tabletFaults.DATColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' The original cast failure goes along as the inner exception, so its details
                    ' stay available. The message is a fixed text that ends in a carriage return
                    ' and line feed, ChrW(13) and ChrW(10).
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                ' Stores the boxed Date. A Date argument cannot be Nothing, so this setter never
                ' empties the cell; SetDATNull does that.
                Me(Me.tabletFaults.DATColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same read pattern as DAT, but casts to String. An empty cell throws
        ''' StrongTypingException, not Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAS() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                ' A cell that holds DBNull fails the String conversion, and the Catch below turns
                ' that failure into a StrongTypingException.
                Try 
                    Return CType(Me(Me.tabletFaults.CASColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                ' Writes the string into the cell, and the table's column change events are
                ' raised.
                Me(Me.tabletFaults.CASColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Use IsOBDNull as the guard. The getter cannot return a null-like value for an empty
        ''' cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OBD() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Try 
                    Return CType(Me(Me.tabletFaults.OBDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                Me(Me.tabletFaults.OBDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same wrapped cast as the other string columns. Only the column object read from
        ''' tabletFaults differs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DCARD() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Try 
                    Return CType(Me(Me.tabletFaults.DCARDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                Me(Me.tabletFaults.DCARDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading is safe only when IsCOUNNull returns False. Otherwise the StrongTypingException
        ''' below is thrown.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COUN() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Try 
                    Return CType(Me(Me.tabletFaults.COUNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                Me(Me.tabletFaults.COUNColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string column read through the cached typed table. A null cell is reported by
        ''' throwing, not by returning Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FNM() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Try 
                    Return CType(Me(Me.tabletFaults.FNMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                Me(Me.tabletFaults.FNMColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same contract as FNM: check IsLNMNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LNM() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Try 
                    Return CType(Me(Me.tabletFaults.LNMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                Me(Me.tabletFaults.LNMColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read and write go through the indexer keyed by CINColumn. The setter does not trim or
        ''' validate the text itself.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CIN() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Try 
                    Return CType(Me(Me.tabletFaults.CINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                Me(Me.tabletFaults.CINColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' An empty cell makes the cast fail. The caller receives StrongTypingException with the
        ''' InvalidCastException inside it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EVT() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Try 
                    Return CType(Me(Me.tabletFaults.EVTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                Me(Me.tabletFaults.EVTColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is typed as String here, so any ordering or arithmetic on it is the caller's
        ''' concern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAX() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Try 
                    Return CType(Me(Me.tabletFaults.MAXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                Me(Me.tabletFaults.MAXColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like MAX, it is read as String. The Try block converts a DBNull cast failure into
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AVG() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Try 
                    Return CType(Me(Me.tabletFaults.AVGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                Me(Me.tabletFaults.AVGColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The guard for the DAT getter. It returns True exactly when a read of DAT would throw
        ''' because the cell is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDATNull() As Boolean
            Return Me.IsNull(Me.tabletFaults.DATColumn)
        End Function
        
        ''' <summary>
        ''' The only way shown to empty DAT, because its setter takes a non-nullable Date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDATNull()
            Me(Me.tabletFaults.DATColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Check this before reading CAS.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCASNull() As Boolean
            Return Me.IsNull(Me.tabletFaults.CASColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCASNull()
            Me(Me.tabletFaults.CASColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns the state that SetOBDNull creates.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOBDNull() As Boolean
            Return Me.IsNull(Me.tabletFaults.OBDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOBDNull()
            Me(Me.tabletFaults.OBDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDCARDNull() As Boolean
            Return Me.IsNull(Me.tabletFaults.DCARDColumn)
        End Function
        
        ''' <summary>
        ''' Replaces any card value with DBNull. Later reads of DCARD then throw until a value is
        ''' assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDCARDNull()
            Me(Me.tabletFaults.DCARDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOUNNull() As Boolean
            Return Me.IsNull(Me.tabletFaults.COUNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOUNNull()
            Me(Me.tabletFaults.COUNColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Paired with SetFNMNull. LNM below follows the same pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFNMNull() As Boolean
            Return Me.IsNull(Me.tabletFaults.FNMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFNMNull()
            Me(Me.tabletFaults.FNMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLNMNull() As Boolean
            Return Me.IsNull(Me.tabletFaults.LNMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLNMNull()
            Me(Me.tabletFaults.LNMColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guards the CIN getter against the DBNull cast failure.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCINNull() As Boolean
            Return Me.IsNull(Me.tabletFaults.CINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCINNull()
            Me(Me.tabletFaults.CINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEVTNull() As Boolean
            Return Me.IsNull(Me.tabletFaults.EVTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEVTNull()
            Me(Me.tabletFaults.EVTColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for MAX. A stored empty string still returns False here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAXNull() As Boolean
            Return Me.IsNull(Me.tabletFaults.MAXColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAXNull()
            Me(Me.tabletFaults.MAXColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAVGNull() As Boolean
            Return Me.IsNull(Me.tabletFaults.AVGColumn)
        End Function
        
        ''' <summary>
        ''' Empties AVG. This is the last Is/Set null pair in this row class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAVGNull()
            Me(Me.tabletFaults.AVGColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tVehActRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Works like the tFaultsRow constructor. It binds to the table through the builder, then
        ''' casts Me.Table once to tVehActDataTable for later column lookups, and throws
        ''' InvalidCastException if the table is of another type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletVehAct = CType(Me.Table,tVehActDataTable)
        End Sub
        
        ''' <summary>
        ''' The getter has no translation of a null cell. DBNull here raises InvalidCastException
        ''' directly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RID() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Return CType(Me(Me.tabletVehAct.RIDColumn),String)
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                Me(Me.tabletVehAct.RIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Casts the cell to Date. A DBNull cell is reported as StrongTypingException, with the
        ''' original cast failure kept as the inner exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DAT() As Date
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Try 
                    Return CType(Me(Me.tabletVehAct.DATColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                ' Stores a boxed Date. This Date property cannot empty the cell.
                Me(Me.tabletVehAct.DATColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads through tabletVehAct.CASColumn. It behaves like tFaultsRow.CAS, but the data lives
        ''' in a different table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAS() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Try 
                    Return CType(Me(Me.tabletVehAct.CASColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                Me(Me.tabletVehAct.CASColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string read with the same DBNull-to-StrongTypingException translation as the other
        ''' columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OBD() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Try 
                    Return CType(Me(Me.tabletVehAct.OBDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                Me(Me.tabletVehAct.OBDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last accessor in this row class. Reading an empty cell throws, and the setter stores the
        ''' string through the indexer with the usual column change events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DCARD() As String
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Get
                Try 
                    Return CType(Me(Me.tabletVehAct.DCARDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota sa nachádza v stĺpci Returned Value, ktorý nemôže obsahovať hodnotu 0"& _ 
                            "."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"", e)
                End Try
            End Get
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Set
                Me(Me.tabletVehAct.DCARDColumn) = value
            End Set
        End Property
    End Class
    
    
End Class
