Partial Public Class glDs
    Inherits Global.System.Data.DataSet
    
    Partial Public Class driversRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property drvCard() As String
            Get
                Try 
                    Return CType(Me(Me.tabledrivers.drvCardColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(438098), e)
                End Try
            End Get
            Set
                Me(Me.tabledrivers.drvCardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lastName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledrivers.lastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(438222), e)
                End Try
            End Get
            Set
                Me(Me.tabledrivers.lastNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property firstName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledrivers.firstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(438348), e)
                End Try
            End Get
            Set
                Me(Me.tabledrivers.firstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property datumLow() As String
            Get
                Try 
                    Return CType(Me(Me.tabledrivers.datumLowColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(438476), e)
                End Try
            End Get
            Set
                Me(Me.tabledrivers.datumLowColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property datumHigh() As String
            Get
                Try 
                    Return CType(Me(Me.tabledrivers.datumHighColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(438602), e)
                End Try
            End Get
            Set
                Me(Me.tabledrivers.datumHighColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdrvCardNull() As Boolean
            Return Me.IsNull(Me.tabledrivers.drvCardColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdrvCardNull()
            Me(Me.tabledrivers.drvCardColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslastNameNull() As Boolean
            Return Me.IsNull(Me.tabledrivers.lastNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlastNameNull()
            Me(Me.tabledrivers.lastNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfirstNameNull() As Boolean
            Return Me.IsNull(Me.tabledrivers.firstNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfirstNameNull()
            Me(Me.tabledrivers.firstNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdatumLowNull() As Boolean
            Return Me.IsNull(Me.tabledrivers.datumLowColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdatumLowNull()
            Me(Me.tabledrivers.datumLowColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdatumHighNull() As Boolean
            Return Me.IsNull(Me.tabledrivers.datumHighColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdatumHighNull()
            Me(Me.tabledrivers.datumHighColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tVodRow
        Inherits Global.System.Data.DataRow
        
        Private tabletVod As tVodDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletVod = CType(Me.Table,tVodDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RID() As String
            Get
                Return CType(Me(Me.tabletVod.RIDColumn),String)
            End Get
            Set
                Me(Me.tabletVod.RIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OBD() As String
            Get
                Try 
                    Return CType(Me(Me.tabletVod.OBDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(438730), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.OBDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DAT() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletVod.DATColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(438840), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.DATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAS() As String
            Get
                Try 
                    Return CType(Me(Me.tabletVod.CASColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(438950), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.CASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TRV() As String
            Get
                Try 
                    Return CType(Me(Me.tabletVod.TRVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(439060), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.TRVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CIN() As String
            Get
                Try 
                    Return CType(Me(Me.tabletVod.CINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(439170), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.CINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletVod.KMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(439280), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.KMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DRV() As String
            Get
                Try 
                    Return CType(Me(Me.tabletVod.DRVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(439388), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.DRVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SLOT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletVod.SLOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(439498), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.SLOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CRINS() As String
            Get
                Try 
                    Return CType(Me(Me.tabletVod.CRINSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(439610), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.CRINSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VLOC() As String
            Get
                Try 
                    Return CType(Me(Me.tabletVod.VLOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(439724), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.VLOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VEH() As String
            Get
                Try 
                    Return CType(Me(Me.tabletVod.VEHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(439836), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.VEHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LOC() As String
            Get
                Try 
                    Return CType(Me(Me.tabletVod.LOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(439946), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.LOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHID() As String
            Get
                Try 
                    Return CType(Me(Me.tabletVod.CHIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(440056), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.CHIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EVT() As String
            Get
                Try 
                    Return CType(Me(Me.tabletVod.EVTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(Protection.StringStore.GetString(440168), e)
                End Try
            End Get
            Set
                Me(Me.tabletVod.EVTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOBDNull() As Boolean
            Return Me.IsNull(Me.tabletVod.OBDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOBDNull()
            Me(Me.tabletVod.OBDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDATNull() As Boolean
            Return Me.IsNull(Me.tabletVod.DATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDATNull()
            Me(Me.tabletVod.DATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCASNull() As Boolean
            Return Me.IsNull(Me.tabletVod.CASColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCASNull()
            Me(Me.tabletVod.CASColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTRVNull() As Boolean
            Return Me.IsNull(Me.tabletVod.TRVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTRVNull()
            Me(Me.tabletVod.TRVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCINNull() As Boolean
            Return Me.IsNull(Me.tabletVod.CINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCINNull()
            Me(Me.tabletVod.CINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKMNull() As Boolean
            Return Me.IsNull(Me.tabletVod.KMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKMNull()
            Me(Me.tabletVod.KMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDRVNull() As Boolean
            Return Me.IsNull(Me.tabletVod.DRVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDRVNull()
            Me(Me.tabletVod.DRVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSLOTNull() As Boolean
            Return Me.IsNull(Me.tabletVod.SLOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSLOTNull()
            Me(Me.tabletVod.SLOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCRINSNull() As Boolean
            Return Me.IsNull(Me.tabletVod.CRINSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCRINSNull()
            Me(Me.tabletVod.CRINSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVLOCNull() As Boolean
            Return Me.IsNull(Me.tabletVod.VLOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVLOCNull()
            Me(Me.tabletVod.VLOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVEHNull() As Boolean
            Return Me.IsNull(Me.tabletVod.VEHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVEHNull()
            Me(Me.tabletVod.VEHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLOCNull() As Boolean
            Return Me.IsNull(Me.tabletVod.LOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLOCNull()
            Me(Me.tabletVod.LOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHIDNull() As Boolean
            Return Me.IsNull(Me.tabletVod.CHIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHIDNull()
            Me(Me.tabletVod.CHIDColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
