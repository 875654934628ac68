Imports Xunit
Imports RenvoTix
Imports RenvoTix.ToolTracDataSetTableAdapters

''' <summary>
''' The data layer as the forms call it (Globals.DBMgr, the typed adapters), against the SQL
''' Server stand-in started with the program's schema.
''' </summary>
Public Class DataLayerTests
    Implements IClassFixture(Of SqlServerFixture)

    Private ReadOnly Db As DBControl
    Private ReadOnly Sql As GardeNix.DataAccess
    Private ReadOnly Fx As SqlServerFixture

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test but shares one fixture across them
    ''' all, so UseForProgram runs again before every test.
    ''' </summary>
    Public Sub New(fx As SqlServerFixture)
        Me.Fx = fx
        fx.UseForProgram()
        Db = Globals.DBMgr
        Sql = New GardeNix.DataAccess(GardeNix.DataAccess.enumDBType.SqlServer, fx.ConnectionString)
    End Sub

    ''' <summary>
    ''' Returns the first row of the first result table. It throws if the query returns no row, so
    ''' use it only where a row must exist.
    ''' </summary>
    Private Function Row(sqlText As String) As DataRow
        Return Sql.ExecuteQuery(sqlText).Tables(0).Rows(0)
    End Function

    ''' <summary>
    ''' Every field is filled so that SaveTool has a value for each column. Quantity and
    ''' QtyCheckedInOut both start at 2.
    ''' </summary>
    Private Shared Function NewTool(id As String, zone As String) As ToolRecord
        Return New ToolRecord(id, "Torque wrench " & id) With {.TagID = "TAG-" & id, .SerialNumber = "SN-" & id,
            .ToolStatus = ToolRecord.ToolStatusEnum.CheckedIn, .CurrentZone = zone, .CurrentWorkGroup = "WG-1",
            .Quantity = 2, .QtyCheckedInOut = 2, .LastSeenDateTime = Now, .Remarks = "on the shelf",
            .LastUser = New EmployeeRecord("E-7", "Smith", "Ann", "B-7"), .CurrentFENROZAMonitor = New EmployeeRecord("M-1", "Lee", "Bo", "B-M")}
    End Function

    <Fact>
    Public Sub ToolSavedFoundUpdatedAndDecommissioned()
        Dim tool = NewTool("T-100", "Hangar 1")
        Assert.True(Db.SaveTool(tool))
        Dim saved = Row("Select * from tblTools where ToolID='T-100'")
        Assert.Equal("TAG-T-100", saved("TagID"))
        ' SaveTool stores the status as the enum member's name, as text.
        Assert.Equal("CheckedIn", saved("ToolStatus"))
        Assert.NotNull(Db.LookUpToolByTagID("TAG-T-100"))
        Assert.NotNull(Db.LookupToolByToolID("T-100"))
        ' An unknown tool ID gives Nothing rather than throwing.
        Assert.Null(Db.LookupToolByToolID("T-none"))

        tool.Description = "Torque wrench, long"
        tool.QtyCheckedInOut = 5
        tool.ToolStatus = ToolRecord.ToolStatusEnum.CheckedOut
        Assert.True(Db.SaveTool(tool))
        Dim updated = Row("Select * from tblTools where ToolID='T-100'")
        ' Only QtyCheckedInOut was changed (2 to 5) and Quantity stayed 2, yet the Quantity column
        ' now reads 5. So the saved quantity comes from QtyCheckedInOut.
        Assert.Equal(5, CInt(updated("Quantity")))
        Assert.Equal("CheckedOut", updated("ToolStatus"))
        Assert.Equal("Torque wrench, long", Db.GetToolDescription("T-100"))

        Assert.True(Db.DecommissionTag("TAG-T-100"))
        ' After decommissioning, the status column holds numeric text rather than an enum name, so
        ' it is compared as the string "64".
        Assert.Equal("64", Row("Select ToolStatus from tblTools where ToolID='T-100'")(0))
    End Sub

    <Fact>
    Public Sub ActivityRecordsInsertedAndReadBackByToolAndWithRemarks()
        Dim tool = NewTool("T-200", "Hangar 2")
        Assert.True(Db.SaveTool(tool))
        Assert.True(Db.InsertActivityRecord(tool, "IN"))
        ' The expected text is the Remarks value that NewTool put on the tool.
        Assert.Equal("on the shelf", Db.GetCheckedInRemark(tool))
        Dim dispo As New ActivityRecord With {.ToolRec = tool, .ToolId = "T-200", .TagID = tool.TagID, .Zone = "Hangar 2",
            .EmployeeId = "E-7", .FirstName = "Ann", .LastName = "Smith", .Remarks = "lost in transit",
            .Disposition = ToolRecord.ToolStatusEnum.Lost, .Quantity = 1, .DateOut = Now}
        Assert.True(Db.InsertActivityRecord(dispo, "DCR"))

        Dim byTool = Db.GetActivityLogsByTool("T-200")
        ' Single proves GetActivityLogsByTool returns only the IN row, even though a DCR row for
        ' the same tool exists. Its quantity of 2 comes from the tool.
        Assert.Equal(CStr(CHAR_ACTION_CODE_IN), Assert.Single(byTool).ActionCode)
        Assert.Equal(2, byTool(0).Quantity)
        Dim withRemarks As List(Of ActivityRecord) = Db.GetActivityLogsWithRemarks()
        Dim lost = Assert.Single(withRemarks, Function(a) a.ToolId = "T-200" AndAlso a.Disposition = ToolRecord.ToolStatusEnum.Lost)
        ' The disposition row, inserted with "DCR", reads back with the update action code.
        Assert.Equal(CStr(CHAR_ACTION_CODE_UPDATE), lost.ActionCode)
        Assert.NotNull(lost.ToolRec)

        ' The EntryID read back from the log is the key that addresses the row to update.
        Assert.True(Db.ActivityRecrd_UpdateRemarks(lost.Remarks & " - found", lost.EntryID))
        Assert.Equal("lost in transit - found", Row("Select Remarks from tblToolsUsage where ID=" & lost.EntryID)(0))

        ' An OUT row takes its time in from the tool's IN row.
        Assert.True(Db.InsertActivityRecord(tool, "OUT"))
        Assert.Equal(Row("Select TimeIn from tblToolsUsage where ToolID='T-200' and ActionCode='I'")(0), Row("Select TimeIn from tblToolsUsage where ToolID='T-200' and ActionCode='O'")(0))
    End Sub

    <Fact>
    Public Sub DataAccessKeepingConnectionsOpenStillReleasesEachCallsConnection()
        ' The last argument keeps connections open, but the pool allows only one. If the first
        ' call held its connection, the second call would wait for it and fail after the 5 second
        ' timeout.
        Dim kept As New GardeNix.DataAccess(GardeNix.DataAccess.enumDBType.SqlServer, Fx.ConnectionString & ";Max Pool Size=1;Connect Timeout=5", True)
        For i = 1 To 2
            Assert.Equal(1, CInt(kept.executeScalar("Select 1")))
        Next
    End Sub

    <Fact>
    Public Sub EmployeesInsertedLookedUpUpdatedAndDeleted()
        ' The fifth argument sets the security level to 1. It is changed to 2 later and checked
        ' through byId.
        Assert.True(Db.InsertEmployee(New EmployeeRecord("E-300", "Jones", "Kim", "BADGE-300", 1)))
        Dim found As EmployeeRecord = Nothing
        Assert.True(Db.LookupEmployeeById("E-300", found, False))
        Assert.Equal("Jones", found.LastName)
        Assert.Equal("E-300", Db.LookUpEmployeeByTagID("BADGE-300").EmployeeId)
        Assert.Contains("E-300", Db.GetAllEmployeeIDs())

        Assert.True(Db.UpdateEmployee(New EmployeeRecord("E-300", "Jonas", "Kim", "BADGE-301", 2)))
        ' The one-argument constructor is expected to load the stored employee, which is why it
        ' already shows the updated name and security level.
        Dim byId As New EmployeeRecord("E-300")
        Assert.Equal("Jonas", byId.LastName)
        Assert.Equal(2, byId.EmployeeSecurity)
        Assert.Equal("BADGE-301", Db.GetAllEmployees().Single(Function(e) e.EmployeeId = "E-300").TagID)

        Assert.True(Db.DeleteEmployeeById("E-300"))
        ' Once the employee is deleted, the lookup returns False.
        Assert.False(Db.LookupEmployeeById("E-300", found, False))
    End Sub

    <Fact>
    Public Sub ZonesWorkGroupsAndRemarksAddedListedAndRemoved()
        ' GetZones and GetWorkGroups fill these lists through their arguments.
        Dim zones As List(Of String) = Nothing, groups As List(Of String) = Nothing
        Assert.True(Db.InsertZone("Bay 4"))
        Assert.True(Db.InsertWorkGroup("Night shift"))
        Assert.True(Db.InsertRemark("Needs calibration"))
        Assert.True(Db.GetZones(zones))
        Assert.True(Db.GetWorkGroups(groups))
        Assert.Contains("Bay 4", zones)
        Assert.Contains("Night shift", groups)
        Assert.Contains("Needs calibration", Db.GetAllRemarks())

        Assert.True(Db.DeleteZone("Bay 4"))
        Assert.True(Db.DeleteWorkGroup("Night shift"))
        Assert.True(Db.DeleteRemark("Needs calibration"))
        ' These return values are ignored; the calls only refresh the lists for the checks below.
        Db.GetZones(zones)
        Db.GetWorkGroups(groups)
        Assert.DoesNotContain("Bay 4", zones)
        Assert.DoesNotContain("Night shift", groups)
        Assert.DoesNotContain("Needs calibration", Db.GetAllRemarks())
    End Sub

    <Fact>
    Public Sub PhotosAddedAndRemoved()
        ' Deletion works by file name alone, while the photo was added with a full path. Only the
        ' path's ending is checked here.
        Assert.True(Db.InsertPhotoForTool("T-400", "/media/tools/t400.jpg"))
        Assert.EndsWith("t400.jpg", Assert.Single(Db.GetPhotosForTool("T-400")))
        Assert.True(Db.DeletePhoto("t400.jpg"))
        Assert.Empty(Db.GetPhotosForTool("T-400"))
    End Sub

    <Fact>
    Public Sub TimeInZoneAndInWorkGroupFromInOutPairs()
        Assert.True(Db.InsertEmployee(New EmployeeRecord("E-500", "Park", "Sam", "BADGE-500")))
        Dim day = Today.ToString("yyyy-MM-dd")
        ' Each string closes and reopens the SQL quotes. For example, "IN','<day> 08:00:00" makes
        ' the statement end with ...'WG-5','IN','<day> 08:00:00').
        For Each pair In {"IN','" & day & " 08:00:00", "OUT','" & day & " 09:30:00", "IN','" & day & " 10:00:00", "OUT','" & day & " 10:15:00"}
            Sql.ExecuteNonQuery("Insert into tblUserActivity (UserName, UserID, Zone, WorkGroup, ActionCode, Timestamp) Values('Sam Park','E-500','Bay 5','WG-5','" & pair & "')")
        Next

        ' The IN/OUT pairs give 08:00 to 09:30, which is 90 minutes, and 10:00 to 10:15, which is
        ' 15 minutes, for 105 in total.
        Assert.Equal(105, Db.GetWorkerTimeInZone("E-500", "Bay 5").MinutesInZone)
        Dim stays = Db.TimeInZone("E-500")
        ' TimeInZone gives one entry per stay, in time order.
        Assert.Equal({90, 15}, stays.Select(Function(r) r.TotalMinutes))
        Dim byGroup = Db.TimeInWorkGroup().Single(Function(r) r.WorkGroup = "WG-5")
        Assert.Equal(105, byGroup.TotalMinutes)
        Assert.Equal("Bay 5", byGroup.Zone)
    End Sub

    <Fact>
    Public Sub BackupWritesTheDatabaseToAFile()
        ' A fresh GUID in the file name keeps runs from overwriting each other's backups.
        Dim target = IO.Path.Combine(IO.Path.GetTempPath(), "station-backup-" & Guid.NewGuid().ToString("N") & ".bak")
        Assert.True(Db.BackUpDatabase(target))
        Assert.True(New IO.FileInfo(target).Length > 0)
        IO.File.Delete(target)
    End Sub

    <Fact>
    Public Sub ReportAdaptersFillTheRowsTheStationWrote()
        Dim tool = NewTool("T-600", "Bay 6")
        tool.Contaminated = True
        Db.SaveTool(tool)
        Db.InsertActivityRecord(tool, "IN")
        Dim ds As New ToolTracDataSet

        Dim log As New ActivityLogTableAdapter
        ' Each typed adapter brings its own connection. It is pointed at the configured connection
        ' string so that it reads what Db wrote.
        log.Connection.ConnectionString = App.Configuration.SQLConnectionString
        log.FillByHistory(ds.ActivityLog, Today)
        Dim entry = ds.ActivityLog.Single(Function(r) r.ToolID = "T-600")
        Assert.Equal("Smith", entry.LastName)
        Assert.Equal(1, CInt(entry.Contaminated))
        Assert.Equal("Lee", entry.MonitorNameLast)

        Dim tools As New ToolsTableAdapter
        tools.Connection.ConnectionString = App.Configuration.SQLConnectionString
        tools.FillByZoneLastActiveStatus(ds.Tools, "Bay 6", Today, "CHECKED IN")
        Assert.Equal("T-600", Assert.Single(ds.Tools).Item("ToolID"))
        ' Contains is used instead of Single because ds.Tools may hold more rows for this employee
        ' than the one added here.
        tools.FillByEmployee(ds.Tools, "E-7", Today, Today.AddDays(1))
        Assert.Contains(ds.Tools, Function(r) r.Item("ToolID").ToString = "T-600")

        Dim left = Db.ToolsLeftInZone("Bay 6", Today, Today.AddDays(1))
        Assert.Contains(left, Function(r) r.ToolID = "T-600")

        Dim msg As String = ""
        ' The end of the range is a minute ahead so that the row written just now falls inside it.
        Assert.True(Db.GetControlLogData("Bay 6", "WG-1", Today, Now.AddMinutes(1), ds, msg))
        Assert.Equal("T-600", ds.Tables("ControlLogData").Rows(0)("ToolID"))
    End Sub
End Class
