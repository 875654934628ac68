Imports System.Reflection
Imports Xunit
Imports RenvoTix

''' <summary>
''' Outside programs and devices as the program reaches them: the licence library, the camera
''' folder (Take Picture, frmMediaMgr), SMTP mail and the RFID reader (stubs/RfidReader). frmMain
''' is never shown (showing it runs its licence check, which refuses): the tests start it the way
''' Load does behind that check (setMainForm) and click its buttons as a user would.
''' </summary>
Public Class DevicesTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Db is the program's shared data manager, used to seed tools, employees and zones. Sql reads
    ''' tblPhotos directly.
    ''' </summary>
    Private ReadOnly Db As DBControl
    Private ReadOnly Sql As GardeNix.DataAccess

    Public Sub New(fx As SqlServerFixture)
        fx.UseForProgram()
        Db = Globals.DBMgr
        Sql = New GardeNix.DataAccess(GardeNix.DataAccess.enumDBType.SqlServer, fx.ConnectionString)
    End Sub

    Private Shared Sub Click(c As Control)
        ' The protected OnClick is invoked through reflection. PerformClick does nothing on a
        ' control that cannot be selected, and these forms are never shown.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Processes window messages every 20 ms until done is true or 15 seconds pass. Events raised
    ''' from other threads get handled this way. A timeout returns without error, so callers assert
    ''' afterwards.
    ''' </summary>
    Private Shared Sub Pump(done As Func(Of Boolean))
        Dim deadline = Now.AddSeconds(15)
        While Not done() AndAlso Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Shared Function NewDir(name As String) As String
        ' Makes a new, uniquely named folder under the temp folder, so tests never share files.
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), name & "-" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    Private Function PhotoRows(toolId As String) As Integer
        Return CInt(Sql.ExecuteQuery("Select Count(*) from tblPhotos where ToolID='" & toolId & "'").Tables(0).Rows(0)(0))
    End Function

    <Fact>
    Public Sub LicenceRefusedAndHardwareIdStable()
        Dim lic As New clsIntelliLockLicense()
        Dim msg As String = ""
        Assert.False(lic.CheckLicense(msg))
        ' No licence file is present, so the check must refuse with exactly this message.
        Assert.Equal("Your license file is missing.", msg)
        Dim code = lic.GetValidationCode()
        ' The code must be five groups of four uppercase hex digits joined by hyphens. The second
        ' call must return the same code.
        Assert.Matches("^[0-9A-F]{4}(-[0-9A-F]{4}){4}$", code)
        Assert.Equal(code, lic.GetValidationCode())
    End Sub

    <Fact>
    Public Sub PhotoImportedFromCameraFolderAndRemoved()
        App.Configuration.CameraMediaStoragePath = NewDir("camera")
        App.Configuration.PCMediaStoragePath = NewDir("media")
        IO.File.WriteAllBytes(IO.Path.Combine(App.Configuration.CameraMediaStoragePath, "IMG_0001.JPG"), {&HFF, &HD8, &HFF, &HD9})
        ' Importing is expected to name the copy after the tool ID typed into txtToolID.
        Dim stored = IO.Path.Combine(App.Configuration.PCMediaStoragePath, "T-300_1.JPG")
        Dim importedRows = -1, importedFile = False
        Using main As New frmMain()
            main.txtToolID.Text = "T-300"
            ' The handler runs while frmMediaMgr is open. The import results are recorded here
            ' because the same handler then removes the file and its row before the dialog closes.
            Using New Dialogs(Sub(f)
                                  Dim mgr = DirectCast(f, frmMediaMgr)
                                  mgr.lvMediaFiles.Items(0).Checked = True
                                  Click(mgr.btnImportSave)
                                  importedFile = IO.File.Exists(stored)
                                  importedRows = PhotoRows("T-300")
                                  mgr.lvPCFiles.Items(0).Checked = True
                                  ' The protected OnLinkClicked is invoked through reflection,
                                  ' which runs the remove handler without a link being clicked.
                                  GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mgr.llRemovePCMediaFiles, {New LinkLabelLinkClickedEventArgs(Nothing)})
                                  mgr.Close()
                              End Sub)
                ' Take Picture opens frmMediaMgr modally, and the Dialogs handler above drives it.
                Click(main.btnTakePicture)
            End Using
        End Using
        Assert.True(importedFile)
        Assert.Equal(1, importedRows)
        Assert.False(IO.File.Exists(stored))
        Assert.Equal(0, PhotoRows("T-300"))
    End Sub

    <Fact>
    Public Sub MailArrivesWithAttachment()
        Using smtp As New SmtpFixture()
            App.Configuration.Email_SMTPServerName = smtp.ServerName
            Dim report = IO.Path.Combine(NewDir("report"), "CalibrationReport.txt")
            IO.File.WriteAllText(report, "<h2>All Tools with Calibration Expired</h2>")
            Dim mail As New clsElectronicMail(App.Configuration.Email_SMTPServerName) With {
                .ToAddr = "qa@station.test", .FromAddr = "station@station.test", .Subject = "Calibration report", .AttachmentFileName = report}
            Assert.True(mail.SendEmail("Attached is the report."))
            ' Waits for one message to arrive; Single then fails if more than one arrived.
            Dim received = smtp.WaitFor(1).Single()
            Assert.Contains("Subject: Calibration report", received)
            Assert.Contains("filename=CalibrationReport.txt", received)
            ' The attachment must be carried as base64 of the file's exact bytes.
            Assert.Contains(Convert.ToBase64String(IO.File.ReadAllBytes(report)), received)
        End Using
    End Sub

    <Fact>
    Public Sub ReaderTagsReachCheckIn()
        Db.InsertZone("Hangar 9")
        Db.InsertEmployee(New EmployeeRecord("E-9", "Doe", "Jo", "BADGE-9"))
        For Each n In {"1", "2"}
            Db.SaveTool(New ToolRecord("T-9" & n, "Gauge " & n) With {.TagID = "TAG-9" & n, .CurrentZone = "Hangar 9", .Quantity = 1,
                        .ToolStatus = ToolRecord.ToolStatusEnum.CheckedOut, .LastUser = New EmployeeRecord("E-9")})
        Next
        App.Configuration.StationType = "RENVOTIX"
        App.Configuration.LastZone = "Hangar 9"
        App.Configuration.EmployeeIDType = "RFID"
        ' Binding to port 0 lets the system pick a free port. The listener is then stopped so the
        ' stub reader can take that port.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        App.Configuration.ReaderType = "Impinj"
        App.Configuration.ReaderAddress = "localhost:" & port
        ' The stub reader's executable is found by going four folders up from the test output,
        ' then into stubs/RfidReader/bin. The configuration folder name is taken from the test
        ' output path, followed by net48.
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "RfidReader", "bin",
                                  New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory).Parent.Name, "net48", "RfidReader.exe")

        Using main As New frmMain()
            main.tmrStartUp.Enabled = False ' no sign-in at start: check-in asks for the badge
            ' Reading Handle creates the window handle without showing the form.
            Dim handle = main.Handle
            Station.Run(main, "setMainForm")
            ' Waits until the status label exists before checking the reader state.
            Pump(Function() main.tsslReaderStatus.Available)
            Assert.Equal("Disconnected", main.tsslReaderStatus.Text) ' no reader there yet

            ' Runs the stub reader under mono on the chosen port. Each line written to its
            ' standard input is sent as a tag read.
            Using reader = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" --tcp {1}", exe, port)) With {
                                            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
                ' Reading the first output line waits until the reader is listening, so the
                ' restart below can find it.
                reader.StandardOutput.ReadLine() ' listening
                Click(main.btnRestartReader)
                Pump(Function() main.tsslReaderStatus.Text = "Connected")
                Assert.Equal("Connected", main.tsslReaderStatus.Text)

                ' Check-in waits for the badge (frmWaitForBadgeTag), then takes the tools' tags.
                Using New Dialogs(Sub(f) reader.StandardInput.WriteLine("BADGE-9"))
                    Click(main.btnCheckInTools)
                End Using
                Assert.Equal("E-9", Globals.CurrentUserCheckingInOut.EmployeeId)
                Assert.Equal(Globals.AppState.CheckIn, Globals.CurrentState)
                Using New Dialogs()
                    For Each tag In {"TAG-91", "TAG-92"}
                        reader.StandardInput.WriteLine(tag)
                        Pump(Function() main.lblTagID.Text = tag)
                        Assert.Equal(tag, main.lblTagID.Text)
                    Next
                End Using
                ' The reader process is killed so it does not outlive the test.
                reader.Kill()
            End Using
        End Using
    End Sub
End Class
