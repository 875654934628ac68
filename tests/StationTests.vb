Imports System.Reflection
Imports Xunit
Imports RenvoTix

''' <summary>
''' Calls into frmMain the way its controls and the reader do: its handlers are private, so they
''' are reached by name. The form is never shown (its Load runs the licence check, which refuses
''' here and ends the program).
''' </summary>
Friend Module Station
    ''' <summary>
    ''' Looks a method up by name among the target's public and non-public instance methods and
    ''' calls it with the given arguments, returning its result, or Nothing for a Sub. Shared
    ''' methods are not found. An overloaded name makes GetMethod throw AmbiguousMatchException, and
    ''' anything the called method throws arrives wrapped in a TargetInvocationException.
    ''' </summary>
    Public Function Run(target As Object, name As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

    ''' <summary>
    ''' Calls an event handler the way a control would, with a Nothing sender and EventArgs.Empty.
    ''' The named method must therefore take exactly the two event parameters.
    ''' </summary>
    Public Sub Click(target As Object, handler As String)
        Run(target, handler, Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>A tag read by the RFID reader.</summary>
    Public Sub Scan(f As frmMain, tag As String)
        ' ProcessTagID takes a list of tags, so a single read is wrapped in a one-item list.
        Run(f, "ProcessTagID", New List(Of String) From {tag})
    End Sub

    ''' <summary>Answers the badge wait dialog with a badge tag read by the reader.</summary>
    Public Function Badge(f As frmMain, tag As String) As Action(Of Form)
        ' The returned answer ignores the dialog it is given and feeds the tag to the form
        ' instead. The form's own tag handling is then what ends the wait.
        Return Sub(w) Scan(f, tag)
    End Function

    ''' <summary>Runs an answer once the dialog's loop has it, so the answer may open dialogs too.</summary>
    Public Function Later(answer As Action(Of Form)) As Action(Of Form)
        ' BeginInvoke posts the answer to the dialog's message queue, so it runs only once the
        ' dialog's modal loop is pumping, not before the dialog is up. Any dialog the answer opens
        ' is then nested inside that loop.
        Return Sub(d) d.BeginInvoke(Sub() answer(d))
    End Function

    ''' <summary>Answers the typed-badge dialog (frmReadBadge).</summary>
    Public Function TypeBadge(id As String) As Action(Of Form)
        ' Casts the dialog to frmReadBadge, so this answer must be lined up with that dialog. It
        ' puts the id in the box and then presses Login.
        Return Sub(b)
                   CType(b, frmReadBadge).txtBadgeNumber.Text = id
                   Dialogs.Click("Login")(b)
               End Sub
    End Function

    ''' <summary>
    ''' Reads the database through a separate data-access object on the program's connection string,
    ''' so tests see what the program actually wrote. The SQL text runs as given, and only the first
    ''' result table is returned.
    ''' </summary>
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

    ''' <summary>
    ''' The form's default instance from My.Forms, so program code that refers to frmMain by its
    ''' default instance works on this same form.
    ''' </summary>
    Private ReadOnly f As frmMain
    ''' <summary>
    ''' Shared because xUnit builds a new StationTests for each test while the fixture's database
    ''' lasts for the whole class. The zone, work group and remark are therefore inserted only once.
    ''' </summary>
    Private Shared Seeded As Boolean

    Public Sub New(fx As SqlServerFixture)
        fx.UseForProgram()
        Dim db = Globals.DBMgr
        If Not Seeded Then
            db.InsertZone("Hangar 1")
            db.InsertWorkGroup("Wing")
            db.InsertRemark("Bent handle")
            Seeded = True
        End If
        ' Checked before every test, not only when seeding, because the first-start test deletes
        ' every employee.
        If db.LookUpEmployeeByTagID("BADGE-1") Is Nothing Then db.InsertEmployee(New EmployeeRecord("E-1", "Ray", "Al", "BADGE-1", 1))
        App.Configuration.LastZone = "Hangar 1"
        App.Configuration.StationType = "RENVOTIX"
        ' Ends with a separator because file names are appended straight onto this path, as the
        ' photo test does when it adds PH-1_a.jpg.
        App.Configuration.PCMediaStoragePath = IO.Path.Combine(fx.DataDir, "media") & IO.Path.DirectorySeparatorChar
        ' Signed-in users and state are shared and outlive a test, so each test starts with no one
        ' signed in and in IDLE.
        Globals.CurrentUsers = New List(Of EmployeeRecord)
        Globals.CurrentState = AppState.IDLE
        ' Reading the default instance makes a new form when Dispose has cleared the previous one,
        ' so each test gets a fresh form.
        f = RenvoTix.My.MyProject.Forms.frmMain
        ' Stops the start-up timer from firing by itself; the first-start test calls its Tick
        ' handler directly instead.
        f.tmrStartUp.Enabled = False
        ' The form is not shown: its lists and tabs get their windows so that selecting raises events.
        For Each c As Control In {f.tcMain, f.lvCheckInOut, f.lvPCMediaFiles}
            ' Reading Handle forces the control's window to be created even though the form is
            ' never shown.
            Dim h = c.Handle
        Next
        ' Tools read back from the database carry no fields (ToolRecord maps columns through hidden
        ' text), so listing a tab that holds some shows an error box: answered here.
        Using d As New Dialogs()
            ' Runs the same set-up the start runs. Selecting Wing afterwards makes it the current
            ' work group for the tests.
            Station.Run(f, "setMainForm")
            SelectTab("Wing")
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clearing the default instance lets the next test's constructor get a new frmMain instead
        ' of this one.
        RenvoTix.My.MyProject.Forms.frmMain = Nothing
    End Sub

    Private Sub SelectTab(name As String)
        ' First throws InvalidOperationException if no tab has that text. Because the handle
        ' exists, setting SelectedTab raises the tab control's selection events.
        f.tcMain.SelectedTab = f.tcMain.TabPages.Cast(Of TabPage)().First(Function(t) t.Text = name)
    End Sub

    ''' <summary>A tool saved through DBControl, as the station's lists hold it.</summary>
    Private Shared Function Tool(id As String, Optional qty As Integer = 1, Optional status As ToolRecord.ToolStatusEnum = ToolRecord.ToolStatusEnum.CheckedIn) As ToolRecord
        ' The same employee id and badge as the one seeded in the constructor, used both as last
        ' user and as monitor.
        Dim user As New EmployeeRecord("E-1", "Ray", "Al", "BADGE-1")
        ' The record has both quantities equal to qty, sits in Hangar 1 under work group Tail (not
        ' the Wing tab), and gets an empty photo list. Tests change the returned object further
        ' and may save it again.
        Dim t As New ToolRecord(id, "Tool " & id) With {.TagID = id, .SerialNumber = "SN-" & id, .LastCalDate = #1/1/1900#, .CalDueDate = #1/1/1900#, .Quantity = qty, .QtyCheckedInOut = qty,
            .ToolStatus = status, .CurrentZone = "Hangar 1", .CurrentWorkGroup = "Tail",
            .LastSeenDateTime = Now, .LastUser = user, .CurrentFENROZAMonitor = user, .PhotoFilePaths = New List(Of String)}
        ' Persists the record. The object handed back is the one built here, not a copy read back
        ' from the database.
        Globals.DBMgr.SaveTool(t)
        Return t
    End Function

    ''' <summary>Presses check-in or check-out; the employee's badge tag answers the wait.</summary>
    Private Sub Begin(handler As String, Optional badge As String = "BADGE-1")
        ' The badge answer is queued before the click, so the wait dialog the click opens is ended
        ' by the employee's tag read.
        Using d As New Dialogs(Station.Badge(f, badge))
            Click(f, handler)
        End Using
    End Sub

    Private Shared Function Count(sqlText As String) As Integer
        ' Returns the first column of the first row, as a count query's single value; CInt fails
        ' on a NULL or a non-numeric value.
        Return CInt(Query(sqlText).Rows(0)(0))
    End Function

    <Fact>
    Public Sub FirstStartMakesDBAdminWhoSignsInWithAdminMenusAndSignsOut()
        ' Removes every employee so the start sees an empty employee table, which is the
        ' first-start case.
        For Each id In Globals.DBMgr.GetAllEmployeeIDs()
            Globals.DBMgr.DeleteEmployeeById(id)
        Next
        ' The first answer presses OK and the second types DBAdmin into the badge dialog, in the
        ' order the start shows them.
        Using d As New Dialogs(Dialogs.Click("OK"), Station.TypeBadge("DBAdmin"))
            Station.Run(f, "tmrStartUp_Tick", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal("DBAdmin", Globals.CurrentUsers.Single().EmployeeId)
        Assert.True(f.SettingsToolStripMenuItem.Enabled)
        Assert.True(f.btnCheckInTools.Enabled)
        Click(f, "SignOutToolStripMenuItem1_Click")
        Assert.Empty(Globals.CurrentUsers)
        Assert.False(f.SettingsToolStripMenuItem.Enabled)
        ' Ordering by ID gives the activity rows in insertion order: sign-in first, then sign-out.
        Assert.Equal({"Login", "LOGOUT"}, Query("Select ActionCode from tblUserActivity where UserID='DBAdmin' order by ID").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
    End Sub

    <Fact>
    Public Sub UnknownBadgeIsAddedUnderTheTypedIdAndNameAndSignsIn()
        ' The badge scan is posted with Later so it runs inside the wait dialog's loop. The next
        ' answers give Yes to adding the employee, then the name, then the id.
        Using d As New Dialogs(Later(Station.Badge(f, "BADGE-77")), Dialogs.Click("Yes"), Dialogs.Enter("Quinn"), Dialogs.Enter("E-77"))
            Click(f, "EnableTagLookUpForInitTag")
        End Using
        ' ItemArray compares the three columns in the order the SELECT lists them.
        Assert.Equal({"E-77", "Quinn", "BADGE-77"}, Query("Select Employee_ID, LastName, TagID from tblEmployees where TagID='BADGE-77'").Rows.Cast(Of DataRow)().Single().ItemArray)
        Assert.Equal("E-77", Globals.CurrentUserCheckingInOut.EmployeeId)
        Assert.Equal(AppState.CheckIn, Globals.CurrentState)
    End Sub

    <Fact>
    Public Sub ZoneChosenInItsDialogIsShownAndSavedAndTheTabSetsTheWorkGroup()
        Globals.DBMgr.InsertZone("Hangar 2")
        ' Picks Hangar 2 in the zone list and then presses OK. The zone was inserted just above so
        ' that the list can hold it.
        Using d As New Dialogs(Sub(z)
                                   CType(z, frmZoneSelect).lstZones.SelectedItem = "Hangar 2"
                                   Dialogs.Click("OK")(z)
                               End Sub)
            Click(f, "lblZoneValue_Click")
        End Using
        Assert.Equal("Hangar 2", f.lblZoneValue.Text)
        Assert.Equal("Hangar 2", App.Configuration.LastZone)
        ' The work group is typed in lower case, while the assertion below expects the tab's own
        ' spelling.
        Using d As New Dialogs(Dialogs.Enter("specific tooling"))
            Click(f, "btnViewSpecificWorkGroup_Click")
        End Using
        Assert.Equal("Specific Tooling", Globals.CurrentWorkGroup)
    End Sub

    <Fact>
    Public Sub CheckInOfTwoNewTagsWritesTwoInRowsAndSetsTheirZone()
        Begin("EnableTagLookUpForInitTag")
        Assert.Equal(AppState.CheckIn, Globals.CurrentState)
        For Each tag In {"CI-1", "CI-2"}
            ' Each scan puts the tag into the tool ID box before its description and quantity are
            ' filled in.
            Scan(f, tag)
            Assert.Equal(tag, f.txtToolID.Text)
            f.txtDescription.Text = "Wrench " & tag
            f.txtQuantityCheckedIn.Text = "1"
            Click(f, "SaveToolDetails")
        Next
        ' Both tools are only listed at this point; nothing reaches tblTools until Save All.
        Assert.Equal(2, f.lvCheckInOut.Items.Count)
        Using d As New Dialogs()
            Click(f, "btnSaveAll_Click")
        End Using
        ' The tools were scanned on the Wing tab in Hangar 1, so the saved rows must carry that
        ' zone and work group.
        Assert.Equal(2, Count("Select count(*) from tblTools where ToolID like 'CI-%' and CurrentZone='Hangar 1' and CurrentWorkGroup='Wing' and ToolStatus='CheckedIn'"))
        Assert.Equal(2, Count("Select count(*) from tblToolsUsage where ActionCode='I' and ToolID like 'CI-%' and Zone='Hangar 1'"))
    End Sub

    <Fact>
    Public Sub CheckInRefusesBackshopIgnoresAListedToolAndLogsAnExpiredCalibration()
        Globals.DBMgr.InsertWorkGroup("BACKSHOP")
        Using d As New Dialogs()
            ' Rebuilds the tabs so the BACKSHOP group just inserted gets its own tab.
            Station.Run(f, "setWorkGroupTabs")
            SelectTab("BACKSHOP")
            Click(f, "EnableTagLookUpForInitTag")
            ' Seen holds the texts of the message boxes answered inside this Using, and here
            ' exactly one is expected.
            Assert.Equal("RenvoTix: BACKSHOP Stations DO Not cHECK-In Any Tools!", d.Seen.Single())
        End Using
        Assert.Equal(AppState.IDLE, Globals.CurrentState)

        SelectTab("Wing")
        Begin("EnableTagLookUpForInitTag")
        ' RU-1 is listed first, so processing it again at the next line must not add a second row;
        ' the count check further down expects one.
        Run(f, "AddToolToCheckInOutList", Tool("RU-1"), Color.White, False)
        Run(f, "ProcessCheckedInTagInSharedZone", Tool("RU-1"))
        ' Saved as checked out with a due date of yesterday, so the check-in meets both a tool not
        ' checked in and an expired calibration.
        Dim expired = Tool("RU-2", status:=ToolRecord.ToolStatusEnum.CheckedOut) ' not checked in anywhere
        expired.CalDueDate = Today.AddDays(-1)
        Using d As New Dialogs()
            Run(f, "ProcessCheckedInTagInSharedZone", expired)
            Assert.StartsWith("Asset Checked-In: Calibration Expired", d.Seen.Single())
        End Using
        Assert.Equal(1, f.lvCheckInOut.Items.Count)
        ' Disposition is read as an integer and cast to the status enum for the comparison.
        Assert.Equal(ToolRecord.ToolStatusEnum.PolicyViolation, CType(Count("Select Disposition from tblToolsUsage where ToolID='RU-2'"), ToolRecord.ToolStatusEnum))

        ' A second expired tool while the alert mail is still being sent is logged too.
        Dim gate As New Threading.ManualResetEvent(False)
        ' This handler blocks the worker on the gate, so bwEmail stays busy until gate.Set.
        Dim hold As ComponentModel.DoWorkEventHandler = Sub(s, e) gate.WaitOne()
        ' Mail is off while the worker is started and is turned on only while the second expired
        ' tool is processed.
        App.Configuration.Email_Enabled = False
        AddHandler f.bwEmail.DoWork, hold
        ' While this run is busy, another RunWorkerAsync on the same worker would throw
        ' InvalidOperationException. The check below expects RU-4's usage row to be written
        ' anyway.
        f.bwEmail.RunWorkerAsync()
        App.Configuration.Email_Enabled = True
        Dim expired2 = Tool("RU-4", status:=ToolRecord.ToolStatusEnum.CheckedOut)
        expired2.CalDueDate = Today.AddDays(-1)
        Using d As New Dialogs()
            Run(f, "ProcessCheckedInTagInSharedZone", expired2)
        End Using
        App.Configuration.Email_Enabled = False
        ' Releases the blocked worker and then removes the handler, so later runs of bwEmail are
        ' not held.
        gate.Set()
        RemoveHandler f.bwEmail.DoWork, hold
        Assert.Equal(1, Count("Select count(*) from tblToolsUsage where ToolID='RU-4'"))

        ' On a tool-crib station, a tool checked in to another zone leaves the station's zone as it is.
        Globals.StationType = StationTypeEnum.TOOLCRIB
        Dim elsewhere = Tool("RU-3")
        ' The zone is changed and saved again, so the stored record places the tool in another
        ' zone.
        elsewhere.CurrentZone = "Hangar 9"
        Globals.DBMgr.SaveTool(elsewhere)
        ' Answers the reason prompt; the saved remark is this text after the fixed prefix checked
        ' below.
        Using d As New Dialogs(Dialogs.Enter("moved"))
            Run(f, "ProcessCheckedInTagInSharedZone", elsewhere)
        End Using
        Assert.Equal("Hangar 1", Globals.CurrentZone)
        Assert.Equal(1, Count("Select count(*) from tblToolsUsage where ToolID='RU-3' and Remarks='Checked-In to another Zone : moved'"))
    End Sub

    <Fact>
    Public Sub NewItemNeedsANumericQuantityAndADescriptionTakesARemarkAndLeavesTheListByMenu()
        Begin("EnableTagLookUpForInitTag")
        Click(f, "btnAddNewItem_Click")
        Using d As New Dialogs()
            f.txtQuantityCheckedIn.Text = "two"
            Click(f, "SaveToolDetails")
            f.txtQuantityCheckedIn.Text = "2"
            Click(f, "SaveToolDetails")
            Assert.Equal({"Value Warning!: Quantity must be numeric!", "Missing Value: Description is required!"}, d.Seen)
        End Using
        f.txtDescription.Text = "Rivet gun"
        Click(f, "btnSelectRemark_Click")
        f.lstRemarks.SelectedItem = "Bent handle"
        Assert.Equal("Bent handle", f.txtRemarks.Text)
        Click(f, "SaveToolDetails")
        Dim saved = Query("Select ToolID, Quantity, Remarks from tblTools where Description='Rivet gun'").Rows(0)
        Assert.StartsWith("FMENOID-", saved("ToolID").ToString())
        Assert.Equal("2|Bent handle", saved("Quantity").ToString() & "|" & saved("Remarks").ToString())
        f.lvCheckInOut.Items(0).Selected = True
        Using d As New Dialogs(Dialogs.Click("Yes"))
            Click(f, "DeleteItemFromCheckInOut_Click")
        End Using
        Assert.Equal(0, f.lvCheckInOut.Items.Count)
    End Sub

    <Fact>
    Public Sub ManualCheckOutWithQuantityAndDispositionMarksTheToolOut()
        Dim t = Tool("CO-1", 3)
        ' Clears the monitor, so the check-out runs with no monitor on the tool.
        t.CurrentFENROZAMonitor = Nothing ' no one is signed in, and the tool has no monitor
        SelectTab("Specific Tooling")
        Begin("btnCheckOutTools_Click")
        Assert.Equal(AppState.CheckOut, Globals.CurrentState)
        Run(f, "AddToolToCheckInOutList", t, Color.Yellow, True)
        ' Cancelling the quantity leaves the tool as it was.
        Using d As New Dialogs(Dialogs.Click("Cancel"))
            Click(f, "btnManualCheckOut_Click")
        End Using
        Assert.Equal(ToolRecord.ToolStatusEnum.CheckedIn, t.ToolStatus)
        ' A quantity of 0 is refused and asked again.
        Using d As New Dialogs(Dialogs.Enter("0"), Dialogs.Click("OK"), Dialogs.Enter("2"))
            Click(f, "btnManualCheckOut_Click")
            Assert.Equal(3, d.Seen.Count)
        End Using
        ' After checking out 2 of the tool's 3, the quantity box shows 1.
        Assert.Equal("1", f.txtQuantityCheckedIn.Text)
        ' The disposition form is modal, so its fields are set and saved through Later, once its
        ' loop runs: 1 consumed with the remark used up.
        Using d As New Dialogs(Later(Sub(x)
                                         Dim di = CType(x, frmItemDisposition)
                                         di.nudConsumed.Value = 1
                                         di.txtConsumed.Text = "used up"
                                         di.btnSaveClose.PerformClick()
                                     End Sub))
            Click(f, "btnDispositionOther_Click")
        End Using
        Click(f, "SaveToolDetails")
        Using d As New Dialogs()
            Click(f, "btnSaveAll_Click")
        End Using
        Assert.Equal("CheckedOut", Query("Select ToolStatus from tblTools where ToolID='CO-1'").Rows(0)(0))
        ' The usage row carries the disposition held from the form: code 2, quantity 1 and its
        ' remark.
        Assert.Equal(1, Count("Select count(*) from tblToolsUsage where ToolID='CO-1' and Disposition=2 and Quantity=1 and Remarks='used up'"))
    End Sub

    <Fact>
    Public Sub CheckOutTakesAToolCheckedInAndLogsOneNotCheckedInAsAViolation()
        Dim checkedIn = Tool("OZ-1")
        Dim checkedOut = Tool("OZ-2", status:=ToolRecord.ToolStatusEnum.CheckedOut)
        Begin("btnCheckOutTools_Click")
        Using d As New Dialogs(Dialogs.Enter("hand carried"))
            ' Only the tool that was not checked in asks for a reason, so a single answer serves
            ' both calls.
            Run(f, "ProcessCheckedOutTag", checkedIn)
            Run(f, "ProcessCheckedOutTag", checkedOut)
        End Using
        Assert.Equal({"OZ-1"}, f.lvCheckInOut.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        Assert.Equal(ToolRecord.ToolStatusEnum.CheckedOut, checkedIn.ToolStatus)
        Assert.Equal(0, Count("Select count(*) from tblToolsUsage where ToolID='OZ-1'"))
        Assert.Equal(1, Count("Select count(*) from tblToolsUsage where ToolID='OZ-2' and Remarks='Checked-In to another Zone : hand carried'"))

        ' On a tool-crib station, a single tool scanned out (nothing counted out in its record, as
        ' read from the database) is saved checked out by Finished.
        Globals.StationType = StationTypeEnum.TOOLCRIB
        Dim lone = Tool("OZ-3")
        ' Zero counted out, as the record would read from the database.
        lone.QtyCheckedInOut = 0
        Run(f, "ProcessCheckedOutTag", lone)
        Using d As New Dialogs()
            Click(f, "btnSaveAll_Click")
        End Using
        Assert.Equal("CheckedOut", Query("Select ToolStatus from tblTools where ToolID='OZ-3'").Rows(0)(0))
        Assert.Equal(1, Count("Select count(*) from tblToolsUsage where ToolID='OZ-3'"))
    End Sub

    <Fact>
    Public Sub EachCheckedOutToolKeepsItsDispositionWhenAnotherIsSelected()
        Begin("btnCheckOutTools_Click")
        ' For each tool, 2 of 3 are checked out and one is consumed with its own remark before it
        ' is saved to the list.
        For Each id In {"DS-1", "DS-2"}
            Run(f, "AddToolToCheckInOutList", Tool(id, 3), Color.Yellow, True)
            Using d As New Dialogs(Dialogs.Enter("2"))
                Click(f, "btnManualCheckOut_Click")
            End Using
            Using d As New Dialogs(Later(Sub(x)
                                             Dim di = CType(x, frmItemDisposition)
                                             di.nudConsumed.Value = 1
                                             di.txtConsumed.Text = "used on " & id
                                             di.btnSaveClose.PerformClick()
                                         End Sub))
                Click(f, "btnDispositionOther_Click")
            End Using
            Click(f, "SaveToolDetails")
        Next
        ' Every row is selected before saving, so changing the selection between the two tools is
        ' exercised before Finished writes them.
        For Each item As ListViewItem In f.lvCheckInOut.Items
            item.Selected = True
        Next
        Using d As New Dialogs()
            Click(f, "btnSaveAll_Click")
        End Using
        For Each id In {"DS-1", "DS-2"}
            ' Each tool must keep its own remark; a remark carried over from the other tool would
            ' fail this.
            Assert.Equal(1, Count("Select count(*) from tblToolsUsage where ToolID='" & id & "' and Disposition=2 and Remarks='used on " & id & "'"))
        Next
    End Sub

    <Fact>
    Public Sub CheckInsAndOutsWriteInAndOutRowsWhoseMinutesTheTimeInZoneReportsShow()
        Globals.DBMgr.InsertEmployee(New EmployeeRecord("E-15", "Vance", "Di", "BADGE-15"))
        Globals.DBMgr.InsertWorkGroup("Gear")
        Using d As New Dialogs()
            Station.Run(f, "setWorkGroupTabs")
            SelectTab("Gear")
        End Using
        For Each tag In {"TZ-1", "TZ-2"}
            Begin("EnableTagLookUpForInitTag", "BADGE-15")
            Scan(f, tag)
            f.txtDescription.Text = "Gauge " & tag
            f.txtQuantityCheckedIn.Text = "1"
            Click(f, "SaveToolDetails")
            ' The list item's Tag holds the ToolRecord, which is reused below to check the same
            ' tool out.
            Dim t = CType(f.lvCheckInOut.Items(0).Tag, ToolRecord)
            Using d As New Dialogs()
                Click(f, "btnSaveAll_Click")
            End Using
            Begin("btnCheckOutTools_Click", "BADGE-15")
            Using d As New Dialogs()
                Run(f, "ProcessCheckedOutTag", t)
                Click(f, "btnSaveAll_Click")
            End Using
        Next
        ' One check-in and one check-out per loop gives IN, OUT, IN, OUT in ID order.
        Dim rows = Query("Select ID, ActionCode from tblUserActivity where UserID='E-15' order by ID").Rows.Cast(Of DataRow)().ToList()
        Assert.Equal({"IN", "OUT", "IN", "OUT"}, rows.Select(Function(r) r("ActionCode").ToString()))
        Dim sql As New GardeNix.DataAccess(GardeNix.DataAccess.enumDBType.SqlServer, App.Configuration.SQLConnectionString)
        ' Fixed times make the minutes known: 08:00 to 08:30 is 30 and 09:00 to 09:45 is 45, so
        ' the expected total is 75.
        Dim times = {"08:00:00", "08:30:00", "09:00:00", "09:45:00"}
        For i = 0 To 3
            ' Timestamps are written as today's date plus the time, in yyyy-MM-dd text form.
            sql.ExecuteNonQuery("Update tblUserActivity set TimeStamp='" & Today.ToString("yyyy-MM-dd ") & times(i) & "' where ID=" & rows(i)("ID").ToString())
        Next
        ' A range from today to tomorrow covers all four rewritten rows.
        App.Configuration.BeginDate = Today
        App.Configuration.EndDate = Today.AddDays(1)
        Dim byEmployee = ReportsTests.Report(Of rptTimeInZoneEmployee)(Sub() f.TimeInZoneByEmployeeToolStripMenuItem.PerformClick())
        Assert.Equal(75, byEmployee.ToolTracPriteMexDataSet1.UserTimeInZone.Single(Function(r) r.UserID = "E-15").TotalMinutes)
        Dim byGroup = ReportsTests.Report(Of rptTimeInZoneWorkGroup)(Sub() f.TimeInZoneByWorkGroupToolStripMenuItem.PerformClick())
        ' The same 75 minutes are expected when grouped by work group, since all four rows were
        ' made on the Gear tab.
        Assert.Equal(75, byGroup.ToolTracPriteMexDataSet1.UserTimeInZone.Single(Function(r) r.WorkGroup = "Gear").TotalMinutes)
    End Sub

    <Fact>
    Public Sub BarcodePanelHandsTheToolIdToTheCheckInList()
        Tool("BC-1")
        Begin("EnableTagLookUpForInitTag")
        Click(f, "btnScanBarCode_Click")
        f.txtBarCode.Text = "BC-1"
        Using d As New Dialogs()
            ' Return submits the scan and empties the box, so Done does not submit it again.
            Run(f, "txtBarCode_KeyUp", f.txtBarCode, New KeyEventArgs(Keys.Return))
            Assert.Equal("", f.txtBarCode.Text)
            Click(f, "btnBCDone_Click")
        End Using
        ' The ID reaches the check-in list as the record DBControl reads back for it.
        Assert.Equal(1, f.lvCheckInOut.Items.Count)
    End Sub

    <Fact>
    Public Sub TagInitializationAddsTheReadTagAsANewTool()
        ' Puts the form into tag-initialization state, so the next scan starts a new tool.
        Click(f, "TagInitializationToolStripMenuItem_Click")
        Assert.Equal(AppState.InitializeTags, Globals.CurrentState)
        Scan(f, "TI-1")
        f.txtDescription.Text = "Crimper"
        f.txtQuantityCheckedIn.Text = "1"
        Click(f, "SaveToolDetails")
        Click(f, "btnSaveAll_Click")
        ' Save All ends the initialization and returns the state to IDLE.
        Assert.Equal(AppState.IDLE, Globals.CurrentState)
        Assert.Equal(1, Count("Select count(*) from tblTools where ToolID='TI-1' and TagID='TI-1' and Description='Crimper'"))
    End Sub

    <Fact>
    Public Sub DecommissionDialogClosesOnATagReadAndTheToolIsRetired()
        Dim t = Tool("DC-1")
        ' The tag read is posted with Later so it lands while the decommission dialog waits; Yes
        ' answers the confirmation that follows.
        Using d As New Dialogs(Later(Sub(c) Scan(f, "DC-1")), Dialogs.Click("Yes"))
            Click(f, "ByRFIDToolStripMenuItem_Click")
        End Using
        Assert.Equal(AppState.IDLE, Globals.CurrentState)
        ' The record read back for the tag is empty (hidden column names): the tool as saved.
        Using d As New Dialogs(Dialogs.Click("Yes"))
            ' Called directly with the in-memory tool, its tag and an empty third argument.
            Run(f, "ProcessDecommissionTag", t, "DC-1", "")
        End Using
        ' The status column is read back as text, and 64 is the value expected after retirement.
        Assert.Equal("64", Query("Select ToolStatus from tblTools where ToolID='DC-1'").Rows(0)(0))

        ' A decommission that fails (this tool's tag is not its ID) keeps the tool's photos.
        Dim kept = Tool("DC-2")
        ' A temporary file serves as the tool's photo, so its survival can be checked and it is
        ' deleted at the end.
        Dim photo = IO.Path.GetTempFileName()
        kept.PhotoFilePaths.Add(photo)
        Using d As New Dialogs(Dialogs.Click("Yes"))
            ' The tag passed differs from the tool's ID, which makes the decommission report that
            ' the asset could not be deleted.
            Run(f, "ProcessDecommissionTag", kept, "TAG-DC-2", "")
            Assert.Contains("The Asset could not be deleted", d.Seen.Last())
        End Using
        Assert.True(IO.File.Exists(photo))
        IO.File.Delete(photo)
    End Sub

    <Fact>
    Public Sub DispositionRefusesAnOverTotalOrAMissingRemarkClearsAZeroAndKeepsTheMainChangeFlag()
        ' Starts with no held dispositions and a quantity of 2 on the main screen.
        Globals.DispositionActivityRecs = New List(Of ActivityRecord)
        f.txtQuantityCheckedIn.Text = "2"
        f.HasChanges = True
        ' A removed item without its remark is refused and nothing is held; cancelling with Yes
        ' leaves the main screen's changes marked.
        Using d As New Dialogs(Later(Sub(x)
                                         Dim di = CType(x, frmItemDisposition)
                                         di.nudConsumed.Value = 1
                                         di.nudRemoved.Value = 1
                                         di.btnSaveClose.PerformClick()
                                         di.Close()
                                     End Sub), Dialogs.Click("OK"), Dialogs.Click("Yes"))
            Click(f, "btnDispositionOther_Click")
        End Using
        Assert.Empty(Globals.DispositionActivityRecs)
        Assert.True(f.HasChanges)
        ' A total over the quantity (2) is refused, and the form stays open for a valid one.
        Dim heldAfterRefusal As Integer = -1
        Using d As New Dialogs(Later(Sub(x)
                                         Dim di = CType(x, frmItemDisposition)
                                         ' 3 is more than the quantity of 2, so this save is
                                         ' refused and OK answers the refusal.
                                         di.nudConsumed.Value = 3
                                         di.btnSaveClose.PerformClick()
                                         heldAfterRefusal = Globals.DispositionActivityRecs.Count
                                         di.nudConsumed.Value = 2
                                         di.btnSaveClose.PerformClick()
                                     End Sub), Dialogs.Click("OK"))
            Click(f, "btnDispositionOther_Click")
        End Using
        Assert.Equal(0, heldAfterRefusal)
        Assert.Equal(2, Globals.DispositionActivityRecs.Single().Quantity)
        ' A held disposition set to zero is cleared.
        For Each qty In {1, 0}
            Using d As New Dialogs(Later(Sub(x)
                                             CType(x, frmItemDisposition).nudConsumed.Value = qty
                                             CType(x, frmItemDisposition).btnSaveClose.PerformClick()
                                         End Sub))
                Click(f, "btnDispositionOther_Click")
            End Using
            Assert.Equal(qty, Globals.DispositionActivityRecs.Sum(Function(r) r.Quantity))
            Assert.Equal(qty, Globals.DispositionActivityRecs.Count)
        Next
        ' Saving without an edit leaves the main screen's changes marked.
        f.HasChanges = True
        ' Saves with nothing edited.
        Using d As New Dialogs(Later(Sub(x) CType(x, frmItemDisposition).btnSaveClose.PerformClick()))
            Click(f, "btnDispositionOther_Click")
        End Using
        Assert.True(f.HasChanges)
    End Sub

    <Fact>
    Public Sub ChangeToolStatusOpensTheMarkFormWhoseDatesAreSaved()
        Tool("MS-1")
        Using d As New Dialogs(Later(Sub(m)
                                         Dim mark = CType(m, frmMarkItemAs)
                                         ' Selects the row whose third column is MS-1, then sets a
                                         ' new expiration date and saves it.
                                         mark.lvAssets.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(2).Text = "MS-1").Selected = True
                                         mark.dtpExpirationDAte.Value = #1/2/2027#
                                         mark.btnSaveInspectionDate.PerformClick()
                                         mark.Close()
                                     End Sub), Dialogs.Click("OK"), Dialogs.Click("Yes"))
            ' (OK: selecting a row reads the tool back empty, whose dates the form refuses.)
            Click(f, "ChangeToolStatus_Click")
        End Using
        Assert.Equal(AppState.IDLE, Globals.CurrentState)
        ' The date chosen in the form must reach the tool's CalDueDate column.
        Assert.Equal(#1/2/2027#, CDate(Query("Select CalDueDate from tblTools where ToolID='MS-1'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub PhotosOfASelectedToolAreListedShownOnHoverViewedAndDeleted()
        Dim t = Tool("PH-1")
        Dim media = App.Configuration.PCMediaStoragePath
        IO.Directory.CreateDirectory(media)
        ' An 8 by 8 bitmap saved as JPEG serves as the tool's one photo file.
        Using b As New Bitmap(8, 8)
            b.Save(media & "PH-1_a.jpg", Imaging.ImageFormat.Jpeg)
        End Using
        Globals.DBMgr.InsertPhotoForTool("PH-1", media & "PH-1_a.jpg")
        ' The camera path is the same folder as the PC media path.
        App.Configuration.CameraMediaStoragePath = media
        Run(f, "AddToolToCheckInOutList", t, Color.White, True)
        ' Raising the list's selection handler fills the photo list for the selected tool.
        Click(f, "lvCheckInOut_SelectedIndexChanged")
        Dim item = f.lvPCMediaFiles.Items.Cast(Of ListViewItem)().Single()
        ' Hovering opens one large-photo form, and leaving the list closes it again.
        Run(f, "lvPCMediaFiles_ItemMouseHover", f.lvPCMediaFiles, New ListViewItemMouseHoverEventArgs(item))
        Assert.Single(Application.OpenForms.OfType(Of frmShowPhotoLarge)())
        Click(f, "lvPCMediaFiles_MouseLeave")
        Assert.Empty(Application.OpenForms.OfType(Of frmShowPhotoLarge)())
        item.Selected = True
        Using d As New Dialogs()
            Click(f, "lvPCMediaFiles_DoubleClick")
            Click(f, "btnTakePicture_Click")
            ' Double-clicking the photo and pressing Take Picture each raise one message box here.
            Assert.Equal(2, d.Seen.Count)
        End Using
        Assert.Single(f.lvPCMediaFiles.Items)
        f.lvPCMediaFiles.Items(0).Selected = True
        ' Deleting must remove the list item, the file on disk and the tool's photo row.
        Run(f, "llDeletePicture_LinkClicked", Nothing, Nothing)
        Assert.Empty(f.lvPCMediaFiles.Items)
        Assert.False(IO.File.Exists(media & "PH-1_a.jpg"))
        Assert.Empty(Globals.DBMgr.GetPhotosForTool("PH-1"))
    End Sub

    <Fact>
    Public Sub SearchSelectsTheListedToolWithThatDescription()
        Run(f, "AddToolToCheckInOutList", Tool("SE-1"), Color.White, False)
        Run(f, "AddToolToCheckInOutList", Tool("SE-2"), Color.White, False)
        f.txtSearchVal.Text = "Tool SE-2"
        ' The search box holds a description, and the tool whose description matches becomes the
        ' only selected item.
        Click(f, "BtnGo_Click")
        Assert.Equal("SE-2", f.lvCheckInOut.SelectedItems.Cast(Of ListViewItem)().Single().Text)
    End Sub
End Class
