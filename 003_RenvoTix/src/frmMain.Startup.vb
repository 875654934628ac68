Imports System.IO
Imports System.Threading
Imports System.IO.Ports
Imports System.Net.Mail
Imports System.Management
Imports System.Xml.Serialization
Imports Westwind.Utilities.Configuration
Imports RenleTro
Imports RenleTro.Logger
Imports GardeNix
Imports RenvoTix.Globals
Imports RenvoTix.FZ_DBMgr
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports System.ServiceModel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Private WithEvents WaitFor As frmWaitForBadgeTag
    Private boolClosing As Boolean
    Private strHardWareKey As String = ""
    Private Reader As clsRfidReader

    '*****************************************************************************************
    '*  Procedure: frmMain_FormClosing (ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
    '*  Parameters passed de facto:
    '*              - sender
    '*              - e
    '*  Returns: None (Sub)
    '*****************************************************************************************
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The flag makes cleanup run only once even if closing is raised again. The Finally
            ' block ends the process whether or not cleanup throws.
            If boolClosing = False Then
                boolClosing = True
                CheckinCurrentUsers()
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.LEV_ERROR, "---> Exception Caught: ", ex.ToString)
        Finally
            End
        End Try
    End Sub

    '*****************************************************************************************
    '*  Procedure: frmMain_Load (ByVal sender As System.Object, ByVal e As System.EventArgs)
    '*  Parameters passed de facto:
    '*              - sender
    '*              - e
    '*  Returns: None (Sub)
    '*****************************************************************************************
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Application.EnableVisualStyles()

            ' initialize the AppLogger - needs to be done at startup
            AppLogger.Clear()
            SetLoggingLevel()
            ' A LogLevel of WARN is logged as testing or production; any other value is logged as
            ' development.
            AppLogger.LogMsgUncond(LogLevel.LEV_MANDATORY, "-----------> FENROZA ZONE STARTED <------------", If(App.Configuration.LogLevel = "WARN", "---> TESTING OR PRODUCTION <---(minimum logging)", "---> DEVELOPMENT <--- (maximum logging)"))
            ' Only the major, minor and revision parts of the version are logged; the build number
            ' is left out.
            AppLogger.LogMsgUncond(LogLevel.LEV_MANDATORY, "  Version:  ", My.Application.Info.Version.Major.ToString, My.Application.Info.Version.Minor.ToString, My.Application.Info.Version.Revision.ToString)

            ' upgrade the Config settings and write the config file: 
            ' These values are not always present in the file unless some changes occur, so: 
            ' ** PUT CHANGES HERE AS NEEDED CAUSE VERSION IS UPGRADED FROM EARLIER VERSION** 
            Try
                ' The upgrade block runs once per config file; after the flag is written it is
                ' skipped on every later start.
                If App.Configuration.SettingsUpgraded = False Then
                    ' Add new settings Here
                    App.Configuration.SettingsUpgraded = True
                    App.Configuration.Write()
                End If
                ' A config without a station type defaults to an FENROZA zone station.
                If IsNothing(App.Configuration.StationType) = True Then
                    App.Configuration.StationType = "RENVOTIX"
                    App.Configuration.Write()
                End If

            Catch ex As Exception
                ' Failures while upgrading settings are ignored so startup can continue with the
                ' values already loaded.
                Application.DoEvents()
            End Try

            ' Check the license key.
            lic = New clsIntelliLockLicense()
            ' strHardWareKey is the key passed to the licence check, and it is the key shown to
            ' the user when the check fails.
            Dim boolActive As Boolean = lic.CheckLicense(strHardWareKey)
            ' If the license check failed we show the HardwareKey and close.
            If Not boolActive Then
                lic.DisplayHardwareKey()
                Me.Close()
            End If

            If IsNothing(App.Configuration.LastCalibrationExpireChk) Then
                App.Configuration.LastCalibrationExpireChk = Now()
            ElseIf App.Configuration.LastCalibrationExpireChk < #1/1/1900# Then
                ' Missing or pre-1900 values are set to now, which makes the calibration check due
                ' on the first clock tick after the form is IDLE.
                App.Configuration.LastCalibrationExpireChk = Now()
            End If
            If IsNothing(App.Configuration.CalibrationChkDays) Then
                ' The calibration window defaults to 3 days when the setting is absent.
                App.Configuration.CalibrationChkDays = 3
            End If

            ' Build an instance of the Database Manager
            If DBMgr Is Nothing Then
                ' The connection string is rebuilt and stored in the config only when no DBControl
                ' exists yet. An existing DBMgr keeps its original connection.
                App.Configuration.SQLConnectionString = clsDBUtils.GetConnectionString
                DBMgr = New DBControl(App.Configuration.SQLConnectionString)
            End If
            Reports = New clsReports()

            '---> start up in IDLE state
            btnCheckInTools.Enabled = False
            btnCheckOutTools.Enabled = False

            If App.Configuration.UseWorkPackage Then
                btnViewSpecificWorkGroup.Visible = True
            Else
                btnViewSpecificWorkGroup.Visible = False
            End If

            ' Show the Splash Screen - starts thread off
            bwSplashy.RunWorkerAsync()
            ' Initialize the main form:
            setMainForm()

            AppLogger.LogMsg(LogLevel.LEV_MANDATORY, "Calibration Expiration Check was last run on: " + App.Configuration.LastCalibrationExpireChk.ToShortDateString + " at " + App.Configuration.LastCalibrationExpireChk.ToShortTimeString)

            ' set the picture box to a company logo
            If System.IO.File.Exists(App.Configuration.CompanyLogoPath) Then
                picLogo.ImageLocation = App.Configuration.CompanyLogoPath
            End If

            'initialize the ElectronicMail object
            ' If the Server User or Server Password is set then assume authentication is enabled on the email server ELSE disabled
            If App.Configuration.Email_Enabled Then
                ' Authentication, on port 587, is used only when both the user and the password
                ' are non-blank; otherwise the mail object is built with the server name alone.
                If App.Configuration.Email_ServerUser.Trim <> "" And App.Configuration.Email_ServerPW.Trim <> "" Then
                    ElectronicMail = New clsElectronicMail(App.Configuration.Email_SMTPServerName, App.Configuration.Email_ServerUser, App.Configuration.Email_ServerPW, 587)
                Else
                    ElectronicMail = New clsElectronicMail(App.Configuration.Email_SMTPServerName)
                End If
            End If

            ' set the app state to IDLE
            Globals.CurrentState = Globals.AppState.IDLE

            '=== set the windows form to desired size
            If App.Configuration.FullScreen Then
                Me.WindowState = FormWindowState.Maximized
                Me.MaximizeBox = False
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.LEV_ERROR, "---> Exception Caught: ", ex.ToString)
            MsgBox(GardeNix.Utilities.getFullErrorMessage(ex), MsgBoxStyle.OkOnly)
        End Try

    End Sub

    '*****************************************************************************************
    '*  Procedure: setMainForm()
    '*  Returns: None (Sub)
    '*****************************************************************************************
    Private Sub setMainForm()
        Dim boolZoneFound As Boolean
        Dim zone As String

        Try
            'initialize UI Stuff
            initializeMainForm()

            CartID = App.Configuration.StationID
            CurrentZone = App.Configuration.LastZone
            CurrentWorkGroup = App.Configuration.LastWorkGroup

            tsslMessage.Text = "CAO Version - " + My.Application.Info.Version.ToString

            lblCartIdValue.Text = CartID
            lblZoneValue.Text = CurrentZone

            'show the time 
            TmrCheckInOut_Tick()
            tmrClockUpdate.Interval = 500   ' 1/2 second
            tmrClockUpdate.Enabled = True

            ' Connect the reader the settings name; each tag it reads goes to ProcessTagID.
            Reader = New clsRfidReader(Me, AddressOf ProcessTagID, tsslReaderStatus)
            Reader.Start()

            ' Globals.StationType must be set before setWorkGroupTabs runs, because that routine
            ' decides between the UNLIMITED and Specific Tooling tabs from it. Any station type
            ' other than RENVOTIX is treated as a tool crib.
            If App.Configuration.StationType = "RENVOTIX" Then
                Globals.StationType = StationTypeEnum.RENVOTIX
                Me.Text = "FENROZA Zone Check Out/In System"
            Else
                Globals.StationType = StationTypeEnum.TOOLCRIB
                Me.Text = "Central Tool Crib Check Out/In System"
            End If
            '=== Read the DB for Work Groups and build the Tabs
            setWorkGroupTabs()


            '=== Read the ZONES from the DB as a string array and place in list
            If Not DBMgr.GetZones(AllZones) Then
                MsgBox("Error Loading Zone information", MsgBoxStyle.OkOnly)
            End If

            ' validate the current zone
            boolZoneFound = False
            For Each zone In AllZones
                ' Zone names must match exactly, including case; a saved zone that is not in the
                ' database is cleared rather than kept.
                If CurrentZone = zone Then
                    boolZoneFound = True
                End If
            Next
            ' validate that the zone is a valid zone
            If Not boolZoneFound Then
                CurrentZone = ""
                lblZoneValue.Text = ""
            End If

            '=== Read the DB for REMARKS and build the drop down list
            AllRemarks = DBMgr.GetAllRemarks()

            '---> set all form variables
            'Set the tab to show data
            tcMain.SelectedTab = tcMain.TabPages(tcMain.TabCount - 1)

            '=== Read the DB for default message timeout period
            MessageTimeOut = App.Configuration.MessageTimeOutSeconds
            PhotoTimeOut = App.Configuration.PhotoTimeOutSeconds

            ' initialize the timers
            tmrLastID.Interval = MessageTimeOut * 1000

            ' initialize all the tool names from the TOOL table in TOOL DATABASE
            ToolTypes = DBMgr.GetAllToolDescriptions

            ' Initialize Auto Complete control with custom initialized String Collection
            txtDescription.AutoCompleteCustomSource = ToolTypes

            ' set the picture box to a company logo
            If System.IO.File.Exists(App.Configuration.CompanyLogoPath) Then
                picLogo.ImageLocation = App.Configuration.CompanyLogoPath
            End If

            ' Remove the NukeTools from the Menu
            NukeAllToolsToolStripMenuItem.Visible = False

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.LEV_ERROR, "---> Exception Caught: ", ex.ToString)
        End Try

    End Sub

    Private Sub initializeMainForm()
        Try

            ' there are no controls that need to be initialized at this time

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.LEV_ERROR, "---> Exception Caught: " + ex.ToString)
        End Try

    End Sub

    Private Sub setWorkGroupTabs()
        Dim boolWorkGroupFound As Boolean
        Dim tabpage As String

        boolWorkGroupFound = False
        Try
            ' On failure a message is shown, but the tabs are still built from whatever
            ' AllWorkGroups holds.
            If Not DBMgr.GetWorkGroups(AllWorkGroups) Then
                MsgBox("Error Loading Work Group information", MsgBoxStyle.OkOnly)
            End If

            ' populate the tabs with the work groups
            tcMain.TabPages.Clear()
            For Each tabpage In AllWorkGroups
                If tabpage.ToUpper = "UNLIMITED" Then
                    boolWorkGroupFound = True
                End If
                tcMain.TabPages.Add(tabpage)
            Next

            ' If this is a toolcrib add an unlimited tab
            If StationType = StationTypeEnum.TOOLCRIB Then
                ' The UNLIMITED group is matched without regard to case. A tool crib inserts it
                ' into the database only when it is missing, so later starts find it in the list
                ' and do not insert it again.
                If Not boolWorkGroupFound Then
                    DBMgr.InsertWorkGroup("UNLIMITED")
                    tcMain.TabPages.Add("UNLIMITED")
                End If
            Else    ' if this is RenvoTix - add the Specific tooling  tab
                ' FENROZA zone stations always get Specific Tooling as the last tab, after all the
                ' database work groups.
                tcMain.TabPages.Add("Specific Tooling")
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.LEV_ERROR, "---> Exception Caught: ", ex.ToString)
            MsgBox("Error Loading Work Group information." + GardeNix.Utilities.getFullErrorMessage(ex), MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub bwSplashy_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwSplashy.DoWork
        Try
            ' The splash form is created, shown, closed and disposed entirely inside the
            ' background worker.
            Dim splash As New frmSplashTrans()
            splash.Show()
            splash.Close()
            splash.Dispose()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.LEV_ERROR, "---> Exception Caught: ", ex.ToString)
        End Try
    End Sub

    '*****************************************************************************************
    '*  Procedure: tmrClockUpdate_Tick( ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClockUpdate.Tick
    '*  Parameters passed de facto:
    '*              - sender
    '*              - e
    '*  Returns: None (Sub)
    '*****************************************************************************************
    Private Sub tmrClockUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClockUpdate.Tick
        Try
            'show the time 
            TmrCheckInOut_Tick()

            ' Timed calibration expiration processing
            If CurrentState = AppState.IDLE Then    '---> don't run while other stuff is running
                ' The report only runs while the app is IDLE and only when a report address is
                ' configured; an empty address turns the periodic report off entirely.
                If App.Configuration.CalibrationRptEmailAddress <> "" Then
                    ' The stored value is the time the next check falls due, not the time of the
                    ' last run. After a run it is set to the run time plus 24 hours, so a report
                    ' sent at 08:00 Monday makes the next one due at 08:00 Tuesday.
                    If App.Configuration.LastCalibrationExpireChk < Now() = True Then  '---> Need to run the check so do it here if connected to the DB
                        ' If the database is not connected, the due time is left unchanged, so the
                        ' check is retried on every half-second tick until a connection exists.
                        If DBMgr.IsConnected Then
                            EmailTestDailyTimer()
                            App.Configuration.LastCalibrationExpireChk = Now().AddHours(24)
                            ' Writing the config keeps the next due time across restarts, so
                            ' reopening the app does not send the report again early.
                            App.Configuration.Write()
                        End If

                    End If
                End If
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.LEV_ERROR, "---> Exception Caught: ", ex.ToString)
        End Try

    End Sub

End Class
