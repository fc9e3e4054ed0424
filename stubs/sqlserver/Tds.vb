' Stand-in for Microsoft SQL Server: a small TDS server that hands the statements on to SQLite,
' written from the public [MS-TDS] specification. This file holds the TDS 7.4 side: packets,
' PRELOGIN, LOGIN7, SQL_BATCH, RPC (sp_executesql) and the result tokens.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

''' <summary>Reads the fields of a client message (little-endian unless said otherwise).</summary>
Public Class TdsReader
    Public ReadOnly Data As Byte()
    Public Pos As Integer

    Public Sub New(data As Byte())
        Me.Data = data
    End Sub

    Public Function B() As Integer
        Pos += 1
        Return Data(Pos - 1)
    End Function
    Public Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(Data, Pos - 2)
    End Function
    Public Function U32() As Long
        Pos += 4
        Return BitConverter.ToUInt32(Data, Pos - 4)
    End Function
    Public Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(Data, Pos, r, 0, n)
        Pos += n
        Return r
    End Function
    Public Function Str(chars As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(chars * 2))
    End Function
    ' ALL_HEADERS (TDS 7.2 and later) before the text of a SQL_BATCH and before an RPC.
    Public Sub SkipAllHeaders()
        Dim total = BitConverter.ToUInt32(Data, Pos)
        If total >= 4 AndAlso total <= Data.Length - Pos Then Pos += CInt(total)
    End Sub
    ' Partially length-prefixed value: total length (all ones = NULL), chunks, a zero chunk.
    Public Function Plp() As Byte()
        Dim total = BitConverter.ToUInt64(Data, Pos)
        Pos += 8
        If total = ULong.MaxValue Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = CInt(U32())
            If n = 0 Then Exit Do
            ms.Write(Data, Pos, n)
            Pos += n
        Loop
        Return ms.ToArray()
    End Function
End Class

''' <summary>Builds the server's reply tokens and sends them as type 4 (tabular result) packets.</summary>
Public Class TdsWriter
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34} ' SQL_Latin1_General_CP1_CI_AS
    Private Shared ReadOnly BaseDate As New Date(1900, 1, 1)
    Private ReadOnly buf As New MemoryStream
    Public PacketSize As Integer = 4096

    Public Sub B(v As Integer)
        buf.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Public Sub U32(v As Long)
        For i = 0 To 3 : B(CInt((v >> (8 * i)) And &HFF)) : Next
    End Sub
    Public Sub U64(v As Long)
        For i = 0 To 7 : B(CInt((v >> (8 * i)) And &HFF)) : Next
    End Sub
    Public Sub Bytes(data As Byte())
        buf.Write(data, 0, data.Length)
    End Sub
    Public Sub BVarChar(s As String)
        B(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub Send(stream As Stream)
        Dim data = buf.ToArray()
        buf.SetLength(0)
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim header As Byte() = {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 0, CByte(id And &HFF), 0}
            stream.Write(header, 0, 8)
            stream.Write(data, pos, n)
            pos += n : id += 1
        Loop Until pos >= data.Length
        stream.Flush()
    End Sub

    Public Sub PreLoginReply()
        ' Options VERSION, ENCRYPTION (2 = not supported: all stays clear text), INSTOPT, MARS.
        Dim options = {(0, 6), (1, 1), (2, 1), (4, 1)}
        Dim offset = options.Length * 5 + 1
        For Each o In options
            B(o.Item1) : B(offset >> 8) : B(offset) : B(0) : B(o.Item2)
            offset += o.Item2
        Next
        B(&HFF)
        Bytes({11, 0, &HB, &HB8, 0, 0}) : B(2) : B(0) : B(0)
    End Sub

    Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        B(&HE3) : U16(3 + 2 * (newValue.Length + oldValue.Length)) : B(type) : BVarChar(newValue) : BVarChar(oldValue)
    End Sub

    Public Sub LoginReply(database As String, packetSize As Integer)
        EnvChange(1, database, "master")
        B(&HE3) : U16(8) : B(7) : B(5) : Bytes(Collation) : B(0)
        EnvChange(2, "us_english", "")
        Const prog = "Microsoft SQL Server"
        B(&HAD) : U16(1 + 4 + 1 + 2 * prog.Length + 4) : B(1) : Bytes({&H74, 0, 0, 4}) : BVarChar(prog) : Bytes({11, 0, &HB, &HB8})
        EnvChange(4, packetSize.ToString(), "4096")
        Done(&HFD, 0, 0, 0)
    End Sub

    Public Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
        B(token) : U16(status) : U16(curCmd) : U64(count)
    End Sub

    Public Sub ErrorToken(number As Integer, message As String)
        If message.Length > 4000 Then message = message.Substring(0, 4000)
        Const server = "localhost"
        B(&HAA) : U16(4 + 1 + 1 + 2 + 2 * message.Length + 1 + 2 * server.Length + 1 + 4)
        ' Class 16 and state 1 are fixed, the server name is always localhost, the procedure name
        ' empty and the line number 1, whereas SQL Server sends each error's own severity, state,
        ' server, procedure and line.
        U32(number) : B(1) : B(16)
        U16(message.Length) : Bytes(Encoding.Unicode.GetBytes(message))
        BVarChar(server) : BVarChar("") : U32(1)
    End Sub

    Public Sub ReturnStatus(value As Integer)
        B(&H79) : U32(value)
    End Sub

    Public Sub ColMetadata(cols As List(Of Column))
        B(&H81) : U16(cols.Count)
        For Each c In cols
            ' Every column is flagged nullable here, whatever the table says, whereas SQL Server
            ' clears the nullable bit for columns declared NOT NULL.
            U32(0) : U16(If(c.IsIdentity, &H19, &H9)) ' user type; flags: nullable, updatable unknown, identity
            Select Case c.Kind
                Case ColKind.Int4 : B(&H26) : B(4)
                Case ColKind.Int8 : B(&H26) : B(8)
                Case ColKind.Bit : B(&H68) : B(1)
                Case ColKind.Float : B(&H6D) : B(8)
                Case ColKind.DateTime : B(&H6F) : B(8)
                Case ColKind.Numeric : B(&H6C) : B(17) : B(38) : B(c.Scale)
                Case ColKind.Binary : B(&HA5) : U16(&HFFFF)
                Case Else : B(&HE7) : U16(If(c.Plp, &HFFFF, 8000)) : Bytes(Collation)
            End Select
            BVarChar(If(c.Name.Length > 128, c.Name.Substring(0, 128), c.Name))
        Next
    End Sub

    ' Browse mode: TABNAME (the base tables) and COLINFO (each column's table, key flag and name).
    Public Sub BrowseInfo(cols As List(Of Column))
        Dim tables = cols.Select(Function(c) c.BaseTable).Where(Function(t) Not String.IsNullOrEmpty(t)).Distinct().ToList()
        If tables.Count = 0 Then Return
        B(&HA4) : U16(tables.Sum(Function(t) 3 + 2 * t.Length))
        For Each t In tables
            B(1) : U16(t.Length) : Bytes(Encoding.Unicode.GetBytes(t))
        Next
        Dim info As New TdsWriter
        For i = 0 To cols.Count - 1
            Dim c = cols(i), table = tables.IndexOf(c.BaseTable) + 1
            Dim rename = table > 0 AndAlso c.BaseColumn <> c.Name
            info.B(i + 1) : info.B(table)
            info.B(If(table = 0, 4, 0) Or If(c.IsKey, 8, 0) Or If(rename, &H20, 0))
            If rename Then info.BVarChar(c.BaseColumn)
        Next
        Dim body = info.buf.ToArray()
        B(&HA5) : U16(body.Length) : Bytes(body)
    End Sub

    Public Sub Row(cols As List(Of Column), values As Object())
        B(&HD1)
        For i = 0 To cols.Count - 1
            Dim c = cols(i)
            Dim v = Catalog.Normalize(c, values(i))
            ' When scaling overflows Decimal, Scaled returns Nothing and the value goes out as
            ' NULL in the row, whereas SQL Server does not turn such a value into NULL but fails
            ' with an arithmetic overflow error.
            If c.Kind = ColKind.Numeric AndAlso v IsNot Nothing Then v = Scaled(CDec(v), c.Scale)
            If v Is Nothing Then
                Select Case c.Kind
                    Case ColKind.Binary : U64(-1)
                    Case ColKind.NVarChar : If c.Plp Then U64(-1) Else U16(&HFFFF)
                    Case Else : B(0)
                End Select
                Continue For
            End If
            Select Case c.Kind
                Case ColKind.Int4 : B(4) : U32(CLng(v))
                Case ColKind.Int8 : B(8) : U64(CLng(v))
                Case ColKind.Bit : B(1) : B(If(CBool(v), 1, 0))
                Case ColKind.Float : B(8) : Bytes(BitConverter.GetBytes(CDbl(v)))
                Case ColKind.DateTime
                    Dim d = CDate(v)
                    Dim days = (d.Date - BaseDate).Days
                    Dim ticks = CLng(Math.Round(d.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond))
                    If ticks >= 25920000 Then days += 1 : ticks -= 25920000
                    B(8) : U32(days) : U32(ticks)
                Case ColKind.Numeric
                    Dim bits = CType(v, Integer())
                    B(17) : B(bits(3)) : U32(bits(0)) : U32(bits(1)) : U32(bits(2)) : U32(0)
                Case ColKind.Binary : Plp(CType(v, Byte()))
                Case Else
                    Dim data = Encoding.Unicode.GetBytes(CStr(v))
                    If c.Plp Then Plp(data) Else U16(data.Length) : Bytes(data)
            End Select
        Next
    End Sub

    ' NUMERIC value: the magnitude times 10^scale as a 96-bit integer, and the sign (1 = positive)
    ' in the fourth slot; Nothing when it does not fit.
    Private Shared Function Scaled(d As Decimal, scale As Integer) As Integer()
        Try
            Dim m = Decimal.Truncate(Decimal.Round(Math.Abs(d) * CDec(Math.Pow(10, scale)), 0))
            Dim bits = Decimal.GetBits(m)
            bits(3) = If(d < 0, 0, 1)
            Return bits
        Catch ex As OverflowException
            Return Nothing
        End Try
    End Function

    Private Sub Plp(data As Byte())
        U64(data.Length)
        If data.Length > 0 Then U32(data.Length) : Bytes(data)
        U32(0)
    End Sub
End Class

''' <summary>One client connection, served on its own thread.</summary>
Public Class Session
    Private Shared ReadOnly BaseDate As New Date(1900, 1, 1)
    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private ReadOnly w As New TdsWriter
    Private cat As Catalog
    Private fmtOnly, noCount, browse As Boolean

    Public Sub New(client As TcpClient)
        Me.client = client
        stream = client.GetStream()
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Integer
                Dim data = ReadMessage(type)
                If data Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : w.PreLoginReply() : w.Send(stream)
                    Case &H10 : Login(data)
                    Case &H1
                        Dim r As New TdsReader(data)
                        r.SkipAllHeaders()
                        RunStatements(Encoding.Unicode.GetString(data, r.Pos, data.Length - r.Pos), Nothing, False)
                    Case &H3 : Rpc(data)
                    Case &H6 : w.Done(&HFD, &H20, 0, 0) : w.Send(stream) ' attention: acknowledge
                    Case &HE : w.Done(&HFD, 0, 0, 0) : w.Send(stream)   ' transaction manager: not kept
                    Case Else : Exit Do
                End Select
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine("sqlserver: connection ended: " & ex.Message)
        Finally
            If cat IsNot Nothing Then cat.Dispose()
            client.Close()
        End Try
    End Sub

    ' One whole message: its packets (status bit 1 = end of message) joined. Other status bits
    ' (such as reset connection) are ignored.
    Private Function ReadMessage(ByRef type As Integer) As Byte()
        Dim ms As New MemoryStream
        Dim header(7) As Byte
        Do
            If Not ReadFully(header, 8) Then Return Nothing
            type = header(0)
            Dim payload(((CInt(header(2)) << 8) Or header(3)) - 9) As Byte
            If Not ReadFully(payload, payload.Length) Then Return Nothing
            ms.Write(payload, 0, payload.Length)
            If (header(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Function ReadFully(buffer As Byte(), count As Integer) As Boolean
        Dim got = 0
        While got < count
            Dim n = stream.Read(buffer, got, count - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    ' LOGIN7: any user and password are taken; the database (Initial Catalog) picks the SQLite file.
    Private Sub Login(d As Byte())
        Dim packetSize = BitConverter.ToInt32(d, 8)
        If packetSize < 512 OrElse packetSize > 32767 Then packetSize = 4096
        Dim database = Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, 68), 2 * BitConverter.ToUInt16(d, 70))
        If database = "" Then database = "master"
        Try
            cat = New Catalog(database)
        Catch ex As Exception
            Console.Error.WriteLine("sqlserver: cannot open catalog " & database & ": " & ex.Message)
            w.ErrorToken(4060, "Cannot open database """ & database & """ requested by the login. " & ex.Message)
            w.Done(&HFD, 2, 0, 0) : w.Send(stream)
            Return
        End Try
        w.LoginReply(database, packetSize)
        w.Send(stream)
        ' The requested size is acknowledged in the ENVCHANGE above, but reply packets are then
        ' capped at 4096 bytes, whereas SQL Server sends its packets at the negotiated size.
        w.PacketSize = Math.Min(4096, packetSize)
    End Sub

    ' RPC: sp_executesql (procedure id 10) with the statement, the declarations and the parameters.
    Private Sub Rpc(data As Byte())
        Dim r As New TdsReader(data)
        r.SkipAllHeaders()
        Dim nameLength = r.U16()
        Dim proc = If(nameLength = &HFFFF, "#" & r.U16(), r.Str(nameLength))
        r.U16() ' option flags
        Dim args As New List(Of Object)
        Dim params As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Try
            While r.Pos < data.Length AndAlso data(r.Pos) <> &H80 AndAlso data(r.Pos) <> &HFF
                Dim name = r.Str(r.B())
                r.B() ' status flags (output parameter)
                Dim value = ReadValue(r)
                If name = "" Then args.Add(value) Else params(name) = value
            End While
        Catch ex As Exception
            Fail("Cannot read the RPC parameters: " & ex.Message, True)
            Return
        End Try
        ' Only sp_executesql is carried out, and only when the statement comes as an unnamed
        ' argument: a statement passed by name as @stmt lands in params, leaves args empty and
        ' gets error 2812 here, as does any other procedure, whereas SQL Server accepts the named
        ' form and has other system procedures such as sp_prepexec.
        If (proc = "#10" OrElse proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase)) AndAlso args.Count > 0 Then
            RunStatements(CStr(args(0)), params, True)
        Else
            Fail("Could not find stored procedure '" & proc & "'.", True, 2812)
        End If
    End Sub

    ' A parameter value: TYPE_INFO, then the value in that type's form; Nothing for NULL.
    Private Function ReadValue(r As TdsReader) As Object
        Dim t = r.B()
        Select Case t
            Case &H26, &H68, &H6D, &H6F, &H6E, &H6C, &H6A ' INTN BITN FLTN DATETIMN MONEYN NUMERICN DECIMALN
                r.B() ' maximum length
                Dim scale = 0
                If t = &H6C OrElse t = &H6A Then r.B() : scale = r.B()
                Dim n = r.B()
                If n = 0 Then Return Nothing
                Dim b = r.Bytes(n)
                Select Case t
                    Case &H26 : Return If(n = 1, CLng(b(0)), If(n = 2, CLng(BitConverter.ToInt16(b, 0)), If(n = 4, CLng(BitConverter.ToInt32(b, 0)), BitConverter.ToInt64(b, 0))))
                    Case &H68 : Return b(0) <> 0
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
                    Case &H6F
                        If n = 4 Then Return BaseDate.AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                        Return BaseDate.AddDays(BitConverter.ToInt32(b, 0)).AddTicks(CLng(BitConverter.ToUInt32(b, 4) * TimeSpan.TicksPerSecond / 300.0))
                    Case &H6E
                        Dim units = If(n = 4, CLng(BitConverter.ToInt32(b, 0)), (CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4))
                        Return units / 10000D
                    Case Else
                        Dim m(11) As Byte
                        Array.Copy(b, 1, m, 0, Math.Min(12, n - 1))
                        Return New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), b(0) = 0, CByte(scale))
                End Select
            Case &H28, &H2A ' DATEN, DATETIME2N
                Dim scale = If(t = &H2A, r.B(), 0)
                Dim n = r.B()
                If n = 0 Then Return Nothing
                Dim b = r.Bytes(n)
                Dim dayBytes(3) As Byte
                Array.Copy(b, n - 3, dayBytes, 0, 3)
                Dim result = New Date(1, 1, 1).AddDays(BitConverter.ToInt32(dayBytes, 0))
                If t = &H2A Then
                    Dim tb(7) As Byte
                    Array.Copy(b, 0, tb, 0, n - 3)
                    result = result.AddTicks(CLng(BitConverter.ToInt64(tb, 0) * Math.Pow(10, 7 - scale)))
                End If
                Return result
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD ' NVARCHAR NCHAR BIGVARCHAR BIGCHAR BIGVARBINARY BIGBINARY
                Dim maxLength = r.U16()
                If t <> &HA5 AndAlso t <> &HAD Then r.Bytes(5) ' collation
                Dim raw As Byte()
                If maxLength = &HFFFF Then
                    raw = r.Plp()
                Else
                    Dim n = r.U16()
                    raw = If(n = &HFFFF, Nothing, r.Bytes(n))
                End If
                Return Decode(t, raw)
            Case &H63, &H23, &H22 ' NTEXT TEXT IMAGE
                r.U32() ' maximum length
                If t <> &H22 Then r.Bytes(5)
                Dim n = r.U32()
                Return Decode(t, If(n = UInteger.MaxValue, Nothing, r.Bytes(CInt(n))))
            Case Else
                ' Types outside these cases, such as uniqueidentifier, time or datetimeoffset,
                ' which SQL Server accepts, make Rpc's catch end the call with error 50000.
                Throw New NotSupportedException("parameter type 0x" & t.ToString("X2"))
        End Select
    End Function

    Private Shared Function Decode(type As Integer, raw As Byte()) As Object
        If raw Is Nothing Then Return Nothing
        Select Case type
            Case &HE7, &HEF, &H63 : Return Encoding.Unicode.GetString(raw)
            Case &HA7, &HAF, &H23 : Return Encoding.GetEncoding(28591).GetString(raw)
            Case Else : Return raw
        End Select
    End Function

    ' Runs the statements of a batch (or of sp_executesql) one by one: each gives its result set
    ' and/or DONE (DONEINPROC inside a procedure) with DONE_MORE set until the last one. The
    ' first failing statement ends the batch with an ERROR token.
    Private Sub RunStatements(text As String, params As Dictionary(Of String, Object), inProc As Boolean)
        Dim stmts = TSql.Split(text)
        For i = 0 To stmts.Count - 1
            Dim m = Regex.Match(stmts(i), "^SET\s+(FMTONLY|NOCOUNT|NO_BROWSETABLE)\s+(ON|OFF)\b", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim value = m.Groups(2).Value.ToUpperInvariant() = "ON"
                Select Case m.Groups(1).Value.ToUpperInvariant()
                    Case "FMTONLY" : fmtOnly = value
                    Case "NOCOUNT" : noCount = value
                    Case Else : browse = value
                End Select
            End If
            Dim res As StatementResult
            Try
                res = cat.Execute(stmts(i), params, fmtOnly, browse)
            Catch ex As Exception
                Fail(Catalog.Message(ex) & " [" & stmts(i) & "]", inProc)
                Return
            End Try
            If res.Columns IsNot Nothing Then
                w.ColMetadata(res.Columns)
                If browse Then w.BrowseInfo(res.Columns)
                For Each row In res.Rows
                    w.Row(res.Columns, row)
                Next
            End If
            Dim status = If(inProc OrElse i < stmts.Count - 1, 1, 0)
            If res.Count >= 0 AndAlso (res.Columns IsNot Nothing OrElse Not noCount) Then status = status Or &H10
            w.Done(If(inProc, &HFF, &HFD), status, res.CurCmd, Math.Max(res.Count, 0))
        Next
        If inProc Then
            w.ReturnStatus(0) : w.Done(&HFE, 0, 0, 0)
        ElseIf stmts.Count = 0 Then
            w.Done(&HFD, 0, 0, 0)
        End If
        w.Send(stream)
    End Sub

    ' ERROR token and a final DONE (DONEPROC in a procedure) with the error bit.
    Private Sub Fail(message As String, inProc As Boolean, Optional number As Integer = 0)
        ' Error numbers come from words in the message text and anything unmatched becomes 50000,
        ' where SQL Server would send each error's real number.
        If number = 0 Then
            number = 50000
            For Each pair In {("syntax error", 102), ("no such table", 208), ("no such column", 207), ("UNIQUE constraint", 2627),
                              ("NOT NULL constraint", 515), ("FOREIGN KEY constraint", 547), ("already exists", 2714)}
                If message.IndexOf(pair.Item1, StringComparison.OrdinalIgnoreCase) >= 0 Then number = pair.Item2 : Exit For
            Next
        End If
        Console.Error.WriteLine("sqlserver: error " & number & ": " & message)
        w.ErrorToken(number, message)
        If inProc Then w.ReturnStatus(-1)
        w.Done(If(inProc, &HFE, &HFD), 2, 0, 0)
        w.Send(stream)
    End Sub
End Class
