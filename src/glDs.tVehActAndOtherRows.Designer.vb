Option Strict Off
Option Explicit On

Partial Public Class glDs
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tVehActRow
        Inherits Global.System.Data.DataRow

        Private tabletVehAct As tVehActDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property COUN() As String
            Get
                Try
                    Return CType(Me(Me.tabletVehAct.COUNColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'COUN' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletVehAct.COUNColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property FNM() As String
            Get
                Try
                    Return CType(Me(Me.tabletVehAct.FNMColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'FNM' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletVehAct.FNMColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property LNM() As String
            Get
                Try
                    Return CType(Me(Me.tabletVehAct.LNMColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'LNM' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletVehAct.LNMColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property CIN() As String
            Get
                Try
                    Return CType(Me(Me.tabletVehAct.CINColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'CIN' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletVehAct.CINColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property KM() As String
            Get
                Try
                    Return CType(Me(Me.tabletVehAct.KMColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'KM' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletVehAct.KMColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property DRV() As String
            Get
                Try
                    Return CType(Me(Me.tabletVehAct.DRVColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'DRV' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletVehAct.DRVColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property SLOT() As String
            Get
                Try
                    Return CType(Me(Me.tabletVehAct.SLOTColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'SLOT' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletVehAct.SLOTColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property CRINS() As String
            Get
                Try
                    Return CType(Me(Me.tabletVehAct.CRINSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'CRINS' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletVehAct.CRINSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property VLOC() As String
            Get
                Try
                    Return CType(Me(Me.tabletVehAct.VLOCColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'VLOC' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletVehAct.VLOCColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property VEH() As String
            Get
                Try
                    Return CType(Me(Me.tabletVehAct.VEHColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'VEH' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletVehAct.VEHColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property LOC() As String
            Get
                Try
                    Return CType(Me(Me.tabletVehAct.LOCColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'LOC' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletVehAct.LOCColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property CHID() As String
            Get
                Try
                    Return CType(Me(Me.tabletVehAct.CHIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'CHID' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletVehAct.CHIDColumn) = value
            End Set
        End Property


        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsDATNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.DATColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetDATNull()
            Me(Me.tabletVehAct.DATColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsCASNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.CASColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetCASNull()
            Me(Me.tabletVehAct.CASColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsOBDNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.OBDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetOBDNull()
            Me(Me.tabletVehAct.OBDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsDCARDNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.DCARDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetDCARDNull()
            Me(Me.tabletVehAct.DCARDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsCOUNNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.COUNColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetCOUNNull()
            Me(Me.tabletVehAct.COUNColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsFNMNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.FNMColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetFNMNull()
            Me(Me.tabletVehAct.FNMColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsLNMNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.LNMColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetLNMNull()
            Me(Me.tabletVehAct.LNMColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsCINNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.CINColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetCINNull()
            Me(Me.tabletVehAct.CINColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsKMNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.KMColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetKMNull()
            Me(Me.tabletVehAct.KMColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsDRVNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.DRVColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetDRVNull()
            Me(Me.tabletVehAct.DRVColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsSLOTNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.SLOTColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetSLOTNull()
            Me(Me.tabletVehAct.SLOTColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsCRINSNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.CRINSColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetCRINSNull()
            Me(Me.tabletVehAct.CRINSColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsVLOCNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.VLOCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetVLOCNull()
            Me(Me.tabletVehAct.VLOCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsVEHNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.VEHColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetVEHNull()
            Me(Me.tabletVehAct.VEHColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsLOCNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.LOCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetLOCNull()
            Me(Me.tabletVehAct.LOCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsCHIDNull() As Boolean
            Return Me.IsNull(Me.tabletVehAct.CHIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetCHIDNull()
            Me(Me.tabletVehAct.CHIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class faultsRow
        Inherits Global.System.Data.DataRow

        Private tablefaults As faultsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablefaults = CType(Me.Table, faultsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property kod() As String
            Get
                Return CType(Me(Me.tablefaults.kodColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablefaults.kodColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property popis() As String
            Get
                Try
                    Return CType(Me(Me.tablefaults.popisColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'popis' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablefaults.popisColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IspopisNull() As Boolean
            Return Me.IsNull(Me.tablefaults.popisColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetpopisNull()
            Me(Me.tablefaults.popisColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class aktivityRow
        Inherits Global.System.Data.DataRow

        Private tableaktivity As aktivityDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableaktivity = CType(Me.Table, aktivityDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property kod() As String
            Get
                Try
                    Return CType(Me(Me.tableaktivity.kodColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'kod' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableaktivity.kodColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nazov() As String
            Get
                Try
                    Return CType(Me(Me.tableaktivity.nazovColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'nazov' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableaktivity.nazovColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IskodNull() As Boolean
            Return Me.IsNull(Me.tableaktivity.kodColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetkodNull()
            Me(Me.tableaktivity.kodColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnazovNull() As Boolean
            Return Me.IsNull(Me.tableaktivity.nazovColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnazovNull()
            Me(Me.tableaktivity.nazovColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class tSpeedRow
        Inherits Global.System.Data.DataRow

        Private tabletSpeed As tSpeedDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletSpeed = CType(Me.Table, tSpeedDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property RID() As Long
            Get
                Try
                    Return CType(Me(Me.tabletSpeed.RIDColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The 'RID' column value is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tabletSpeed.RIDColumn) = value
            End Set
        End Property

    End Class

End Class
