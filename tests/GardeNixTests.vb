Imports Xunit
Imports GardeNix
Imports GardeNix.DataAccess

Public Class GardeNixTests
    ''' <summary>
    ''' A new GUID-named file under the temp folder for each test, so the database branches never
    ''' share a file.
    ''' </summary>
    Private Shared Function NewDb() As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), "gx" & Guid.NewGuid().ToString("N") & ".db")
    End Function

    ''' <summary>
    ''' Shared by the SQL Server CE and ODBC branches. CREATE reports 0 rows and a two-row INSERT
    ''' reports 2. ExecuteQuery returns a DataSet, and executeScalar returns text, giving "" when no
    ''' row matches.
    ''' </summary>
    Private Shared Sub RunsSql(da As DataAccess)
        Assert.Equal(0, da.ExecuteNonQuery("CREATE TABLE tblZones (ZoneID INTEGER, ZoneName TEXT)"))
        Assert.Equal(2, da.ExecuteNonQuery("INSERT INTO tblZones VALUES (1, 'Crib'), (2, 'Hangar')"))
        Dim ds = da.ExecuteQuery("SELECT ZoneName FROM tblZones ORDER BY ZoneID")
        Assert.Equal("Hangar", ds.Tables(0).Rows(1)("ZoneName").ToString())
        Assert.Equal("2", da.executeScalar("SELECT COUNT(*) FROM tblZones"))
        Assert.Equal("", da.executeScalar("SELECT ZoneName FROM tblZones WHERE ZoneID = 9"))
    End Sub

    <Fact>
    Public Sub SqlServerCeBranchRunsQueryNonQueryAndScalar()
        RunsSql(New DataAccess(enumDBType.SQLServerCE, "Data Source=" & NewDb()))
    End Sub

    <Fact>
    Public Sub OdbcBranchRunsQueryNonQueryAndScalar()
        ' The ODBC branch, run through the SQLite3 driver on a new file.
        RunsSql(New DataAccess(enumDBType.ODBC, "Driver=SQLite3;Database=" & NewDb()))
    End Sub

    <Fact>
    Public Sub SqlServerErrorsKeepTheDriverErrorInside()
        ' Port 1 on the loopback address with a 2-second timeout, so the connection fails quickly.
        Dim da As New DataAccess(enumDBType.SqlServer, "Data Source=127.0.0.1,1;Connect Timeout=2")
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() da.ExecuteSP("", "spGetTools", Nothing))
        ' However the error is wrapped, its innermost exception is still the driver's
        ' SqlException.
        Assert.IsType(Of SqlClient.SqlException)(ex.GetBaseException())
        ' The full error message names the method that failed.
        Assert.Contains("ExecuteSP", Utilities.getFullErrorMessage(ex))
        Assert.False(da.IsConnected(da.ConnectionString))
        ' IsConnected answers False both for an unreachable server and for Nothing.
        Assert.False(da.IsConnected(Nothing))
    End Sub

    <Fact>
    Public Sub EmptyConnectionStringsThrowAndTimeoutResets()
        Assert.ThrowsAny(Of Exception)(Function() New DataAccess(enumDBType.ODBC).ExecuteQuery("SELECT 1"))
        Assert.ThrowsAny(Of Exception)(Function() New DataAccess(enumDBType.SQLServerCE, "").executeScalar("SELECT 1"))
        DataAccess.CommandTimeout = 5
        ' The timeout is shared static state. Resetting it puts back 30 for the other tests.
        DataAccess.ResetCommandTimeout()
        Assert.Equal(30, DataAccess.CommandTimeout)
    End Sub

    <Fact>
    Public Sub UtilitiesWork()
        Dim s = "Torque wrench #4"
        Assert.Equal(s, Utilities.ALPEncryption.DecryptWithALP(Utilities.ALPEncryption.EncryptWithALP(s)))
        Assert.Equal("application/pdf", Utilities.getMIMEType(".pdf"))
        Assert.True(Utilities.RegCreateKey("SOFTWARE\Classes\.GXT"))
        Assert.True(Utilities.RegSetValue("SOFTWARE\Classes\.GXT", "Content Type", "text/gxt"))
        ' The extension is given here without its dot, and the type comes from the registry key
        ' just written.
        Assert.Equal("text/gxt", Utilities.getMIMEType("gxt"))
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        IO.File.WriteAllText(IO.Path.Combine(dir, "a.jpg"), "1")
        IO.File.WriteAllText(IO.Path.Combine(dir, "b.jpg"), "2")
        ' b.jpg already exists, so the move renames the file it moves to b_1.jpg and returns that
        ' name.
        Assert.Equal("b_1.jpg", Utilities.ExtendedFileMove(dir, "a.jpg", dir, "b.jpg"))
        Dim inner As New ArgumentException("x")
        ' The same inner exception instance is returned, not a copy.
        Assert.Same(inner, Utilities.getInnerException(New Exception("y", inner), New ArgumentException()))
    End Sub

    <Fact>
    Public Sub SplashFadesInAndOut()
        ' The worker's own body, run here: a worker thread's window gets no timer under Xvfb once
        ' another thread owns windows, as it does in this test run.
        Utilities.bwSplashy_DoWork(Nothing, Nothing)
        ' Last is used because more than one splash form may be open.
        Dim splash = Application.OpenForms.OfType(Of frmSplash)().Last()
        ' Once the fade in and out is done, the splash is back at zero opacity.
        Assert.Equal(0.0, splash.Opacity)
        splash.Close()
    End Sub
End Class
