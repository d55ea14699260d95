' Stand-in for SQL Server: a small TDS server on 127.0.0.1 that runs T-SQL on SQLite.
' Usage: SqlServer.exe [port (14330)] [SQLite file (in memory)] [folder of the db/*.sql scripts (found above the exe)]
Imports System.Globalization
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Sub Main(args As String())
        CultureInfo.DefaultThreadCurrentCulture = CultureInfo.InvariantCulture
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        ' Defaults to port 14330 rather than SQL Server's usual 1433, and the listener below binds
        ' to loopback only.
        Dim port = If(args.Length > 0, CInt(args(0)), 14330)
        Dim file = If(args.Length > 1 AndAlso args(1) <> "", args(1), ":memory:")
        If file <> ":memory:" AndAlso IO.File.Exists(file) Then IO.File.Delete(file)
        Dim engine As New Engine(file)
        Dim dir = If(args.Length > 2, args(2), Nothing)
        Dim up = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While dir Is Nothing AndAlso up IsNot Nothing
            If Directory.Exists(Path.Combine(up.FullName, "db")) Then dir = Path.Combine(up.FullName, "db")
            up = up.Parent
        End While
        If dir IsNot Nothing Then
            For Each f In Directory.GetFiles(dir, "*.sql").OrderBy(Function(x) x, StringComparer.Ordinal)
                engine.RunScript(IO.File.ReadAllText(f), Path.GetFileName(f))
            Next
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1," & port)
        Dim id = 50
        Do
            Dim client = listener.AcceptTcpClient()
            id += 1
            Dim session As New TdsSession(client, engine, id)
            Dim t As New Thread(AddressOf session.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub
End Module
