' Stand-in for Microsoft SQL Server: a small TDS server that hands the statements on to SQLite,
' written from the public [MS-TDS] specification. This file: command line, the TDCS
' installation's registry values, and the listener (one thread per connection).
'
'   SqlServer.exe [--port N] [--data DIR] [--schema FILE]     serve on 127.0.0.1:N (1433)
'   SqlServer.exe --load FILE                                  run a T-SQL script on catalog TDCS, exit
'   SqlServer.exe --setup                                      write the registry values, exit
'
' DIR (default: "data" beside the exe) holds one SQLite file per catalog, <catalog>.sqlite; a
' missing TDCS catalog is created from FILE (default: src/Database/TDCS.sql, searched for upward
' from the exe's folder).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Microsoft.Win32

Module Program
    Function Main(args As String()) As Integer
        Dim exeDir = AppDomain.CurrentDomain.BaseDirectory
        Dim port = 1433, load As String = Nothing, setupOnly = False
        Catalog.DataDir = Path.Combine(exeDir, "data")
        Catalog.SchemaFile = FindUpward(exeDir, Path.Combine("src", "Database", "TDCS.sql"))
        Dim i = 0
        While i < args.Length
            Dim hasValue = i + 1 < args.Length
            Select Case args(i)
                Case "--port" : If hasValue Then i += 1 : port = CInt(args(i))
                Case "--data" : If hasValue Then i += 1 : Catalog.DataDir = Path.GetFullPath(args(i))
                Case "--schema" : If hasValue Then i += 1 : Catalog.SchemaFile = Path.GetFullPath(args(i))
                Case "--load" : If hasValue Then i += 1 : load = Path.GetFullPath(args(i))
                Case "--setup" : setupOnly = True
                Case Else
                    Console.Error.WriteLine("usage: SqlServer.exe [--port N] [--data DIR] [--schema FILE] [--load FILE] [--setup]")
                    Return 2
            End Select
            i += 1
        End While

        SetupRegistry(port)
        If setupOnly Then Return 0
        If load IsNot Nothing Then
            Try
                Using cat As New Catalog("TDCS")
                    cat.RunScript(load)
                End Using
                Return 0
            Catch ex As Exception
                Console.Error.WriteLine("sqlserver: " & ex.Message)
                Return 1
            End Try
        End If

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        Try
            listener.Start()
        Catch ex As SocketException
            Console.Error.WriteLine("sqlserver: cannot listen on 127.0.0.1:" & port & ": " & ex.Message)
            Return 1
        End Try
        Do
            Dim client = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim session As New Session(client)
            Dim t As New Thread(AddressOf session.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Function

    Private Function FindUpward(dir As String, relative As String) As String
        Dim d = New DirectoryInfo(dir)
        While d IsNot Nothing
            Dim candidate = Path.Combine(d.FullName, relative)
            If File.Exists(candidate) Then Return candidate
            d = d.Parent
        End While
        Return Nothing
    End Function

    ' The TDCS installation's settings, read by the program under HKEY_LOCAL_MACHINE (Mono keeps
    ' them under /etc/mono/registry when run as root). A value is only written when missing, so a
    ' user's own value stays; a Server_Name this stand-in wrote before follows the port.
    Private Sub SetupRegistry(port As Integer)
        Dim server = If(port = 1433, "localhost", "localhost," & port)
        Try
            Put("SOFTWARE\TDCS-SQL", "Server_Name", server, "^localhost(,\d+)?$")
            Put("Options", "OwnerName", "TDCS")
            Put("MeasurementD", "True", "vehicle_statusID = 1")
            Put("MeasurementD", "False", "driver_statusID = 1")
        Catch ex As Exception
            Console.Error.WriteLine("sqlserver: cannot write the registry values: " & ex.Message)
        End Try
    End Sub

    Private Sub Put(key As String, name As String, value As String, Optional replacePattern As String = Nothing)
        Using k = Registry.LocalMachine.CreateSubKey(key)
            Dim old = k.GetValue(name)
            If old Is Nothing OrElse (replacePattern IsNot Nothing AndAlso
                                      Text.RegularExpressions.Regex.IsMatch(old.ToString(), replacePattern)) Then
                If value <> CStr(old) Then k.SetValue(name, value)
            End If
            k.Flush()
        End Using
    End Sub
End Module
