' Stand-in for SQL Server: serves the program's database qe_creator over TDS on 127.0.0.1, production on
' port 1433 and development on 48030 (frmLogin's ckServer), each from its own SQLite file (see README.md).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Module Program
    Private logFile As String
    Private ReadOnly logLock As New Object

    Sub Main(args As String())
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        Dim dataDir = Path.Combine(AppContext.BaseDirectory, "data")
        Dim schemaDir As String = Nothing
        Dim ports As New Dictionary(Of Integer, String) From {{1433, "qe_creator.db"}, {48030, "qe_creator_dev.db"}}
        Dim i = 0
        While i < args.Length
            Select Case args(i).ToLowerInvariant()
                Case "--data" : i += 1 : dataDir = args(i)
                Case "--schema" : i += 1 : schemaDir = args(i)
                Case "--prod" : i += 1 : ports = Renumber(ports, 0, CInt(args(i)))
                Case "--dev" : i += 1 : ports = Renumber(ports, 1, CInt(args(i)))
                Case Else
                    Console.Error.WriteLine("usage: SqlServer [--data DIR] [--schema DIR with *.sql] [--prod PORT] [--dev PORT]")
                    Environment.Exit(2)
            End Select
            i += 1
        End While
        If ports.Values.Any(Function(f) Not File.Exists(Path.Combine(dataDir, f))) Then schemaDir = If(schemaDir, FindSchema())
        Directory.CreateDirectory(dataDir)
        logFile = Path.Combine(dataDir, "rejected.log")
        For Each kv In ports
            Dim db As New Engine(Path.Combine(dataDir, kv.Value), schemaDir, kv.Value & ":" & kv.Key)
            Dim listener As New TcpListener(IPAddress.Loopback, kv.Key)
            listener.Start()
            Dim t As New Thread(Sub()
                                    Do
                                        Dim c = listener.AcceptTcpClient()
                                        c.NoDelay = True
                                        ' Each connection gets its own thread, but all sessions on
                                        ' a port are handed this one Engine, whose Execute holds a
                                        ' lock for the whole batch, so batches on a port run one
                                        ' at a time, unlike on SQL Server.
                                        Dim session As New TdsSession(c, db)
                                        Dim worker As New Thread(AddressOf session.Run) With {.IsBackground = True}
                                        worker.Start()
                                    Loop
                                End Sub) With {.IsBackground = True}
            t.Start()
            Console.WriteLine("listening on 127.0.0.1:{0} ({1})", kv.Key, Path.Combine(dataDir, kv.Value))
        Next
        Console.WriteLine("ready; rejected statements go to {0}", logFile)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Function Renumber(ports As Dictionary(Of Integer, String), index As Integer, port As Integer) As Dictionary(Of Integer, String)
        Dim l = ports.ToList()
        l(index) = New KeyValuePair(Of Integer, String)(port, l(index).Value)
        Return l.ToDictionary(Function(x) x.Key, Function(x) x.Value)
    End Function

    ''' <summary>src/Database of the repository that holds this program (or the current directory).</summary>
    Private Function FindSchema() As String
        For Each start In {AppContext.BaseDirectory, Directory.GetCurrentDirectory()}
            Dim d = New DirectoryInfo(start)
            While d IsNot Nothing
                Dim c = Path.Combine(d.FullName, "src", "Database")
                If Directory.Exists(c) Then Return c
                d = d.Parent
            End While
        Next
        Throw New DirectoryNotFoundException("src/Database not found; give --schema DIR")
    End Function

    ''' <summary>Every statement the stand-in cannot run goes to stderr and to rejected.log.</summary>
    Public Sub LogReject(db As String, tsql As String, sqlite As String, message As String)
        Dim text = String.Format("{0:yyyy-MM-dd HH:mm:ss} [{1}] REJECTED: {2}{3}  T-SQL:  {4}{3}  SQLite: {5}{3}",
                                 DateTime.Now, db, message, Environment.NewLine, tsql.Replace(vbLf, vbLf & "          "), sqlite)
        SyncLock logLock
            Console.Error.Write(text)
            If logFile IsNot Nothing Then File.AppendAllText(logFile, text)
        End SyncLock
    End Sub
End Module
