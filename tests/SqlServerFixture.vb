' Starts the SQL Server stand-in (stubs/SqlServer, built beside Tests.dll) with a fresh in-memory database for the tests
' of the "Database" collection, on a free port of 127.0.0.1 that the program's connection setting is pointed at for
' this run, and stops it at the end.
Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets

Public Class SqlServerFixture
    Implements IDisposable
    Private ReadOnly _server As Process

    Public Sub New()
        ' Mono's save and open dialogs fall back to the home folder's Desktop and, where it is missing, stop on a message.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        Dim settings = Reflection.Assembly.Load("App").GetType("My.MySettings").GetProperty("Default").GetValue(Nothing)
        settings("ConnectionString") = New SqlClient.SqlConnectionStringBuilder(CStr(settings("ConnectionString"))) With {.DataSource = "127.0.0.1," & port}.ConnectionString
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServer.exe")
        _server = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & port) With {.UseShellExecute = False})
        Dim until = DateTime.Now.AddSeconds(60)
        While Not Answers(port)
            If _server.HasExited OrElse DateTime.Now > until Then Throw New InvalidOperationException("The SQL Server stand-in did not start.")
            Threading.Thread.Sleep(200)
        End While
    End Sub

    Private Shared Function Answers(port As Integer) As Boolean
        Try
            Using c As New TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _server.HasExited Then _server.Kill()
        _server.WaitForExit()
    End Sub
End Class

<CollectionDefinition("Database")>
Public Class DatabaseCollection
    Implements ICollectionFixture(Of SqlServerFixture)
End Class
