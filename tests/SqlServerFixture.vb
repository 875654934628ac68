' Helper for tests: starts the SQL Server stand-in (stubs/SqlServer) under Mono on a free port with
' a fresh data folder and the program's schema (003_RenvoTix/src/Schema.sql); stops it on Dispose.
Public Class SqlServerFixture
    Implements IDisposable

    Public Const User As String = "tester"
    Public Const Password As String = "Stand-in#1"
    Public Const Database As String = "StationDb"
    Public ReadOnly Property Port As Integer
    Public ReadOnly Property DataDir As String
    Private ReadOnly Server As Process

    Public Sub New()
        Dim cfg = New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory).Parent ' tests/bin/<cfg>/net48
        Dim root = cfg.Parent.Parent.Parent.FullName
        Dim exe = IO.Path.Combine(root, "stubs", "SqlServer", "bin", cfg.Name, "net48", "SqlServerStandIn.exe")
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        DataDir = IO.Path.Combine(IO.Path.GetTempPath(), "sqlserver-standin-" & Guid.NewGuid().ToString("N"))
        Server = Process.Start(New ProcessStartInfo("mono", String.Format(
            """{0}"" --port {1} --user {2} --password {3} --data ""{4}"" --schema ""{5}""", exe, Port, User, Password, DataDir,
            IO.Path.Combine(root, "003_RenvoTix", "src", "Schema.sql"))) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim deadline = Now.AddSeconds(30)
        Do
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", Port)
                End Using
                Exit Do
            Catch ex As Net.Sockets.SocketException
                If Server.HasExited OrElse Now > deadline Then Throw New InvalidOperationException("The SQL Server stand-in did not start: " & exe, ex)
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Sub

    ''' <summary>Data Source as the program's settings hold it (server,port).</summary>
    Public ReadOnly Property DataSource As String
        Get
            Return "127.0.0.1," & Port
        End Get
    End Property

    Public ReadOnly Property ConnectionString As String
        Get
            Return "Data Source=" & DataSource & ";Initial Catalog=" & Database & ";Persist Security Info=True;User ID=" & User & ";Password=" & Password
        End Get
    End Property

    ''' <summary>Points the program's settings and database manager at this server, as its start does.</summary>
    Public Sub UseForProgram()
        ' Forms made on the test thread must not leave their synchronization context there: a
        ' BackgroundWorker started later would post its completion to a thread that never pumps.
        WindowsFormsSynchronizationContext.AutoInstall = False
        App.Configuration.DBServerName = DataSource
        App.Configuration.DBName = Database
        App.Configuration.DBUserID = User
        App.Configuration.DBPassWord = Password
        App.Configuration.SQLConnectionString = ConnectionString
        Globals.DBMgr = New DBControl(ConnectionString)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Server.HasExited Then Server.Kill()
        Server.WaitForExit(5000)
        Try
            IO.Directory.Delete(DataDir, True)
        Catch ex As IO.IOException
        End Try
    End Sub
End Class
