' Stand-in for Microsoft SQL Server: a small TDS server that hands the statements on to SQLite,
' written from the public [MS-TDS] specification. This file splits a T-SQL batch or script into
' statements and rewrites the T-SQL forms that SQLite does not take as written.
Imports System.Text.RegularExpressions

Public Module TSql
    Private Const Opts As RegexOptions = RegexOptions.IgnoreCase

    ' A line holding only GO ends a statement in a script.
    Private ReadOnly GoLine As New Regex("\G[ \t]*GO[ \t]*(?=\r?\n|$)", Opts)
    ' SET options may follow a statement without a semicolon (SqlCommandBuilder sends
    ' "... SELECT ... SET FMTONLY OFF; ..."), so a new statement starts at each of them.
    Private ReadOnly SetStart As New Regex("\GSET\s+((FMTONLY|NO_BROWSETABLE|NOCOUNT|ANSI_\w+|QUOTED_IDENTIFIER|ARITHABORT|" &
        "CONCAT_NULL_YIELDS_NULL|IMPLICIT_TRANSACTIONS|XACT_ABORT|NUMERIC_ROUNDABORT|CURSOR_CLOSE_ON_COMMIT|" &
        "IDENTITY_INSERT\s+\S+)\s+(ON|OFF)\b|(TEXTSIZE|ROWCOUNT|LOCK_TIMEOUT|DATEFIRST)\s+-?\d|TRANSACTION\s+ISOLATION\b)", Opts)
    Private ReadOnly TopRx As New Regex("\bSELECT(\s+(?:DISTINCT|ALL))?\s+TOP\s*\(?\s*(\d+)\s*\)?(\s+PERCENT)?(\s+WITH\s+TIES)?", Opts)
    Private ReadOnly TypeNames As String = "bigint|int|integer|smallint|tinyint|bit|float|real|datetime|smalldatetime|date|" &
        "datetime2|time|decimal|numeric|money|smallmoney|nvarchar|varchar|nchar|char|ntext|text|image|varbinary|binary|" &
        "uniqueidentifier|sysname"

    Private Function IsWordChar(c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c
    End Function

    ' End (exclusive) of the quoted item starting at i: 'text', [name] or "name"; a doubled
    ' closing character is an escaped one.
    Private Function QuotedEnd(text As String, i As Integer) As Integer
        Dim close = If(text(i) = "["c, "]"c, text(i))
        Dim j = i + 1
        Do
            Dim k = text.IndexOf(close, j)
            If k < 0 Then Return text.Length
            j = k + 1
            If j < text.Length AndAlso text(j) = close Then j += 1 Else Return j
        Loop
    End Function

    ''' <summary>Splits a batch or script at semicolons, GO lines and SET options; drops comments.</summary>
    Public Function Split(text As String) As List(Of String)
        Dim list As New List(Of String), cur As New StringBuilder, depth = 0, i = 0
        While i < text.Length
            Dim c = text(i)
            If (i = 0 OrElse text(i - 1) = ChrW(10)) AndAlso GoLine.Match(text, i).Success Then
                AddStatement(list, cur) : i += GoLine.Match(text, i).Length : Continue While
            End If
            If c = "'"c OrElse c = "["c OrElse c = """"c Then
                Dim j = QuotedEnd(text, i)
                cur.Append(text, i, j - i) : i = j : Continue While
            End If
            If c = "-"c AndAlso i + 1 < text.Length AndAlso text(i + 1) = "-"c Then
                Dim k = text.IndexOf(ChrW(10), i)
                cur.Append(" "c) : i = If(k < 0, text.Length, k) : Continue While
            End If
            If c = "/"c AndAlso i + 1 < text.Length AndAlso text(i + 1) = "*"c Then
                Dim k = text.IndexOf("*/", i + 2, StringComparison.Ordinal)
                cur.Append(" "c) : i = If(k < 0, text.Length, k + 2) : Continue While
            End If
            If c = ";"c Then AddStatement(list, cur) : depth = 0 : i += 1 : Continue While
            If c = "("c Then depth += 1
            If c = ")"c Then depth -= 1
            If depth = 0 AndAlso (c = "S"c OrElse c = "s"c) AndAlso (i = 0 OrElse Not IsWordChar(text(i - 1))) AndAlso
               SetStart.Match(text, i).Success Then AddStatement(list, cur)
            cur.Append(c) : i += 1
        End While
        AddStatement(list, cur)
        Return list
    End Function

    Private Sub AddStatement(list As List(Of String), cur As StringBuilder)
        Dim s = cur.ToString().Trim()
        If s <> "" Then list.Add(s)
        cur.Clear()
    End Sub

    ' Replaces each 'literal' by a marker ChrW(1) & index & ChrW(2), so that the rewrites below
    ' never touch text inside strings; the N of an N'...' literal is dropped.
    Private Function Mask(sql As String, lits As List(Of String)) As String
        Dim sb As New StringBuilder, i = 0
        While i < sql.Length
            Dim c = sql(i)
            If c = "'"c OrElse c = "["c Then
                Dim j = QuotedEnd(sql, i)
                If c = "["c Then
                    sb.Append(sql, i, j - i)
                Else
                    Dim n = sb.Length
                    If n > 0 AndAlso Char.ToUpperInvariant(sb(n - 1)) = "N"c AndAlso (n = 1 OrElse Not IsWordChar(sb(n - 2))) Then sb.Length = n - 1
                    sb.Append(ChrW(1)).Append(lits.Count).Append(ChrW(2))
                    lits.Add(sql.Substring(i, j - i))
                End If
                i = j
            Else
                sb.Append(c) : i += 1
            End If
        End While
        Return sb.ToString()
    End Function

    Private Function Unmask(code As String, lits As List(Of String)) As String
        Return Regex.Replace(code, ChrW(1) & "(\d+)" & ChrW(2), Function(m) lits(CInt(m.Groups(1).Value)))
    End Function

    ''' <summary>First keyword of a statement (upper case), skipping leading parentheses.</summary>
    Public Function FirstWord(sql As String) As String
        Return Regex.Match(sql, "^[\s(]*(\w+)").Groups(1).Value.ToUpperInvariant()
    End Function

    ''' <summary>The @name parameters a statement uses (outside string literals).</summary>
    Public Function ParamNames(sql As String) As List(Of String)
        Dim code = Mask(sql, New List(Of String))
        Return Regex.Matches(code, "(?<![@\w])@\w+").Cast(Of Match)().Select(Function(m) m.Value).
            Distinct(StringComparer.OrdinalIgnoreCase).ToList()
    End Function

    ''' <summary>
    ''' Rewrites one T-SQL statement into SQLite's dialect. Nothing means: accept the statement and
    ''' do nothing (SET options, USE, PRINT, added constraints).
    ''' </summary>
    Public Function Rewrite(stmt As String) As String
        Dim lits As New List(Of String)
        Dim s = Mask(stmt, lits).Trim()
        If Regex.IsMatch(s, "^(SET|USE|PRINT)\b|^ALTER\s+TABLE\b.*\b(ADD\s+CONSTRAINT|NOCHECK|CHECK\s+CONSTRAINT)\b",
                         Opts Or RegexOptions.Singleline) Then Return Nothing
        s = Regex.Replace(s, "(\[dbo\]|\bdbo)\s*\.\s*", "", Opts)
        s = Regex.Replace(s, "\bgetdate\s*\(\s*\)", "datetime('now','localtime')", Opts)
        s = Regex.Replace(s, "\bSCOPE_IDENTITY\s*\(\s*\)|@@IDENTITY\b", "last_insert_rowid()", Opts)
        s = Regex.Replace(s, "\bISNULL\s*\(", "IFNULL(", Opts)
        s = Regex.Replace(s, "\bLEN\s*\(", "LENGTH(", Opts)
        s = Regex.Replace(s, "\bWITH\s*\(\s*NOLOCK\s*\)", "", Opts)
        s = Regex.Replace(s, "\b(TEXTIMAGE_)?ON\s+(\[PRIMARY\]|PRIMARY\b)", "", Opts)
        s = Regex.Replace(s, "\bWITH\s*\(\s*(PAD_INDEX|FILLFACTOR|IGNORE_DUP_KEY|STATISTICS_NORECOMPUTE|ALLOW_\w+)[^)]*\)", "", Opts)
        s = Regex.Replace(s, "\s(NON)?CLUSTERED\b", " ", Opts)
        s = Regex.Replace(s, "\(\s*max\s*\)", "", Opts)
        s = Regex.Replace(s, "^(BEGIN|COMMIT|ROLLBACK)\s+TRAN(SACTION)?\b.*", "$1", Opts Or RegexOptions.Singleline)
        If Regex.IsMatch(s, "^(CREATE|ALTER)\s+TABLE\b", Opts) Then s = RewriteTableDdl(s)
        s = RewriteTop(s)
        s = UnwrapUnionOperands(s)
        Return Unmask(s, lits)
    End Function

    ' CREATE TABLE / ALTER TABLE ADD: [type] brackets, IDENTITY columns, case-insensitive text.
    Private Function RewriteTableDdl(s As String) As String
        s = Regex.Replace(s, "\[(" & TypeNames & ")\]", "$1", Opts)
        Dim before = s
        s = Regex.Replace(s, "\b(big|small|tiny)?int(eger)?\s+IDENTITY\b(\s*\(\s*\d+\s*,\s*\d+\s*\))?", "INTEGER PRIMARY KEY AUTOINCREMENT", Opts)
        If s <> before Then ' the identity column is now the key: drop any other primary key
            s = Regex.Replace(s, "(AUTOINCREMENT\b[^,]*?)\s+PRIMARY\s+KEY\b", "$1", Opts)
            s = Regex.Replace(s, ",\s*(CONSTRAINT\s+\S+\s+)?PRIMARY\s+KEY\s*\([^)]*\)", "", Opts)
        End If
        Return Regex.Replace(s, "(?<![\[\w])(n?varchar|n?char|n?text|sysname)(?![\]\w])(\s*\(\s*\d+\s*\))?(\s+COLLATE\s+\w+)?",
                             "$1$2 COLLATE NOCASE", Opts)
    End Function

    ' SELECT TOP n ... -> SELECT ... LIMIT n, the LIMIT placed at the end of the TOP's own level.
    Private Function RewriteTop(s As String) As String
        Dim m = TopRx.Match(s)
        While m.Success
            Dim e = ScopeEnd(s, m.Index + m.Length)
            s = s.Substring(0, e) & " LIMIT " & m.Groups(2).Value & " " & s.Substring(e)
            s = s.Substring(0, m.Index) & "SELECT" & m.Groups(1).Value & " " & s.Substring(m.Index + m.Length)
            m = TopRx.Match(s)
        End While
        Return s
    End Function

    ' Index of the ")" that closes the level open at pos, or the end of the text.
    Private Function ScopeEnd(s As String, pos As Integer) As Integer
        Dim depth = 0
        For i = pos To s.Length - 1
            If s(i) = "("c Then depth += 1
            If s(i) = ")"c Then
                depth -= 1
                If depth < 0 Then Return i
            End If
        Next
        Return s.Length
    End Function

    ' ((SELECT ...) UNION (SELECT ...)) -> ( SELECT ... UNION SELECT ... ): SQLite takes no
    ' parentheses around the operands of a compound SELECT.
    Private Function UnwrapUnionOperands(s As String) As String
        Dim chars = s.ToCharArray()
        Dim selectAt As New Regex("\G\s*SELECT\b", Opts)
        For i = 0 To chars.Length - 1
            If chars(i) <> "("c Then Continue For
            Dim t As New String(chars)
            If Not selectAt.IsMatch(t, i + 1) Then Continue For
            Dim close = ScopeEnd(t, i + 1)
            If close >= t.Length Then Continue For
            Dim before = t.Substring(0, i), after = t.Substring(close + 1)
            Dim afterUnion = Regex.IsMatch(before, "\b(UNION(\s+ALL)?|EXCEPT|INTERSECT)\s*$", Opts)
            Dim beforeUnion = Regex.IsMatch(after, "^\s*(UNION|EXCEPT|INTERSECT)\b", Opts) AndAlso
                              Regex.IsMatch(before, "(^|\()\s*$")
            If afterUnion OrElse beforeUnion Then
                chars(i) = " "c : chars(close) = " "c
            End If
        Next
        Return New String(chars)
    End Function
End Module
