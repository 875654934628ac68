Imports Xunit
Imports RenvoTix
Imports DevExpress.XtraReports.UI

''' <summary>
''' The reports (J16-J31) as a user runs them, from their menus and forms, on a database seeded
''' through DBControl: the dialog answerer takes the report from its preview window and closes it.
''' </summary>
Public Class ReportsTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' The program's own data manager, used to seed tools, employees and calibration dates.
    ''' </summary>
    Private ReadOnly Db As DBControl
    ''' <summary>
    ''' Direct SQL on the fixture's database, used for rows DBControl isn't used for here and to
    ''' move timestamps.
    ''' </summary>
    Private ReadOnly Sql As GardeNix.DataAccess

    ''' <summary>
    ''' The report range runs from today to tomorrow, so rows stamped during the test fall inside
    ''' it. Every test starts from this range, because xUnit builds a new instance for each test.
    ''' </summary>
    Public Sub New(fx As SqlServerFixture)
        fx.UseForProgram()
        App.Configuration.BeginDate = Today
        App.Configuration.EndDate = Today.AddDays(1)
        Db = Globals.DBMgr
        Sql = New GardeNix.DataAccess(GardeNix.DataAccess.enumDBType.SqlServer, fx.ConnectionString)
    End Sub

    ''' <summary>A tool saved in zone with status, and its activity row (OUT when checked out, else IN).</summary>
    Private Function Seed(id As String, zone As String, status As ToolRecord.ToolStatusEnum, Optional group As String = "WG-1") As ToolRecord
        Dim t As New ToolRecord(id, "Wrench " & id) With {.TagID = "TAG-" & id, .SerialNumber = "SN-" & id, .ToolStatus = status,
            .CurrentZone = zone, .CurrentWorkGroup = group, .CalDueDate = Today.AddYears(1), .Quantity = 1, .QtyCheckedInOut = 1, .LastSeenDateTime = Now,
            .LastUser = New EmployeeRecord("E-1", "Smith", "Ann", "B-1"), .CurrentFENROZAMonitor = New EmployeeRecord("M-1", "Lee", "Bo", "B-M")}
        Assert.True(Db.SaveTool(t))
        ' The activity row's code follows the tool's status: OUT for CheckedOut, IN for every
        ' other status.
        Assert.True(Db.InsertActivityRecord(t, If(status = ToolRecord.ToolStatusEnum.CheckedOut, "OUT", "IN")))
        Return t
    End Function

    ''' <summary>An employee's IN and OUT rows in a zone and work group, at the given times of today.</summary>
    Private Sub Stays(id As String, zone As String, group As String, ParamArray times As String())
        ' Rows alternate IN at even indexes and OUT at odd ones, each stamped with today's date
        ' followed by the given time. For example, "08:00:00", "09:30:00" makes one 90-minute
        ' stay.
        Assert.True(Db.InsertEmployee(New EmployeeRecord(id, "Park", id, "BADGE-" & id)))
        For i = 0 To times.Length - 1
            Sql.ExecuteNonQuery("Insert into tblUserActivity (UserName, UserID, Zone, WorkGroup, ActionCode, Timestamp) Values('" & id & "','" & id &
                "','" & zone & "','" & group & "','" & If(i Mod 2 = 0, "IN", "OUT") & "','" & Today.ToString("yyyy-MM-dd ") & times(i) & "')")
        Next
    End Sub

    ''' <summary>Runs what opens the report preview, answering first the dialogs given; returns the report.</summary>
    Friend Shared Function Report(Of T As XtraReport)(run As Action, ParamArray before As Action(Of Form)()) As T
        Dim rpt As T = Nothing
        ' The dialogs in before are answered first. The last answer expects the preview window,
        ' takes the report from its Tag and closes it. If no preview opens, rpt stays Nothing.
        Using d As New Dialogs(before.Concat(New Action(Of Form)() {Sub(f)
                                                                         rpt = DirectCast(f.Tag, T)
                                                                         f.Close()
                                                                     End Sub}).ToArray())
            ' run blocks while its modal dialogs are open. They are answered from the answerer's
            ' timer, which keeps ticking inside their loops.
            run()
        End Using
        Return rpt
    End Function

    ''' <summary>Clicks a menu item of a main form that is never shown (its start-up timer is let go with it).</summary>
    Private Shared Sub ClickMenu(item As Func(Of frmMain, ToolStripMenuItem))
        ' The form is never shown, and Using disposes it once the menu item's handler returns.
        Using f As New frmMain
            item(f).PerformClick()
        End Using
    End Sub

    Private Shared Function FromMenu(Of T As XtraReport)(item As Func(Of frmMain, ToolStripMenuItem), zone As String) As T
        ' The zone is set in Globals before the menu item runs, and the reports below list only
        ' that zone.
        Globals.CurrentZone = zone
        Return Report(Of T)(Sub() ClickMenu(item))
    End Function

    ''' <summary>An HTML report of clsReports, which shows a message box instead when it fails.</summary>
    Private Shared Function Html(report As Func(Of clsReports, String)) As String
        ' Any message box here means the report failed. Asserting on the joined Seen text puts
        ' every message into the failure output.
        Using d As New Dialogs()
            ' Assigning to the function's name sets its return value.
            Html = report(New clsReports())
            Assert.Equal("", String.Join(vbLf, d.Seen))
        End Using
    End Function

    ''' <summary>
    ''' One string per row from the given column, ToolID by default.
    ''' </summary>
    Private Shared Function Ids(table As DataTable, Optional column As String = "ToolID") As String()
        Return table.Rows.Cast(Of DataRow)().Select(Function(r) r(column).ToString()).ToArray()
    End Function

    <Fact>
    Public Sub ItemsCheckedInListsOnlyToolsCheckedInToTheZoneSinceBeginDate()
        ' CI-2 is in another zone and CI-3 is checked out, so CI-1 is the only tool listed.
        Seed("CI-1", "Bay 1", ToolRecord.ToolStatusEnum.CheckedIn)
        Seed("CI-2", "Bay 9", ToolRecord.ToolStatusEnum.CheckedIn)
        Seed("CI-3", "Bay 1", ToolRecord.ToolStatusEnum.CheckedOut)
        Dim rpt = FromMenu(Of rptCheckedIn)(Function(f) f.ItemsCheckedInToolStripMenuItem, "Bay 1")
        Assert.Equal({"CI-1"}, Ids(rpt.ToolTracPriteMexDataSet1.Tools))
        Assert.Equal("ITEMS CHECKED IN REPORT - Bay 1", rpt.xrlblReportTitle.Text)
        Assert.Equal(Today.ToShortDateString, rpt.xrlblBeginDate.Text)
        ' With the begin date set to tomorrow, today's check-in falls outside the range and the
        ' report is empty.
        App.Configuration.BeginDate = Today.AddDays(1)
        Assert.Empty(FromMenu(Of rptCheckedIn)(Function(f) f.ItemsCheckedInToolStripMenuItem, "Bay 1").ToolTracPriteMexDataSet1.Tools)
    End Sub

    <Fact>
    Public Sub ItemsCheckedOutListsTheZonesCheckedOutTools()
        Seed("CO-1", "Bay 2", ToolRecord.ToolStatusEnum.CheckedOut)
        Seed("CO-2", "Bay 2", ToolRecord.ToolStatusEnum.CheckedIn)
        ' The checked-out report reuses the checked-in report's class. It differs in its rows and
        ' in the label for who handled the tool.
        Dim rpt = FromMenu(Of rptCheckedIn)(Function(f) f.ItemsCheckedOutToolStripMenuItem, "Bay 2")
        Assert.Equal({"CO-1"}, Ids(rpt.ToolTracPriteMexDataSet1.Tools))
        Assert.Equal("Checked Out By", rpt.xrlblChkedBy.Text)
    End Sub

    <Fact>
    Public Sub AllItemsAllZonesListsEveryZonesToolsActiveSinceBeginDate()
        Seed("AA-1", "Bay 3", ToolRecord.ToolStatusEnum.CheckedIn)
        Seed("AA-2", "Bay 13", ToolRecord.ToolStatusEnum.CheckedOut)
        Seed("AA-3", "Bay 3", ToolRecord.ToolStatusEnum.CheckedIn)
        ' AA-3's usage row is moved far into the past, before the begin date, so it drops out.
        ' AA-2, from another zone, stays listed because this report covers every zone.
        Sql.ExecuteNonQuery("Update tblToolsUsage set Timestamp='2000-01-01' where ToolID='AA-3'")
        Dim rpt = FromMenu(Of rptAllItemsAllZones1)(Function(f) f.AllItemsAllZonesMenuItem, "Bay 3")
        Dim listed = Ids(rpt.ToolTracPriteMexDataSet1.Tools)
        Assert.Contains("AA-1", listed)
        Assert.Contains("AA-2", listed)
        Assert.DoesNotContain("AA-3", listed)
        Assert.Equal(Today.ToShortDateString, rpt.xrlblBeginDate.Text)
    End Sub

    <Fact>
    Public Sub HistoryListsTheActivitySinceBeginDateWithItsLabels()
        Seed("H-1", "Bay 4", ToolRecord.ToolStatusEnum.CheckedIn)
        Dim rpt = FromMenu(Of rptHistory)(Function(f) f.HistoryToolStripMenuItem, "Bay 4")
        ' Single also checks that the seeded tool has exactly one activity row.
        Dim row = rpt.ToolTracPriteMexDataSet1.ActivityLog.Single(Function(r) r.ToolID = "H-1")
        Assert.Equal("Wrench H-1", row.lblDescription)
        Assert.StartsWith("Smith", row.LastName)
        Assert.StartsWith("Lee", row.MonitorNameLast)
        Assert.Equal(Today.ToShortDateString, rpt.xrlblBeginDate.Text)
    End Sub

    <Fact>
    Public Sub ToolReportsOfHiddenStatusOpenAndTheirHtmlTwinsListTheTools()
        ' The menu reports pass hidden status and zone arguments: they open, with their dates.
        Assert.Equal(Today.ToShortDateString, FromMenu(Of rptCheckedIn)(Function(f) f.LostItemsToolStripMenuItem, "Bay 5").xrlblBeginDate.Text)
        ' The contaminated and lost reports show BeginDate. The long-term storage report shows a
        ' fixed literal date instead.
        Assert.Equal(Today.ToShortDateString, FromMenu(Of rptCheckedIn)(Function(f) f.ContaminatedItemsToolStripMenuItem, "Bay 5").xrlblBeginDate.Text)
        Assert.Equal(CStr(#1/1/1900#), FromMenu(Of rptCheckedIn)(Function(f) f.LongTermStorageItemsToolStripMenuItem, "Bay 5").xrlblBeginDate.Text)
        ' The calibration report's label holds the date that is CalibrationChkDays from now.
        Assert.Contains(Now.AddDays(App.Configuration.CalibrationChkDays).ToShortDateString,
                        FromMenu(Of rptCalDue)(Function(f) f.CalDueToolStripMenuItem, "Bay 5").xrlblBeginDate.Text)
        ' Their HTML twins: the activity ones list the seeded rows (tool lists rest on ToolRecord's
        ' hidden column names, see CalibrationExceptionReport below).
        Seed("EX-1", "Bay 5", ToolRecord.ToolStatusEnum.CheckedOut, "WG-EX")
        ' One 30-minute stay in Bay 5 in WG-EX, so the employee reports have a row to show.
        Stays("E-5", "Bay 5", "WG-EX", "07:00:00", "07:30:00")
        Globals.CurrentZone = "Bay 5"
        Assert.Contains("WG-EX", Html(Function(r) r.ExceptionLog()))
        Assert.Contains("WG-EX", Html(Function(r) r.History()))
        ' These reports are only checked for finishing their table without a message box.
        For Each report As Func(Of clsReports, String) In {Function(r) r.ContaminatedItems(), Function(r) r.TimeInZoneByEmployee(), Function(r) r.TimeInZoneByWorkGroup()}
            Assert.EndsWith("</table>", Html(report))
        Next
    End Sub

    <Fact>
    Public Sub ItemsLeftInZoneListsCheckedInToolsWithWhoLeftThem()
        ' Of the four tools, only L-1 qualifies. L-2 is checked out, L-3 is in another zone, and
        ' L-4's usage row is moved below to a date after EndDate.
        Seed("L-1", "Bay 6", ToolRecord.ToolStatusEnum.CheckedIn)
        Seed("L-2", "Bay 6", ToolRecord.ToolStatusEnum.CheckedOut)
        Seed("L-3", "Bay 16", ToolRecord.ToolStatusEnum.CheckedIn)
        Seed("L-4", "Bay 6", ToolRecord.ToolStatusEnum.CheckedIn)
        Sql.ExecuteNonQuery("Update tblToolsUsage set Timestamp='2999-01-01' where ToolID='L-4'")
        Dim rpt = FromMenu(Of rptItemsLeftInZone)(Function(f) f.ItemsLeftInZoneToolStripMenuItem, "Bay 6")
        Dim row = rpt.ToolTracPriteMexDataSet1.tblToolsLeftInZone.Single()
        Assert.Equal("L-1", row.ToolID)
        ' The action code is the program's IN character, turned into text.
        Assert.Equal(CStr(CHAR_ACTION_CODE_IN), row.ActionCode)
        Assert.Equal("Ann", row.FirstName)
        Assert.StartsWith("Smith", rpt.xrlblConsumedBy.Text)
        Assert.Equal(App.Configuration.EndDate.ToShortDateString, rpt.xrlblEndDate.Text)
        ' The HTML version lists tag IDs and, like the preview, leaves out the other zone's tool.
        Dim page = Html(Function(r) r.ItemsLeftInZone())
        Assert.Contains("TAG-L-1", page)
        Assert.DoesNotContain("TAG-L-3", page)
    End Sub

    <Fact>
    Public Sub CalibrationExceptionReportFindsAnExpiredToolAndNotACurrentOne()
        ' A listed tool's fields are read through ToolRecord's hidden column names, so the row itself
        ' ends in the report's error message: what shows is whether the report found a tool.
        Seed("CAL-2", "Bay 7", ToolRecord.ToolStatusEnum.CheckedIn)
        ' This tool is due one day past the check window, so it is not an exception and the report
        ' finds no tools.
        Db.SetCalDates("CAL-2", Today, Today.AddDays(App.Configuration.CalibrationChkDays + 1))
        Assert.Contains("No Tools Found!", Html(Function(r) r.CalibrationExceptionReport()))
        Seed("CAL-1", "Bay 7", ToolRecord.ToolStatusEnum.CheckedIn)
        ' This one was due yesterday, so the report now finds a tool.
        Db.SetCalDates("CAL-1", Today.AddYears(-1), Today.AddDays(-1))
        ' The answerer stands alone here instead of using Html, because this report shows a
        ' message box when it lists a tool, and Html would fail on it.
        Using d As New Dialogs()
            Assert.DoesNotContain("No Tools Found!", New clsReports().CalibrationExceptionReport())
        End Using
    End Sub

    <Fact>
    Public Sub ToolToEmployeeListsTheToolsTheChosenEmployeeLastHandled()
        Assert.True(Db.InsertEmployee(New EmployeeRecord("E-26", "Ward", "Lou", "BADGE-26")))
        Dim t = Seed("TE-1", "Bay 8", ToolRecord.ToolStatusEnum.CheckedIn)
        ' The last user is set to a record built from the ID alone, then the tool is saved again.
        t.LastUser = New EmployeeRecord("E-26")
        Db.SaveTool(t)
        Dim rpt = Report(Of rptEmployeeTools)(Sub() ClickMenu(Function(m) m.EmployeeToolToolStripMenuItem),
            Sub(f)
                Dim combo = DirectCast(f, frmRptActivityByEmployee).cboEmployees
                ' The combo item is found by the Name of an EmployeeRecord built from the same ID.
                combo.SelectedIndex = combo.Items.IndexOf(New EmployeeRecord("E-26").Name)
                ' The clicks are posted so that this answer returns first. Create Report then
                ' opens the preview, which Report's final answer takes, and Exit closes the
                ' employee form afterwards.
                f.BeginInvoke(Sub()
                                  Dialogs.Click("Create Report")(f) ' its preview is the next dialog
                                  Dialogs.Click("Exit")(f)
                              End Sub)
            End Sub)
        Assert.Equal({"TE-1"}, Ids(rpt.ToolTracPriteMexDataSet1.Tools))
    End Sub

    <Fact>
    Public Sub ToolsAssignedToUserListsTheUsersCheckedInTools()
        Assert.True(Db.InsertEmployee(New EmployeeRecord("E-27", "Ray", "Jo", "BADGE-27")))
        Dim t = Seed("TA-1", "Bay 9", ToolRecord.ToolStatusEnum.CheckedIn)
        t.LastUser = New EmployeeRecord("E-27")
        Db.SaveTool(t)
        ' The station type is set in Globals before the menu item runs.
        Globals.StationType = StationTypeEnum.RENVOTIX
        Dim listed As String() = Nothing
        Using d As New Dialogs(Sub(f)
                                   Dim a = DirectCast(f, frmAssignedTools)
                                   ' The user is found by the EmployeeRecord kept in each item's
                                   ' Tag. Selecting it fills the tool list read next.
                                   a.lvUsers.Items.Cast(Of ListViewItem)().Single(Function(i) CType(i.Tag, EmployeeRecord).EmployeeId = "E-27").Selected = True
                                   listed = a.lvTools.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).ToArray()
                                   f.Close()
                               End Sub)
            ClickMenu(Function(m) m.ToolsAssignedToUserToolStripMenuItem)
        End Using
        Assert.Single(listed) ' its fields rest on ToolRecord's hidden column names
    End Sub

    <Fact>
    Public Sub TimeInZoneByEmployeeSumsTheMinutesBetweenInAndOut()
        ' Two stays: 08:00 to 09:30 is 90 minutes, and 10:00 to 10:15 is 15, which makes 105 in
        ' all.
        Stays("E-28", "Bay 10", "WG-28", "08:00:00", "09:30:00", "10:00:00", "10:15:00")
        Dim rpt = FromMenu(Of rptTimeInZoneEmployee)(Function(f) f.TimeInZoneByEmployeeToolStripMenuItem, "Bay 10")
        Dim row = rpt.ToolTracPriteMexDataSet1.UserTimeInZone.Single(Function(r) r.UserID = "E-28")
        Assert.Equal(105, row.TotalMinutes)
        Assert.Equal("WG-28", row.WorkGroup)
        Assert.Equal(App.Configuration.EndDate.ToShortDateString, rpt.xrlblEndDate.Text)
    End Sub

    <Fact>
    Public Sub TimeInZoneByWorkGroupSumsTheMinutesOfTheGroup()
        ' Two employees in the same group: 40 minutes plus 20 minutes gives the 60 checked below.
        Stays("E-29", "Bay 11", "WG-29", "08:00:00", "08:40:00")
        Stays("E-30", "Bay 11", "WG-29", "09:00:00", "09:20:00")
        Dim rpt = FromMenu(Of rptTimeInZoneWorkGroup)(Function(f) f.TimeInZoneByWorkGroupToolStripMenuItem, "Bay 11")
        Assert.Equal(60, rpt.ToolTracPriteMexDataSet1.UserTimeInZone.Single(Function(r) r.WorkGroup = "WG-29").TotalMinutes)
    End Sub

    <Fact>
    Public Sub ReportDatesSetsTheBeginAndEndDates()
        Using d As New Dialogs(Sub(f)
                                   ' Both pickers are set, then OK is clicked, which should write
                                   ' the dates to the settings.
                                   DirectCast(f, frmReportDates).dtpBeginDate.Value = #3/1/2024#
                                   DirectCast(f, frmReportDates).dtpEndDate.Value = #3/31/2024#
                                   Dialogs.Click("OK")(f)
                               End Sub)
            ClickMenu(Function(m) m.ReportDatesMenuItem)
        End Using
        Assert.Equal({#3/1/2024#, #3/31/2024#}, {App.Configuration.BeginDate, App.Configuration.EndDate})
        App.Configuration.BeginDate = Today ' as the other tests of the run expect
        App.Configuration.EndDate = Today.AddDays(1)
    End Sub

    <Fact>
    Public Sub ControlLogShowsTheZonesActivityForTheWorkOrder()
        ' The work order is inserted as a work group so the form's combo can take it.
        Db.InsertWorkGroup("2731")
        Seed("CL-1", "Bay 12", ToolRecord.ToolStatusEnum.CheckedIn, "2731")
        ' CL-2 belongs to another work group and must not appear in the report.
        Seed("CL-2", "Bay 12", ToolRecord.ToolStatusEnum.CheckedIn, "WG-1")
        Globals.CurrentZone = "Bay 12"
        Using f As New frmControlLog
            f.Show()
            f.cboWrkOrdr.Text = "2731"
            ' Clicking Create Report opens the preview, which Report answers.
            Dim rpt = Report(Of rptControlLog)(Sub() f.btnCreateReport.PerformClick())
            ' The report's rows come from the table in its DataSet named by DataMember.
            Assert.Equal({"CL-1"}, Ids(CType(rpt.DataSource, DataSet).Tables(rpt.DataMember)))
            ' For work order "2731", the label shows "31".
            Assert.Equal("31", rpt.XrLabelCurWrkOrdr.Text)
            Assert.True(rpt.XrChkLong.Checked)
        End Using
    End Sub
End Class
