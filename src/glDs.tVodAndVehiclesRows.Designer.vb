Option Strict Off
Option Explicit On

Partial Public Class glDs
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tVodRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Function IsEVTNull() As Boolean
            Return Me.IsNull(Me.tabletVod.EVTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Sub SetEVTNull()
            Me(Me.tabletVod.EVTColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class vehiclesRow
        Inherits Global.System.Data.DataRow
        
        Private tablevehicles As vehiclesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablevehicles = CType(Me.Table,vehiclesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VIN() As String
            Get
                Return CType(Me(Me.tablevehicles.VINColumn),String)
            End Get
            Set
                Me(Me.tablevehicles.VINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VRN() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.VRNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci spokojnosť."&Global.Microsoft.VisualBasic.ChrW(10)&"V stĺpci spokojnosť v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.VRNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property klient() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.klientColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci klient."&Global.Microsoft.VisualBasic.ChrW(10)&"V stĺpci klient v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.klientColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property datumLow() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.datumLowColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci datumOd."&Global.Microsoft.VisualBasic.ChrW(10)&"V stĺpci datumOd v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.datumLowColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property datumHigh() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.datumHighColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci datumDo."&Global.Microsoft.VisualBasic.ChrW(10)&"V stĺpci datumDo v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.datumHighColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RozmerPneu() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.RozmerPneuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci RozmerPneu."&Global.Microsoft.VisualBasic.ChrW(10)&"V stĺpci RozmerPneu v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.RozmerPneuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxRychlost() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.MaxRychlostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci MaxRychlost."&Global.Microsoft.VisualBasic.ChrW(10)&"V stĺpci MaxRych"& _ 
                            "lost v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.MaxRychlostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VyrobcaTachografu() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.VyrobcaTachografuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci VyrobcaTachografu."&Global.Microsoft.VisualBasic.ChrW(10)&"V stĺ"& _ 
                            "pci VyrobcaTachografu v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.VyrobcaTachografuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VyrobcaAdresa() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.VyrobcaAdresaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci VyrobcaAdresa."&Global.Microsoft.VisualBasic.ChrW(10)&"V st"& _ 
                            "ĺpci VyrobcaAdresa v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.VyrobcaAdresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TypTachografu() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.TypTachografuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci TypTachografu."&Global.Microsoft.VisualBasic.ChrW(10)&"V stĺ"& _ 
                            "pci TypTachografu v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.TypTachografuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SerioveCisloTachografu() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.SerioveCisloTachografuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci SerioveCisloTachografu."&Global.Microsoft.VisualBasic.ChrW(10)&""& _ 
                            "V stĺpci SerioveCisloTachografu v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.SerioveCisloTachografuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VerziaSoftwaru() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.VerziaSoftwaruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci VerziaSoftwaru."&Global.Microsoft.VisualBasic.ChrW(10)&"V st"& _ 
                            "ĺpci VerziaSoftwaru v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.VerziaSoftwaruColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DatumInstalacieSoftwaru() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.DatumInstalacieSoftwaruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci DatumInstalacieSoftwaru."&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                            "V stĺpci DatumInstalacieSoftwaru v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.DatumInstalacieSoftwaruColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DatumVyrobyTachografu() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.DatumVyrobyTachografuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci DatumVyrobyTachografu."&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                            "V stĺpci DatumVyrobyTachografu v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.DatumVyrobyTachografuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CisloSchvaleniaTachografu() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.CisloSchvaleniaTachografuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci CisloSchvaleniaTachografu."&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                            "V stĺpci CisloSchvaleniaTachografu v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.CisloSchvaleniaTachografuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SerioveCisloSenzora() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.SerioveCisloSenzoraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci SerioveCisloSenzora."&Global.Microsoft.VisualBasic.ChrW(10)&"V"& _ 
                            " stĺpci SerioveCisloSenzora v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.SerioveCisloSenzoraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CisloSchvaleniaSenzora() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.CisloSchvaleniaSenzoraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci CisloSchvaleniaSenzora."&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                            "V stĺpci CisloSchvaleniaSenzora v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.CisloSchvaleniaSenzoraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DatumSparovania() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.DatumSparovaniaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci DatumSparovania."&Global.Microsoft.VisualBasic.ChrW(10)&"V"& _ 
                            " stĺpci DatumSparovania v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.DatumSparovaniaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PoslenaKalibracia() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.PoslenaKalibraciaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci PoslenaKalibracia."&Global.Microsoft.VisualBasic.ChrW(10)&"V "& _ 
                            "stĺpci PoslenaKalibracia v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.PoslenaKalibraciaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NazovDielne() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.NazovDielneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci NazovDielne."&Global.Microsoft.VisualBasic.ChrW(10)&"V st"& _ 
                            "ĺpci NazovDielne v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.NazovDielneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdresaDielne() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.AdresaDielneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci AdresaDielne."&Global.Microsoft.VisualBasic.ChrW(10)&"V st"& _ 
                            "ĺpci AdresaDielne v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.AdresaDielneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KrajinaRegistracie() As String
            Get
                Try 
                    Return CType(Me(Me.tablevehicles.KrajinaRegistracieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Chyba volajúca hodnotu v stĺpci KrajinaRegistracie."&Global.Microsoft.VisualBasic.ChrW(10)&"V"& _ 
                            " stĺpci KrajinaRegistracie v priradení hodnoty nastala chyba.",e)
                End Try
            End Get
            Set
                Me(Me.tablevehicles.KrajinaRegistracieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Function IsVRNNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.VRNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Sub SetVRNNull()
            Me(Me.tablevehicles.VRNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Function IsklientNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.klientColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Sub SetklientNull()
            Me(Me.tablevehicles.klientColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Function IsdatumLowNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.datumLowColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Sub SetdatumLowNull()
            Me(Me.tablevehicles.datumLowColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Function IsdatumHighNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.datumHighColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Sub SetdatumHighNull()
            Me(Me.tablevehicles.datumHighColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Function IsRozmerPneuNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.RozmerPneuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Sub SetRozmerPneuNull()
            Me(Me.tablevehicles.RozmerPneuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Function IsMaxRychlostNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.MaxRychlostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Sub SetMaxRychlostNull()
            Me(Me.tablevehicles.MaxRychlostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Function IsVyrobcaTachografuNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.VyrobcaTachografuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Sub SetVyrobcaTachografuNull()
            Me(Me.tablevehicles.VyrobcaTachografuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Function IsVyrobcaAdresaNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.VyrobcaAdresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Sub SetVyrobcaAdresaNull()
            Me(Me.tablevehicles.VyrobcaAdresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Function IsTypTachografuNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.TypTachografuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Sub SetTypTachografuNull()
            Me(Me.tablevehicles.TypTachografuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Function IsSerioveCisloTachografuNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.SerioveCisloTachografuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Sub SetSerioveCisloTachografuNull()
            Me(Me.tablevehicles.SerioveCisloTachografuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Function IsVerziaSoftwaruNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.VerziaSoftwaruColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Sub SetVerziaSoftwaruNull()
            Me(Me.tablevehicles.VerziaSoftwaruColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Public Function IsDatumInstalacieSoftwaruNull() As Boolean
            Return Me.IsNull(Me.tablevehicles.DatumInstalacieSoftwaruColumn)
        End Function
        
    End Class
    
End Class
