' Stand-in for Microsoft SQL Server: a small TDS server that hands the statements on to SQLite,
' written from the public [MS-TDS] specification. This file runs statements on the SQLite file of
' one catalog (<data>/<catalog>.sqlite) and picks the SQL Server type of each result column.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Enum ColKind
    Int4
    Int8
    Bit
    Float
    DateTime
    Numeric
    NVarChar
    Binary
End Enum

Public Class Column
    Public Name As String
    Public Kind As ColKind
    Public Scale As Integer   ' Numeric only
    Public Plp As Boolean     ' NVarChar: nvarchar(max), for values over 4000 characters
    Public BaseTable, BaseColumn As String, IsKey, IsIdentity As Boolean ' browse mode (SqlCommandBuilder)
End Class

Public Class StatementResult
    Public Columns As List(Of Column)   ' Nothing: the statement gives no result set
    Public Rows As New List(Of Object())
    Public Count As Long = -1           ' rows returned or affected; -1: no count
    Public CurCmd As Integer            ' DONE CurCmd: &HC1 select, &HC3 insert, &HC4 delete, &HC5 update
End Class

' Text columns are made COLLATE NOCASE; this replaces SQLite's own NOCASE (ASCII letters only) with
' a case-insensitive, accent-sensitive compare of all letters, as SQL Server's default collation.
<SqliteFunction(Name:="NOCASE", FuncType:=FunctionType.Collation)>
Public Class NoCaseCollation
    Inherits SqliteFunction
    Public Overrides Function Compare(a As String, b As String) As Integer
        Return String.Compare(a, b, CultureInfo.InvariantCulture, CompareOptions.IgnoreCase)
    End Function
End Class

Public Class Catalog
    Implements IDisposable

    Public Shared DataDir As String
    Public Shared SchemaFile As String
    Private Shared ReadOnly CreateLock As New Object
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private Shared ReadOnly DateText As New Regex("^\d{4}-\d\d-\d\d( \d\d:\d\d(:\d\d(\.\d+)?)?)?$")
    Private ReadOnly Conn As SqliteConnection

    Shared Sub New()
        SqliteFunction.RegisterFunction(GetType(NoCaseCollation))
    End Sub

    ''' <summary>Opens (or creates) the catalog; a new TDCS catalog is made from the schema script.</summary>
    Public Sub New(name As String)
        For Each ch In Path.GetInvalidFileNameChars()
            name = name.Replace(ch, "_"c)
        Next
        Dim file = Path.Combine(DataDir, name & ".sqlite")
        SyncLock CreateLock
            Directory.CreateDirectory(DataDir)
            Dim isNew = Not IO.File.Exists(file)
            Conn = New SqliteConnection("Data Source=" & file & ";Version=3")
            Conn.Open()
            Exec("PRAGMA busy_timeout=10000")
            If isNew AndAlso name.Equals("TDCS", StringComparison.OrdinalIgnoreCase) Then
                Try
                    If SchemaFile Is Nothing OrElse Not IO.File.Exists(SchemaFile) Then
                        Throw New FileNotFoundException("schema script not found: " & SchemaFile)
                    End If
                    RunScript(SchemaFile)
                Catch
                    Conn.Dispose()
                    IO.File.Delete(file)
                    Throw
                End Try
            End If
        End SyncLock
        ' SQL Server's catalog of objects, as far as the program asks (name, xtype 'U' for tables).
        Exec("CREATE TEMP VIEW sysobjects AS SELECT rowid AS id, name, CASE type WHEN 'table' THEN 'U' " &
             "WHEN 'view' THEN 'V' ELSE 'X' END AS xtype, CASE type WHEN 'table' THEN 'U' WHEN 'view' THEN 'V' " &
             "ELSE 'X' END AS type FROM sqlite_master")
    End Sub

    Private Sub Exec(sql As String)
        Using cmd As New SqliteCommand(sql, Conn)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Runs a T-SQL script file in one transaction; the first failing statement stops it.</summary>
    Public Sub RunScript(file As String)
        Exec("BEGIN")
        Try
            For Each stmt In TSql.Split(IO.File.ReadAllText(file))
                Try
                    Execute(stmt, Nothing, False)
                Catch ex As Exception
                    Throw New InvalidOperationException(Path.GetFileName(file) & ": " & Message(ex) & vbLf & "  in: " & stmt, ex)
                End Try
            Next
            Exec("COMMIT")
        Catch
            Exec("ROLLBACK")
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs one T-SQL statement; with fmtOnly a query gives its columns but no rows, with browse
    ''' also each column's table, name and key flag.
    ''' </summary>
    Public Function Execute(stmt As String, params As Dictionary(Of String, Object), fmtOnly As Boolean,
                            Optional browse As Boolean = False) As StatementResult
        Dim r As New StatementResult
        Dim sql = TSql.Rewrite(stmt)
        If sql Is Nothing OrElse sql.Trim() = "" Then Return r
        Dim word = TSql.FirstWord(sql)
        Dim isQuery = word = "SELECT" OrElse word = "WITH" OrElse word = "VALUES" OrElse word = "PRAGMA"
        If fmtOnly AndAlso Not isQuery Then Return r
        Using cmd As New SqliteCommand(sql, Conn)
            For Each p In TSql.ParamNames(sql)
                Dim v As Object = Nothing
                If params IsNot Nothing Then params.TryGetValue(p, v)
                cmd.Parameters.Add(New SqliteParameter(p, ToSqlite(v)))
            Next
            If Not isQuery Then
                Dim n = cmd.ExecuteNonQuery()
                Select Case word
                    Case "INSERT", "REPLACE" : r.CurCmd = &HC3 : r.Count = n
                    Case "UPDATE" : r.CurCmd = &HC5 : r.Count = n
                    Case "DELETE" : r.CurCmd = &HC4 : r.Count = n
                End Select
                Return r
            End If
            Using rd = cmd.ExecuteReader()
                Dim decl(rd.FieldCount - 1) As String
                r.Columns = New List(Of Column)
                For i = 0 To rd.FieldCount - 1
                    Try
                        decl(i) = rd.GetDataTypeName(i)
                    Catch
                        decl(i) = ""
                    End Try
                    r.Columns.Add(New Column With {.Name = rd.GetName(i)})
                Next
                If browse Then
                    For Each info As DataRow In rd.GetSchemaTable().Rows
                        Dim c = r.Columns(CInt(info("ColumnOrdinal")))
                        c.BaseTable = info("BaseTableName").ToString() : c.BaseColumn = info("BaseColumnName").ToString()
                        c.IsKey = info("IsKey").Equals(True) : c.IsIdentity = info("IsAutoIncrement").Equals(True)
                    Next
                End If
                While Not fmtOnly AndAlso rd.Read()
                    Dim row(rd.FieldCount - 1) As Object
                    For i = 0 To row.Length - 1
                        Try
                            row(i) = rd.GetValue(i)
                        Catch
                            row(i) = DBNull.Value
                        End Try
                    Next
                    r.Rows.Add(row)
                End While
                For i = 0 To r.Columns.Count - 1
                    Dim col = i
                    Classify(r.Columns(i), decl(i), r.Rows.Select(Function(x) x(col)).Where(Function(v) Not IsNull(v)).ToList())
                Next
                r.CurCmd = &HC1 : r.Count = r.Rows.Count
            End Using
        End Using
        Return r
    End Function

    ''' <summary>An exception's message on one line, without Mono.Data.Sqlite's "SQLite error" heading.</summary>
    Public Shared Function Message(ex As Exception) As String
        Return Regex.Replace(ex.Message, "^SQLite error\s*", "").Replace(vbCr, "").Replace(vbLf, " ")
    End Function

    Public Shared Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    ' How a parameter value is bound in SQLite; dates as text, as they are stored.
    Private Shared Function ToSqlite(v As Object) As Object
        If IsNull(v) Then Return DBNull.Value
        If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", Inv)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Decimal Then Return If(CDec(v) = Decimal.Truncate(CDec(v)), CObj(CLng(v)), CObj(CDbl(v)))
        If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return CLng(v)
        Return v
    End Function

    Private Shared Function IsIntegral(v As Object) As Boolean
        Return TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte
    End Function

    ' The SQL Server type of a result column: from the declared SQLite column type, or, for an
    ' expression without one, from the values it holds.
    Private Shared Sub Classify(c As Column, decl As String, vals As List(Of Object))
        Dim t = Regex.Match(If(decl, "").ToLowerInvariant(), "[a-z0-9_]+").Value
        Select Case t
            Case "bigint" : c.Kind = ColKind.Int8
            Case "int", "integer", "smallint", "tinyint" : c.Kind = ColKind.Int4
            Case "bit", "boolean" : c.Kind = ColKind.Bit
            Case "float", "real", "double" : c.Kind = ColKind.Float
            Case "datetime", "smalldatetime", "date", "datetime2" : c.Kind = ColKind.DateTime
            Case "decimal", "numeric", "money", "smallmoney"
                c.Kind = ColKind.Numeric
                Dim m = Regex.Match(decl, ",\s*(\d+)\s*\)")
                c.Scale = If(m.Success, CInt(m.Groups(1).Value), If(t.EndsWith("money"), 4, -1))
            Case "image", "varbinary", "binary", "blob" : c.Kind = ColKind.Binary
            Case ""
                If vals.Count = 0 Then
                    c.Kind = ColKind.NVarChar
                ElseIf vals.All(AddressOf IsIntegral) Then
                    c.Kind = ColKind.Int4
                ElseIf vals.All(Function(v) IsIntegral(v) OrElse TypeOf v Is Double) Then
                    c.Kind = ColKind.Float
                ElseIf vals.All(Function(v) TypeOf v Is Date OrElse (TypeOf v Is String AndAlso DateText.IsMatch(CStr(v)))) Then
                    c.Kind = ColKind.DateTime
                ElseIf vals.All(Function(v) TypeOf v Is Boolean) Then
                    c.Kind = ColKind.Bit
                ElseIf vals.All(Function(v) TypeOf v Is Decimal) Then
                    c.Kind = ColKind.Numeric : c.Scale = -1
                ElseIf vals.All(Function(v) TypeOf v Is Byte()) Then
                    c.Kind = ColKind.Binary
                Else
                    c.Kind = ColKind.NVarChar
                End If
            Case Else : c.Kind = ColKind.NVarChar
        End Select
        ' SCOPE_IDENTITY() is numeric(38,0) on SQL Server; the client reads it as Decimal.
        If c.Name.Equals("last_insert_rowid()", StringComparison.OrdinalIgnoreCase) Then c.Kind = ColKind.Numeric : c.Scale = 0
        If c.Kind = ColKind.Int4 AndAlso vals.Any(Function(v) IsIntegral(v) AndAlso (CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue)) Then c.Kind = ColKind.Int8
        If c.Kind = ColKind.Numeric AndAlso c.Scale < 0 Then
            c.Scale = If(vals.Count = 0, 0, vals.Max(Function(v) If(TypeOf v Is Decimal, (Decimal.GetBits(CDec(v))(3) >> 16) And &HFF, 0)))
        End If
        If c.Kind = ColKind.NVarChar Then c.Plp = vals.Any(Function(v) Convert.ToString(v, Inv).Length > 4000)
        ' SQL Server gives an expression without an alias no name.
        If c.Name.Contains("(") Then c.Name = ""
    End Sub

    ''' <summary>A value as the column's kind expects it, or Nothing for NULL (or unconvertible).</summary>
    Public Shared Function Normalize(c As Column, v As Object) As Object
        If IsNull(v) Then Return Nothing
        Try
            Select Case c.Kind
                Case ColKind.Int4, ColKind.Int8 : Return Convert.ToInt64(v, Inv)
                Case ColKind.Bit : Return If(TypeOf v Is Boolean, v, Convert.ToDouble(v, Inv) <> 0)
                Case ColKind.Float : Return Convert.ToDouble(v, Inv)
                Case ColKind.Numeric : Return Convert.ToDecimal(v, Inv)
                Case ColKind.DateTime
                    If TypeOf v Is Date Then Return v
                    Dim d As Date
                    If Date.TryParse(Convert.ToString(v, Inv), Inv, DateTimeStyles.None, d) Then Return d
                    Return Nothing
                Case ColKind.Binary
                    Return If(TypeOf v Is Byte(), v, Encoding.UTF8.GetBytes(Convert.ToString(v, Inv)))
                Case Else
                    If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", Inv)
                    If TypeOf v Is Byte() Then Return BitConverter.ToString(CType(v, Byte()))
                    Return Convert.ToString(v, Inv)
            End Select
        Catch
            Return Nothing
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Conn.Dispose()
    End Sub
End Class
