Imports System.Reflection
Imports Xunit
Imports RenvoTix

''' <summary>
''' Calls into frmMain the way its controls and the reader do: its handlers are private, so they
''' are reached by name. The form is never shown (its Load runs the licence check, which refuses
''' here and ends the program).
''' </summary>
Friend Module Station
    Public Function Run(target As Object, name As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

    Public Sub Click(target As Object, handler As String)
        Run(target, handler, Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>A tag read by the RFID reader.</summary>
    Public Sub Scan(f As frmMain, tag As String)
        Run(f, "ProcessTagID", New List(Of String) From {tag})
    End Sub

    ''' <summary>Answers the badge wait dialog with a badge tag read by the reader.</summary>
    Public Function Badge(f As frmMain, tag As String) As Action(Of Form)
        Return Sub(w) Scan(f, tag)
    End Function

    ''' <summary>Answers the typed-badge dialog (frmReadBadge).</summary>
    Public Function TypeBadge(id As String) As Action(Of Form)
        Return Sub(b)
                   CType(b, frmReadBadge).txtBadgeNumber.Text = id
                   Dialogs.Click("Login")(b)
               End Sub
    End Function

    Public Sub UseDatabase(fx As SqlServerFixture)
        App.Configuration.DBServerName = fx.DataSource
        App.Configuration.DBName = SqlServerFixture.Database
        App.Configuration.DBUserID = SqlServerFixture.User
        App.Configuration.DBPassWord = SqlServerFixture.Password
        App.Configuration.SQLConnectionString = fx.ConnectionString
        Globals.DBMgr = New DBControl(fx.ConnectionString)
    End Sub

    Public Function Query(sqlText As String) As DataTable
        Return New GardeNix.DataAccess(GardeNix.DataAccess.enumDBType.SqlServer, App.Configuration.SQLConnectionString).ExecuteQuery(sqlText).Tables(0)
    End Function
End Module

''' <summary>
''' The station jobs (J3-J15) on the default frmMain, set up as the start leaves it (setMainForm)
''' with zone Hangar 1 and work group Wing, on a database seeded through DBControl.
''' </summary>
Public Class StationTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly f As frmMain

    Public Sub New(fx As SqlServerFixture)
        Station.UseDatabase(fx)
        Dim db = Globals.DBMgr
        db.InsertZone("Hangar 1")
        db.InsertWorkGroup("Wing")
        If db.LookUpEmployeeByTagID("BADGE-1") Is Nothing Then db.InsertEmployee(New EmployeeRecord("E-1", "Ray", "Al", "BADGE-1", 1))
        App.Configuration.LastZone = "Hangar 1"
        App.Configuration.StationType = "RENVOTIX"
        App.Configuration.PCMediaStoragePath = IO.Path.Combine(fx.DataDir, "media") & IO.Path.DirectorySeparatorChar
        Globals.CurrentUsers = New List(Of EmployeeRecord)
        f = RenvoTix.My.MyProject.Forms.frmMain
        f.tmrStartUp.Enabled = False
        Station.Run(f, "setMainForm")
        f.tcMain.SelectedTab = f.tcMain.TabPages(0)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RenvoTix.My.MyProject.Forms.frmMain = Nothing
    End Sub

    <Fact>
    Public Sub FirstStartMakesDBAdminWhoSignsInWithAdminMenusAndSignsOut()
        For Each id In Globals.DBMgr.GetAllEmployeeIDs()
            Globals.DBMgr.DeleteEmployeeById(id)
        Next
        Using d As New Dialogs(Dialogs.Click("OK"), Station.TypeBadge("DBAdmin"))
            Station.Run(f, "tmrStartUp_Tick", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal("DBAdmin", Globals.CurrentUsers.Single().EmployeeId)
        Assert.True(f.SettingsToolStripMenuItem.Enabled)
        Assert.True(f.btnCheckInTools.Enabled)
        Click(f, "SignOutToolStripMenuItem1_Click")
        Assert.Empty(Globals.CurrentUsers)
        Assert.False(f.SettingsToolStripMenuItem.Enabled)
        Assert.Equal({"Login", "LOGOUT"}, Query("Select ActionCode from tblUserActivity where UserID='DBAdmin' order by ID").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
    End Sub
End Class
