' Runs the main form's login at startup and backs several of its toolbar, list and menu actions. A
' one-shot startup timer calls GetEmployeeRecord, which seeds a default admin when no employees
' exist, then gets a person either from the badge-reading dialog or from the wait-for-badge
' dialog. On check-in it records that person in Globals.CurrentUsers and the database, then
' applies access levels. The other handlers show an enlarged photo, open a context menu, jump to
' tabs by caption, preview tool reports filtered by the current zone and configured begin date,
' and write a report to a temp file for a background mail worker. State is shared through Globals
' (DBMgr, ReadBadge, CurrentUsers, CurrentUserCheckingInOut, CurrentState) and the
' RFIDCancel_ManualEntry flag.
Imports System.IO
Imports System.Data.OleDb
Imports RenleTro
Imports RenleTro.Logger
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The enlarged photo window opened by the picTool handlers; it is set to Nothing once closed
    ''' on mouse leave.
    ''' </summary>
    Private frmPhotoLarge As frmShowPhotoLarge
    ''' <summary>
    ''' Created on demand for each badge wait and closed and cleared in the Finally block, so every
    ''' login starts with a fresh window.
    ''' </summary>
    Private m_frmWaitForBadgeTag As frmWaitForBadgeTag

    ''' <summary>
    ''' The record returned by the startup login; it stays Nothing when the login is cancelled or
    ''' fails, or when the admin was just seeded.
    ''' </summary>
    Private m_CurrentEmpRecLogin As EmployeeRecord
    Dim ElectronicMail As clsElectronicMail
    Dim Reports As clsReports
    ' False only on kiosk machines, which lack the work-group views, the daily report and these
    ' report menus; this station is no kiosk.
    Private Const Take2 As Boolean = True

#Region "Sub Routines Executed from Name Badge App"

#Region "Login Auth"

    ''' <summary>
    ''' isCheckingIn selects the LOGIN or LOGOUT wording and decides whether the person is recorded.
    ''' idType, when not empty, overrides the configured ID type. Returns Nothing on cancel or on
    ''' any error.
    ''' </summary>
    Private Function GetEmployeeRecord(isCheckingIn As Boolean, Optional idType As String = "") As EmployeeRecord
        ' Both sources are upper-cased, so "dbadmin" in the configuration still takes the DBADMIN
        ' branch.
        Dim employeeID As String = App.Configuration.EmployeeIDType.ToUpper
        Dim empRec As EmployeeRecord = Nothing
        If Not idType = "" Then employeeID = idType.ToUpper
        Try

            ' With an empty employee table, a default admin is inserted so that someone can sign
            ' in at all.
            If Globals.DBMgr.GetEmployeeCount = 0 Then
                Dim initAdminEmp As New EmployeeRecord("DBAdmin", "Administrator", "Default", "DBAdmin", 2)
                Globals.DBMgr.InsertEmployee(initAdminEmp)
                MsgBox("There are currently no people setup in the system.  " & vbNewLine &
                         "Application will not function correctly until people are addded." & vbNewLine &
                         "A generic admin user has been setup.  When prompted, sign in with badge# = DBAdmin",
                        , "Employees Missing")
                ' The nested call takes the DBADMIN path with isCheckingIn True, so the admin's
                ' login is recorded inside it, while this outer call still returns Nothing to its
                ' caller.
                GetEmployeeRecord(True, "DBADMIN")
                Return Nothing
            Else

                ' Cleared before the badge wait so that a person left over from an earlier scan
                ' can't be returned by the non-manual path below.
                Globals.CurrentUserCheckingInOut = Nothing

                Select Case employeeID
                    Case "DBADMIN"
                        Try

                            ' The badge dialog is kept in Globals and reused across calls, so
                            ' RequestType and the label are reset each time before it is shown.
                            If Globals.ReadBadge Is Nothing Then
                                Globals.ReadBadge = frmReadBadge
                            End If

                            If isCheckingIn Then
                                Globals.ReadBadge.RequestType = "LOGIN"
                                Globals.ReadBadge.SetLabelText("Logging in.")
                            Else
                                Globals.ReadBadge.RequestType = "LOGOUT"
                                Globals.ReadBadge.SetLabelText("Logging out.")
                            End If

                            Globals.ReadBadge.ShowDialog()

                            ' Read only after the modal dialog closes; it is Nothing if the dialog
                            ' produced no person.
                            empRec = Globals.ReadBadge.EmpRec

                        Catch ex As Exception
                            MsgBox(GardeNix.Utilities.getFullErrorMessage(ex))
                        End Try

                    Case Else

                        Try
                            ' Marks the app as waiting for an employee badge while the modal wait
                            ' window is up. The startup tick puts it back to IDLE afterward.
                            Globals.CurrentState = Globals.AppState.EmployeeBadge
                            If m_frmWaitForBadgeTag Is Nothing Then
                                m_frmWaitForBadgeTag = New frmWaitForBadgeTag
                                ' The same instance is also published through BadgeWaitForm and
                                ' WaitFor, so other code in the form can reach the open wait
                                ' window.
                                BadgeWaitForm = m_frmWaitForBadgeTag
                                WaitFor = m_frmWaitForBadgeTag
                            End If
                            m_frmWaitForBadgeTag.LabelText = "Waiting for badge tag..."
                            ' Centres horizontally. For example, a 1000-wide main form and a
                            ' 300-wide wait window give Left = 500 - 150 = 350.
                            m_frmWaitForBadgeTag.Left = (Me.Width / 2) - (m_frmWaitForBadgeTag.Width / 2)
                            ' Simplifies to half the main height minus the wait height plus 50.
                            ' For example, heights 800 and 200 give 400 + 250 - 400 = 250.
                            m_frmWaitForBadgeTag.Top = CInt(Me.Height / 2) + (m_frmWaitForBadgeTag.Height + 50) - (m_frmWaitForBadgeTag.Height * 2)
                            m_frmWaitForBadgeTag.ShowDialog()

                            'Dialog and Manual Entry code begins here
                            Try
                                ' When set, the person comes from the badge dialog with manual
                                ' entry. Otherwise it comes from Globals.CurrentUserCheckingInOut,
                                ' and stays Nothing if nothing filled that while the wait window
                                ' was open.
                                If RFIDCancel_ManualEntry Then 'if true, then need to show ReadBadge dialog with manually enter badge tag option
                                    If Globals.ReadBadge Is Nothing Then
                                        Globals.ReadBadge = frmReadBadge
                                    End If


                                    If isCheckingIn Then
                                        Globals.ReadBadge.RequestType = "LOGIN"
                                        Globals.ReadBadge.SetLabelText("Logging in.")
                                    Else
                                        Globals.ReadBadge.RequestType = "LOGOUT"
                                        Globals.ReadBadge.SetLabelText("Logging out.")
                                    End If

                                    Globals.ReadBadge.ShowDialog()

                                    empRec = Globals.ReadBadge.EmpRec
                                Else
                                    empRec = Globals.CurrentUserCheckingInOut
                                End If

                                ' Reset so the next login starts with the badge wait again instead
                                ' of going straight to manual entry.
                                RFIDCancel_ManualEntry = False
                            Catch ex As Exception
                                MsgBox(GardeNix.Utilities.getFullErrorMessage(ex))
                            End Try
                        Catch ex As Exception
                            MsgBox(GardeNix.Utilities.getFullErrorMessage(ex))
                        Finally
                            ' Runs even after an error, so a failed wait never leaves the window
                            ' open or reused.
                            If m_frmWaitForBadgeTag IsNot Nothing Then
                                m_frmWaitForBadgeTag.Close()
                                m_frmWaitForBadgeTag = Nothing
                            End If
                            'end code changes
                        End Try

                End Select

            End If

            ' Only check-ins are recorded. A logout returns the person without touching
            ' CurrentUsers or the login table. A person checking in twice is added to the list
            ' twice.
            If isCheckingIn Then
                If Globals.CurrentUsers Is Nothing Then
                    Globals.CurrentUsers = New List(Of EmployeeRecord)
                End If

                If empRec IsNot Nothing Then
                    Globals.CurrentUsers.Add(empRec)
                    Globals.DBMgr.InsertUserLogin(empRec, "Login")
                    ' The toolbar shows the most recent person to log in.
                    CurrentUserToolStripTxt.Text = empRec.FullName
                End If
            End If

            ' Runs even when no person was found, so access levels are always refreshed after a
            ' login attempt.
            SetAccessLevel()

            GetEmployeeRecord = empRec

        Catch ex As Exception
            ' Any error, including a database error from the count or the seed insert, is logged
            ' and yields Nothing.
            AppLogger.LogMsg(Logger.LogLevel.ERR, "Hit an Error in Login routine. Error: {0}", ex.ToString)
            Return Nothing
        End Try

    End Function

    Private Sub tmrStartUp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStartUp.Tick
        Try
            If App.Configuration.EmployeeIDType.ToUpper <> "DBADMIN" Then
            End If

            ' Disabled before the login because ShowDialog keeps processing messages. A timer left
            ' running could tick again and start a second login on top of the first.
            tmrStartUp.Enabled = False

            m_CurrentEmpRecLogin = GetEmployeeRecord(True)
            ' Put back to IDLE whether the login succeeded, was cancelled or failed inside
            ' GetEmployeeRecord.
            Globals.CurrentState = Globals.AppState.IDLE

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.ERR, "Hit an error in action. Error: {0}", ex.ToString)
        Finally
        End Try
    End Sub

#End Region

    Private Sub ShowInfo(ByVal Title As String, ByVal Message As String, ByVal Icon As ToolTipIcon)
        Try
            NotifyInfo.BalloonTipText = Message
            NotifyInfo.BalloonTipTitle = Title
            NotifyInfo.BalloonTipIcon = Icon
            ' 5000 is the requested balloon timeout in milliseconds.
            NotifyInfo.ShowBalloonTip(5000)
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.ERR, "Hit an error in showinfo. Error: {0}", ex.ToString)
        End Try
    End Sub

#End Region

    Private Sub picTool_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTool.MouseHover
        Try
            If picTool.ImageLocation <> "" Then
                ' A non-modal window, so the main form stays usable while the large photo is up.
                ' Nothing opens when no image path is set.
                frmPhotoLarge = New frmShowPhotoLarge(picTool.ImageLocation)
                frmPhotoLarge.Show()
            End If
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.ERR, "Hit an error in action. Error: {0}", ex.ToString)
        End Try
    End Sub

    Private Sub picTool_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTool.MouseLeave
        Try
            ' Closes only the window tracked in frmPhotoLarge.
            If frmPhotoLarge IsNot Nothing Then
                frmPhotoLarge.Close()
                frmPhotoLarge = Nothing
            End If
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.ERR, "Hit an error in action. Error: {0}", ex.ToString)
        End Try
    End Sub

    Private Sub picTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTool.Click
        Try

            If picTool.ImageLocation <> "" Then
                ' Closes any window already open from a hover before replacing the reference, so a
                ' click leaves exactly one enlarged photo tracked.
                If frmPhotoLarge IsNot Nothing Then
                    frmPhotoLarge.Close()
                End If
                frmPhotoLarge = New frmShowPhotoLarge(picTool.ImageLocation)
                frmPhotoLarge.Show()
            End If
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.ERR, "Hit an error in action. Error: {0}", ex.ToString)
        End Try
    End Sub

    Private Sub lvCheckInOut_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvCheckInOut.MouseUp
        If e.Button = MouseButtons.Right Then
            ' e.Location is relative to the list view, so the menu opens at the cursor.
            cmsCheckInOut.Show(lvCheckInOut, e.Location)
        End If
    End Sub

    Private Sub btnViewAllWorkGroups_Click(sender As Object, e As EventArgs) Handles btnViewAllWorkGroups.Click
        Dim tp As TabPage

        ' Take2 is True here, so this guard never exits on this station.
        If Not Take2 Then
            Exit Sub
        End If

        Try
            For Each tp In tcMain.TabPages
                ' Matches the tab caption case-insensitively. If no tab matches, the selection
                ' does not change.
                If tp.Text.ToUpper = "CHECK IN / OUT" Then
                    tcMain.SelectedTab = tp
                    Exit For
                End If
            Next

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.ERR, "Hit an error in action. Error: {0}", ex.ToString)
            tsslMessage.Text = ex.Message
        End Try
    End Sub

    Private Sub btnViewSpecificWorkGroup_Click(sender As Object, e As EventArgs) Handles btnViewSpecificWorkGroup.Click
        Dim tp As TabPage

        Dim zoneName As String

        'Kiosk machines do not have this option
        If Not Take2 Then
            Exit Sub
        End If

        Try
            zoneName = InputBox("Enter specific workgroup to go to.", App.Title)

            ' InputBox returns an empty string on Cancel, so Cancel and a blank entry both exit
            ' silently.
            If zoneName.Trim = "" Then
                Exit Sub
            End If

            For Each tp In tcMain.TabPages
                ' Case-insensitive but not trimmed. For example, "paint " does not match a tab
                ' captioned "PAINT", and it falls through to the not-found message.
                If tp.Text.ToUpper = zoneName.ToUpper Then
                    tcMain.SelectedTab = tp
                    Exit Sub
                End If
            Next

            MsgBox("Specific zone not located, make sure the zone name matches exactly. ZoneName: " & zoneName)

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.ERR, "Hit an error in action. Error: {0}", ex.ToString)
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub EmailTestDailyTimer()

        If Not Take2 Then
            Exit Sub
        End If

        Try

            Dim attachFile As String = Path.GetTempPath & "FENROZA_PlantTemperatureLog.txt"

            ' The report text is built first; a failure here is logged and no mail is queued.
            Dim htmlTest As String = Reports.CalibrationExceptionReport

            AppLogger.LogMsg(Logger.LogLevel.TRAC, "...Creating temperature log file for attachment to email again...")

            ' Deleted first, and the writer is opened with append False, so the attachment holds
            ' only this run's report.
            If File.Exists(attachFile) Then
                File.Delete(attachFile)
            End If

            Dim writer As New StreamWriter(attachFile, False)
            writer.Write(htmlTest)
            writer.Close()
            writer = Nothing

            ElectronicMail.Subject = "FENROZA Check In / Check Out Calibration Exceptions Report"
            ElectronicMail.Msg = "This email was automatically sent by the FENROZA_CheckInCheckOut program." & vbNewLine & vbNewLine &
                                 "Attached is the FENROZA Calibration exceptions report."

            ElectronicMail.AttachmentFileName = attachFile

            ElectronicMail.ToAddr = App.Configuration.CalibrationRptEmailAddress

            ' A blank or whitespace-only configured sender falls back to a fixed default address.
            If App.Configuration.Email_FromAddress.Trim <> "" Then
                ElectronicMail.FromAddr = App.Configuration.Email_FromAddress
            Else
                ElectronicMail.FromAddr = "noreply@reports.example"
            End If

            ' The mail fields set above are handed to the bwEmail background worker. If that
            ' worker is still busy, RunWorkerAsync throws InvalidOperationException, and the catch
            ' logs it.
            bwEmail.RunWorkerAsync()
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.ERR, "Hit an error in EmailTestDailyTimer. Error: {0}", ex.ToString)
        End Try
    End Sub

    Private Sub ItemsCheckedInToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItemsCheckedInToolStripMenuItem.Click
        Dim dsAdapter As RenvoTix.ToolTracDataSetTableAdapters.ToolsTableAdapter

        Dim rpt As rptCheckedIn

        If Not Take2 Then
            Exit Sub
        End If

        Try
            rpt = New rptCheckedIn

            ' The title carries the zone that is also used as the data filter below.
            rpt.xrlblReportTitle.Text = "ITEMS CHECKED IN REPORT - " & Globals.CurrentZone

            rpt.xrlblBeginDate.Text = App.Configuration.BeginDate.ToShortDateString
            rpt.xrlblCurrentDate.Text = Now.ToShortDateString

            dsAdapter = New RenvoTix.ToolTracDataSetTableAdapters.ToolsTableAdapter

            ' Points the adapter at the configured database before filling, not at the connection
            ' stored with the adapter.
            dsAdapter.Connection.ConnectionString = App.Configuration.SQLConnectionString
            dsAdapter.ClearBeforeFill = True

            ' Fills the report's own dataset table with tools in the current zone whose last
            ' status is CHECKED IN, limited by the configured begin date.
            dsAdapter.FillByZoneLastActiveStatus(rpt.ToolTracPriteMexDataSet1.Tools, Globals.CurrentZone, App.Configuration.BeginDate, "CHECKED IN")

            rpt.ShowPreviewDialog()

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.ERR, "Hit an error in {0}. Error: {1}", Me.Name, "ItemsCheckedInToolStripMenuItem_Click - " & ex.ToString)
        End Try
    End Sub

    Private Sub ItemsCheckedOutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItemsCheckedOutToolStripMenuItem.Click
        Dim dsAdapter As RenvoTix.ToolTracDataSetTableAdapters.ToolsTableAdapter

        Dim rpt As rptCheckedIn

        If Not Take2 Then
            Exit Sub
        End If

        Try
            rpt = New rptCheckedIn

            rpt.xrlblReportTitle.Text = "ITEMS CHECKED OUT REPORT - " & Globals.CurrentZone

            ' Reuses the checked-in layout and renames its activity and by-whom columns to fit
            ' checked-out rows.
            rpt.xrlblLastActivity.Text = "Last Checked Out On"
            rpt.xrlblChkedBy.Text = "Checked Out By"

            rpt.xrlblBeginDate.Text = App.Configuration.BeginDate.ToShortDateString
            rpt.xrlblCurrentDate.Text = Now.ToShortDateString

            dsAdapter = New RenvoTix.ToolTracDataSetTableAdapters.ToolsTableAdapter

            dsAdapter.Connection.ConnectionString = App.Configuration.SQLConnectionString
            dsAdapter.ClearBeforeFill = True

            ' Same query as the checked-in report with the status argument set to CHECKED OUT.
            dsAdapter.FillByZoneLastActiveStatus(rpt.ToolTracPriteMexDataSet1.Tools, Globals.CurrentZone, App.Configuration.BeginDate, "CHECKED OUT")

            rpt.ShowPreviewDialog()

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.ERR, "Hit an error in {0}. Error: {1}", Me.Name, "ItemsCheckedOutToolStripMenuItem_Click - " & ex.ToString)
        End Try
    End Sub

    Private Sub AllItemsAllZonesMenuItem_Click(sender As Object, e As EventArgs) Handles AllItemsAllZonesMenuItem.Click
        Dim dsAdapter As RenvoTix.ToolTracDataSetTableAdapters.ToolsTableAdapter

        Dim rpt As rptAllItemsAllZones1

        'kiosk machines do not have this option
        If Not Take2 Then
            Exit Sub
        End If

        Try
            rpt = New rptAllItemsAllZones1

            rpt.xrlblBeginDate.Text = App.Configuration.BeginDate.ToShortDateString
            rpt.xrlblCurrentDate.Text = Now.ToShortDateString

            dsAdapter = New RenvoTix.ToolTracDataSetTableAdapters.ToolsTableAdapter

            dsAdapter.Connection.ConnectionString = App.Configuration.SQLConnectionString
            dsAdapter.ClearBeforeFill = True

            ' Passes "%" in the zone and status slots where the other reports pass one zone and
            ' one status, keeping only the begin date limit.
            dsAdapter.FillByZoneLikeLastActiveStatusLike(rpt.ToolTracPriteMexDataSet1.Tools, "%", App.Configuration.BeginDate, "%")

            rpt.ShowPreviewDialog()

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.ERR, "Hit an error in {0}. Error: {1}", Me.Name, "ItemsCheckedOutToolStripMenuItem_Click - " & ex.ToString)
        End Try
    End Sub

End Class
