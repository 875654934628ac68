' Helper for tests: starts an SMTP server on this machine (Debian's python3-aiosmtpd, its Mailbox
' handler writing a fresh maildir) on a free port; stops it on Dispose. Messages gives the raw text of each message that arrived.
Public Class SmtpFixture
    Implements IDisposable

    Public ReadOnly Property Port As Integer
    Public ReadOnly Property MailDir As String
    Private ReadOnly Server As Process

    Public Sub New()
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        MailDir = IO.Path.Combine(IO.Path.GetTempPath(), "smtp-maildir-" & Guid.NewGuid().ToString("N"))
        Server = Process.Start(New ProcessStartInfo("/usr/bin/python3", String.Format(
            "-m aiosmtpd -n -l 127.0.0.1:{0} -c aiosmtpd.handlers.Mailbox ""{1}""", Port, MailDir)) With {.UseShellExecute = False})
        Dim deadline = Now.AddSeconds(20)
        Do
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", Port)
                End Using
                Exit Do
            Catch ex As Net.Sockets.SocketException
                If Server.HasExited OrElse Now > deadline Then Throw New InvalidOperationException("aiosmtpd did not start", ex)
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Sub

    ''' <summary>The server name as the program's settings hold it (host:port).</summary>
    Public ReadOnly Property ServerName As String
        Get
            Return "localhost:" & Port
        End Get
    End Property

    ''' <summary>The messages received so far, oldest first.</summary>
    Public Function Messages() As List(Of String)
        Dim dir = IO.Path.Combine(MailDir, "new")
        If Not IO.Directory.Exists(dir) Then Return New List(Of String)
        Return IO.Directory.GetFiles(dir).OrderBy(Function(f) IO.File.GetLastWriteTimeUtc(f)).Select(Function(f) IO.File.ReadAllText(f)).ToList()
    End Function

    ''' <summary>Waits up to ten seconds for count messages.</summary>
    Public Function WaitFor(count As Integer) As List(Of String)
        Dim deadline = Now.AddSeconds(10)
        While Messages().Count < count AndAlso Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        End While
        Return Messages()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Server.HasExited Then Server.Kill()
        Server.WaitForExit(5000)
        Try
            IO.Directory.Delete(MailDir, True)
        Catch ex As IO.IOException
        End Try
    End Sub
End Class
