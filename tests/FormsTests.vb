Imports System.Reflection
Imports Xunit
Imports RenvoTix
Imports Westwind.Utilities.Configuration

''' <summary>
''' The administration forms through their own handlers, against the SQL Server stand-in.
''' </summary>
Public Class FormsTests
    Implements IClassFixture(Of SqlServerFixture)

    Private ReadOnly Fx As SqlServerFixture

    ''' <summary>
    ''' xUnit builds a new instance of this class for every test but shares one fixture among them,
    ''' so UseForProgram runs again before each test.
    ''' </summary>
    Public Sub New(fx As SqlServerFixture)
        Me.Fx = fx
        fx.UseForProgram()
    End Sub

    ''' <summary>
    ''' Show is modeless, so the call returns at once. DoEvents then handles the window messages
    ''' that showing queued before the test touches the form. The same instance comes back with its
    ''' own type, so the caller can reach the form's control fields.
    ''' </summary>
    Private Shared Function Shown(Of T As Form)(f As T) As T
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' LinkLabel has no public way to click a link, so its protected OnLinkClicked is called
    ''' through reflection with the first link. That raises LinkClicked and runs the form's handler.
    ''' Links(0) throws if the label has no link.
    ''' </summary>
    Private Shared Sub ClickLink(link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>
    ''' Turns each list item into its display text, so the list can be compared with a string array
    ''' by Assert.Equal.
    ''' </summary>
    Private Shared Function Items(list As ListBox) As String()
        Return list.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
    End Function

    <Fact>
    Public Sub RemarksZonesAndWorkGroupsAddedRefusedAndRemoved()
        ' Clears the remarks list kept in Globals, so remarks from an earlier test don't shape
        ' what the form starts with.
        Globals.AllRemarks = Nothing
        ' Remarks: an empty entry is refused, a duplicate asks first (Cancel keeps one).
        Using d As New Dialogs(Dialogs.Click("OK"), Dialogs.Click("Cancel")), f = Shown(New frmEditRemarks)
            ' A blank entry is refused with a message box, which takes the first queued answer,
            ' Click("OK").
            f.txtNewRemark.Text = " " : f.btnAddRemark.PerformClick()
            f.txtNewRemark.Text = "Bent shaft" : f.btnAddRemark.PerformClick()
            ' This differs from the saved remark only in case and a trailing space, yet it still
            ' counts as a duplicate. The question it raises gets the second answer,
            ' Click("Cancel"), so nothing is added.
            f.txtNewRemark.Text = "BENT SHAFT " : f.btnAddRemark.PerformClick()
            Assert.Equal({"Bent shaft"}, Items(f.lstRemarks))
            ' Removal asks nothing. Any dialog here would have been clicked OK by the answerer and
            ' would still raise the Seen count checked below.
            f.lstRemarks.SelectedIndex = 0 : f.btnRemoveRemark.PerformClick()
            Assert.Empty(Items(f.lstRemarks))
            Assert.Equal(2, d.Seen.Count)
        End Using
        ' The form has been disposed by now, so this reads the database to show that the removal
        ' was written through.
        Assert.DoesNotContain("Bent shaft", Globals.DBMgr.GetAllRemarks())

        ' Zones: empty ignored, duplicate refused.
        Globals.AllZones = New List(Of String)
        ' No answers are queued, so every dialog shown gets OK (or is closed) and is recorded in
        ' Seen.
        Using d As New Dialogs(), f = Shown(New frmEditZone)
            ' An empty zone is dropped silently: the single Seen entry below comes from the
            ' duplicate alone.
            f.txtNewZone.Text = "" : f.btnSaveZone.PerformClick()
            f.txtNewZone.Text = "Bay 7" : f.btnSaveZone.PerformClick()
            ' A leading space and lower case still match "Bay 7". Seen entries have the form
            ' "caption: message", so the check below covers both the caption and the text of the
            ' refusal.
            f.txtNewZone.Text = " bay 7" : f.btnSaveZone.PerformClick()
            Assert.Equal({"Bay 7"}, Items(f.lstZones))
            Assert.Equal("Duplicate Entry: Zone name already exists.", Assert.Single(d.Seen))
            ' Zones are removed through a link label, not a button, and without any confirmation.
            f.lstZones.SelectedIndex = 0 : ClickLink(f.llRemoveZone)
            Assert.Empty(Items(f.lstZones))
        End Using

        ' Work groups: empty and duplicate refused, removal confirmed with Yes.
        Using d As New Dialogs(Dialogs.Click("OK"), Dialogs.Click("OK"), Dialogs.Click("Yes")), f = Shown(New frmEditWorkGroups)
            ' Unlike zones, an empty work group is refused with a message box, answered by the
            ' first Click("OK").
            f.txtNewWorkGroup.Text = "" : f.btnAddWorkGroup.PerformClick()
            f.txtNewWorkGroup.Text = "Night shift" : f.btnAddWorkGroup.PerformClick()
            f.txtNewWorkGroup.Text = "NIGHT SHIFT" : f.btnAddWorkGroup.PerformClick()
            Assert.Equal({"Night shift"}, Items(f.lstWorkGroups))
            ' Removal asks for confirmation, and the third queued answer, Click("Yes"), accepts
            ' it.
            f.lstWorkGroups.SelectedIndex = 0 : ClickLink(f.llRemoveWorkGroup)
            Assert.Empty(Items(f.lstWorkGroups))
            ' Three dialogs in all: the empty refusal, the duplicate refusal and the removal
            ' question.
            Assert.Equal(3, d.Seen.Count)
        End Using
    End Sub

    <Fact>
    Public Sub EmployeeAddedDuplicateAndEmptyRefusedAndRemoved()
        Using d As New Dialogs(), f = Shown(New frmEditEmployees)
            ' Runs one full add: start a new entry, fill the fields, pick the second security
            ' level, then Update. ValidateChildren runs the fields' Validating handlers first,
            ' which is where each refusal is shown the first time.
            Dim add = Sub(id As String, last As String)
                          f.btnAddNew.PerformClick()
                          f.txtEmployeeID.Text = id : f.txtLastName.Text = last : f.txtFirstName.Text = "Kim"
                          f.cboSecurityLevel.SelectedIndex = 1
                          f.ValidateChildren()
                          f.btnUpdate.PerformClick()
                      End Sub
            ' The first E-900 is saved. The second add reuses that ID, is refused, and stays in
            ' the form's fields.
            add("E-900", "Jones")
            add("E-900", "Other")
            ' Corrected after the refusal, the kept entry is saved by the next Update.
            f.txtEmployeeID.Text = "E-902" : f.btnUpdate.PerformClick()
            ' An empty ID is refused, and so is an empty last name on the next add. Neither
            ' reaches the list.
            add("", "Nobody")
            add("E-901", "")
            ' The list may hold employees from other tests, so only this test's IDs are kept, in
            ' list order.
            Dim rows = f.lvEmployees.Items.Cast(Of ListViewItem)().Where(Function(r) r.Text.StartsWith("E-90")).ToList()
            ' Each row is written as ID|name|level. This shows the list shows the name as "last,
            ' first", and the level as the name for index 1.
            Assert.Equal({"E-900|Jones, Kim|Manager", "E-902|Other, Kim|Manager"}, rows.Select(Function(r) r.Text & "|" & r.SubItems(1).Text & "|" & r.SubItems(2).Text))
            ' Each refusal is shown when the fields are checked and again at Update.
            Assert.Equal(6, d.Seen.Count)
            ' Removing each employee in turn. Any dialogs this raises are answered by the default
            ' OK or close, and Seen is not checked past this point.
            For Each id In {"E-900", "E-902"}
                f.lvEmployees.Items.Cast(Of ListViewItem)().First(Function(r) r.Text = id).Selected = True
                ClickLink(f.llRemoveEmployee)
            Next
        End Using
        ' Read after the form is disposed, to show that both removals reached the database.
        Assert.DoesNotContain(Globals.DBMgr.GetAllEmployees(), Function(e) e.EmployeeId.StartsWith("E-90"))
    End Sub

    <Fact>
    Public Sub ActivityLogRemarkSavedToTheRecord()
        ' The tool must be saved before the activity row that points at it is inserted.
        Dim tool As New ToolRecord("T-910", "Rivet gun") With {.TagID = "TAG-910", .CurrentZone = "Bay 1", .CurrentWorkGroup = "WG",
            .LastUser = New EmployeeRecord("E-1", "Smith", "Ann", "B-1"), .CurrentFENROZAMonitor = New EmployeeRecord("E-1", "Smith", "Ann", "B-1")}
        Assert.True(Globals.DBMgr.SaveTool(tool))
        ' The row starts with the remark "dented", so the save below has an existing remark to add
        ' to.
        Assert.True(Globals.DBMgr.InsertActivityRecord(New ActivityRecord With {.ToolRec = tool, .ToolId = "T-910", .TagID = "TAG-910",
            .Zone = "Bay 1", .EmployeeId = "E-1", .FirstName = "Ann", .LastName = "Smith", .Remarks = "dented",
            .Disposition = ToolRecord.ToolStatusEnum.Lost, .Quantity = 1, .DateOut = Now}, "DCR"))
        Using d As New Dialogs(), f = Shown(New frmActivityLog)
            ' Column 5 of the log list holds the tool ID, which is how the seeded row is picked
            ' out.
            f.lvActivityLog.Items.Cast(Of ListViewItem)().First(Function(r) r.SubItems(5).Text = "T-910").Selected = True
            f.txtNewRemark.Text = "found in bay 2"
            ' Saving adds the new remark after the old one on a new line, as the column 10 check
            ' shows: "dented" & vbCrLf & "found in bay 2".
            f.btnSave.PerformClick()
            Assert.Contains(f.lvActivityLog.Items.Cast(Of ListViewItem)(), Function(r) r.SubItems(10).Text = "dented" & vbCrLf & "found in bay 2")
        End Using
        ' The stored remark only needs to end with the new text, since the old remark comes before
        ' it.
        Assert.Contains(CType(Globals.DBMgr.GetActivityLogsWithRemarks(), List(Of ActivityRecord)), Function(a) a.ToolId = "T-910" AndAlso a.Remarks.EndsWith("found in bay 2"))
    End Sub

    <Fact>
    Public Sub BackUpCopiesTheDatabaseAndTheMediaFilesAndKeepsItsFolder()
        ' A GUID in each folder name keeps runs from colliding, both for the media source and the
        ' backup target.
        Dim media = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "media-" & Guid.NewGuid().ToString("N"))).FullName
        Dim target = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "backup-" & Guid.NewGuid().ToString("N"))).FullName
        ' One media file with known content, so the copied file can be checked byte for byte as
        ' text.
        IO.File.WriteAllText(IO.Path.Combine(media, "T-1.jpg"), "photo")
        ' The backup writes its location into the settings. Running inside InSettingsFile keeps
        ' that write in a throwaway file.
        InSettingsFile(Sub(file)
            ' Points the program at the fixture's database, which is the one the backup copies.
            App.Configuration.DBName = SqlServerFixture.Database
            App.Configuration.PCMediaStoragePath = media
            Using d As New Dialogs(), f = Shown(New frmBackUp)
                f.txtBackUpDir.Text = target
                f.btnBackUp.PerformClick()
                Assert.Equal("Backed up successfully", f.lblStatus.Text)
            End Using
            ' ConfigIn reads the file afresh, so this passes only if the location was written to
            ' disk, and with a backslash added to the end.
            Assert.Equal(target & "\", ConfigIn(file).BackUpLocation) ' what the next start reads
        End Sub)
        ' The database file must exist in the target with some content.
        Assert.True(New IO.FileInfo(IO.Path.Combine(target, "ZoneLog.mdf")).Length > 0)
        Assert.Equal("photo", IO.File.ReadAllText(IO.Path.Combine(target, "T-1.jpg")))
        ' Cleanup runs only when every assertion has passed.
        IO.Directory.Delete(media, True) : IO.Directory.Delete(target, True)
    End Sub

    ''' <summary>Runs body on settings kept in a new file of their own, then puts the program's back.</summary>
    Private Shared Sub InSettingsFile(body As Action(Of String))
        ' The program's settings are saved here so that Finally can put them back even if body
        ' throws.
        Dim previous = App.Configuration
        ' A GUID-named file per call, so tests never share a settings file.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "settings-" & Guid.NewGuid().ToString("N") & ".config")
        Try
            ' From here on, the program's settings read from and write to this file.
            App.Configuration = ConfigIn(file)
            body(file)
        Finally
            App.Configuration = previous
            ' The file is deleted after the old settings are restored, whether body passed or
            ' failed.
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' Initialize reads the given section of the file through the Westwind provider. Each call
    ''' therefore gives a new object holding what is on disk at that moment, which is how the tests
    ''' see what was saved.
    ''' </summary>
    Private Shared Function ConfigIn(file As String) As AppConfig
        Dim c As New AppConfig()
        c.Initialize(New ConfigurationFileConfigurationProvider(Of AppConfig) With {.ConfigurationFile = file, .ConfigurationSection = "AppConfig"})
        Return c
    End Function

    <Fact>
    Public Sub SettingsLoadValidateTestConnectionAndMailAndSave()
        InSettingsFile(Sub(file)
            ' These values are set before the form opens so that its load fills the fields from
            ' them. The wrong password makes the first connection test fail.
            App.Configuration.DBServerName = Fx.DataSource
            App.Configuration.DBName = SqlServerFixture.Database
            App.Configuration.DBUserID = SqlServerFixture.User
            App.Configuration.DBPassWord = "wrong"
            ' An empty station ID is asked about (No keeps the dialog open); the connection test
            ' fails on the wrong password and passes on the right one.
            Using d As New Dialogs(Dialogs.Click("No")), f = Shown(New frmSetup)
                Assert.Equal(Fx.DataSource, f.txtServerName.Text)
                ' An empty station ID makes OK ask a question. The only queued answer,
                ' Click("No"), keeps the dialog open.
                f.txtCartId.Text = ""
                f.btnOK.PerformClick()
                Assert.True(f.Visible)
                f.tcSetup.SelectedTab = f.tpDatabase
                ' This test fails on the wrong password. Its error box is clicked OK by the
                ' answerer, and once the password is right the second test shows a success box.
                f.btnSQLTest.PerformClick()
                f.txtPassword.Text = SqlServerFixture.Password
                f.btnSQLTest.PerformClick()
                ' The test mail goes through the SMTP server on this machine.
                Using smtp As New SmtpFixture()
                    f.tcSetup.SelectedTab = f.tpEmail
                    f.txtSMTPServerName.Text = smtp.ServerName
                    f.txtFromAddress.Text = "station@example.com"
                    f.txtToAddress.Text = "crib@example.com"
                    f.txtSubject.Text = "Station test"
                    f.btnSendTestEmail.PerformClick()
                    ' WaitFor(1) waits for one message, and Single checks that exactly one
                    ' arrived.
                    Assert.Contains("Subject: Station test", Assert.Single(smtp.WaitFor(1)))
                End Using
                ' Each Seen entry is cut after its first colon and the space that follows. For
                ' example, in "Success: …" the colon is at index 7, so Substring(0, 9) gives
                ' "Success: ". The order shows the warning, the failed test, the passed test and
                ' the sent mail.
                Assert.Equal({"Warning: ", "SQL Connection Error: ", "Database Connection Test: ", "Success: "}, d.Seen.Select(Function(s) s.Substring(0, s.IndexOf(":"c) + 2)))

                ' With a station ID, OK no longer asks.
                f.txtCartId.Text = "ST-9"
                f.optImpinj.Checked = True
                f.tcSetup.SelectedTab = f.tpReadersUHF
                ' The Impinj group shows once that reader is chosen and its tab is selected.
                Assert.True(f.gbImpinj.Visible)
                ' Index 2 in every power and sensitivity list. It is saved as 14.0 for the fourth
                ' antenna's power and -68 for the first antenna's sensitivity.
                For Each c In {f.cmbTx1Power, f.cmbTx2Power, f.cmbTx3Power, f.cmbTx4Power, f.cmbAnt1Sens, f.cmbAnt2Sens, f.cmbAnt3SEns, f.cmbAnt4Sens}
                    c.SelectedIndex = 2
                Next
                f.btnOK.PerformClick()
                ' A DialogResult of OK shows that the form accepted the settings instead of
                ' refusing them.
                Assert.Equal(DialogResult.OK, f.DialogResult)
            End Using
            ' Read back from the file, so every assertion below checks what was written to disk.
            Dim saved = ConfigIn(file)
            Assert.Equal("ST-9", saved.StationID)
            ' The connection string is built from the server, database, user and corrected
            ' password, and it must equal the fixture's own.
            Assert.Equal(Fx.ConnectionString, saved.SQLConnectionString)
            Assert.Equal("Impinj", saved.ReaderType)
            Assert.Equal(14.0, saved.Antenna4Power)
            Assert.Equal(-68, saved.Ant1Sensitivity)
        End Sub)
    End Sub

    <Fact>
    Public Sub SettingsShowAZoneStationAsTheMonitorStationAndSaveTheChosenType()
        InSettingsFile(Sub(file)
            App.Configuration.StationID = "ST-1"
            ' A RENVOTIX station type is shown on the form as the monitor radio button.
            App.Configuration.StationType = "RENVOTIX"
            Using d As New Dialogs(), f = Shown(New frmSetup)
                Assert.True(f.rbFENROZAMonitor.Checked)
                f.btnOK.PerformClick()
            End Using
            ' Saving without changes keeps the stored type.
            Assert.Equal("RENVOTIX", ConfigIn(file).StationType)
            Using d As New Dialogs(), f = Shown(New frmSetup)
                ' Choosing tool crib saves "TOOLCRIB" to the same file.
                f.rbToolCrib.Checked = True
                f.btnOK.PerformClick()
            End Using
            Assert.Equal("TOOLCRIB", ConfigIn(file).StationType)
        End Sub)
    End Sub

    <Fact>
    Public Sub ReadBadgeInPcwoModeKeepsTheTypedNumberForTheCaller()
        ' RequestType is set before the form is shown, so the form opens in that mode.
        Using d As New Dialogs(), f = Shown(New frmReadBadge With {.RequestType = "Read_PCWO"})
            f.txtBadgeNumber.Text = "PCWO-42"
            f.btnOK.PerformClick()
            Assert.Equal("PCWO-42", f.PCWO_Number)
            Assert.Equal(frmReadBadge.ReadBadgeStatus.PCWOEntered, f.ReadBadgeResult)
            ' The typed number is taken with no message box.
            Assert.Empty(d.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub LicenceDialogShowsThisMachinesCode()
        Dim lic As New clsIntelliLockLicense()
        Assert.False(lic.CheckLicense(""))
        Dim shownCode As String = Nothing
        ' This is the only answer queued, and it goes to the form the licence object opens. It
        ' reads the code the form shows, then closes it.
        Using d As New Dialogs(Sub(f)
                                   shownCode = CType(f, frmIntelliLockAbout).txtValicationCode.Text
                                   f.Close()
                               End Sub)
            ' This call returns only once the opened dialog has been answered and closed.
            lic.DisplayHardwareKey()
        End Using
        ' The shown code must equal the hardware ID that the library computes with these same
        ' arguments.
        Assert.Equal(IntelliLock.Licensing.HardwareID.GetHardwareID(True, False, True, True, True, False), shownCode)
        ' Five groups of four word characters, joined by hyphens.
        Assert.Matches("^(\w{4}-){4}\w{4}$", shownCode)
    End Sub
End Class
