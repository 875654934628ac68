' Drives the station's tag scanning. Two setup routines identify the employee by badge, load the
' relevant tools into lvCheckInOut and leave the station in the CheckOut or CheckIn state.
' ProcessTagID then handles each scanned tag according to Globals.CurrentState. CurrentState,
' CurrentUserCheckingInOut, CurrentWorkGroup and LastTagID are shared state that these methods
' read and overwrite, so a setup routine must run before scans do useful work. In any state
' without a matching case, a scan is shown but no lookup happens. UIUpdateBarCodeState separately
' colours the scanner status in the status strip.
Imports System.ServiceModel
Imports DevExpress.XtraReports.Design
Imports DevExpress.XtraReports.Templates
Imports RenvoTix.ncom.renletro.smartcabinetlocksservice
Imports RenleTro
Imports RenleTro.ConfigurationManager

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Wait-for-badge dialog. When it is set, the EmployeeBadge case of ProcessTagID closes it once
    ''' a badge has been resolved, declined or registered.
    ''' </summary>
    Private BadgeWaitForm As frmWaitForBadgeTag
    ''' <summary>
    ''' Holds the tool record from the latest scan in the EditTool state, which is then handed to
    ''' MarkLostDamagedItem when that dialog is set.
    ''' </summary>
    Private EditTool As ToolRecord
    ''' <summary>
    ''' Decommission dialog, closed by the DecommissionTags case as soon as a tag arrives and before
    ''' the item is processed.
    ''' </summary>
    Private CancelDecommission As frmCancelDecommission
    ''' <summary>
    ''' Receives EditTool through IncomingTool, then SetIncomingTool is called, in that order.
    ''' </summary>
    Private MarkLostDamagedItem As frmMarkItemAs

#Region "MAIN_LOGIC"
    ''' <summary>
    ''' Prepares the station for check-out. It requires a zone, identifies the employee by badge and
    ''' lists the items currently checked in for the zone, leaving the station in the CheckOut
    ''' state. Any exception is logged and shown, and the state stays at whatever the last completed
    ''' step set.
    ''' </summary>
    Private Sub EnableTagLookUp()
        Try
            If Globals.CurrentZone = "" Then
                ' Switching tmrLastID off and on restarts its interval from zero rather than
                ' letting an earlier countdown continue.
                tmrLastID.Enabled = False
                tmrLastID.Enabled = True
                tsslMessage.Text = "NO ZONE IS SELECTED!!!"
                ShowInfo("WARNING", tsslMessage.Text, ToolTipIcon.Info)
                Exit Sub
            End If
            '' PREPARE THE STATION
            Globals.CurrentState = Globals.AppState.EmployeeBadge
            ' Clearing LastTagID lets the next scan through even if it repeats the tag just read,
            ' because ProcessTagID skips a tag equal to LastTagID.
            LastTagID = ""
            ' The state was set to EmployeeBadge first, so a badge scan that ProcessTagID handles
            ' during this lookup reaches its employee case. The result is Nothing when no employee
            ' was found.
            Globals.CurrentUserCheckingInOut = GetEmployeeRecord(False, "")
            lvCheckInOut.Items.Clear()
            If Globals.CurrentUserCheckingInOut IsNot Nothing Then
                lblWorkerName.Text = Globals.CurrentUserCheckingInOut.ToString
                '' THE CURRENT STATE IS SET JUST TO ENSURE NO PREMATURE BADGES ARE SCANNED
                Globals.CurrentState = Globals.AppState.CheckOut
            Else
                tmrLastID.Enabled = False
                tmrLastID.Enabled = True
                tsslMessage.Text = "BADGE SCAN TIME OUT"
                ShowInfo("WARNING", "NO USER DETECTED. WAS ANY BADGE DETECTED?!", ToolTipIcon.Warning)
                ' Back in IDLE, later scans match no case in ProcessTagID and trigger no lookup.
                Globals.CurrentState = Globals.AppState.IDLE
                Exit Sub
            End If
            ' Cleared again after the badge step, which may have stored the badge tag in
            ' LastTagID, so the next scan is not skipped as a repeat.
            LastTagID = ""
            '' REPOPULATE THE LIST AFTER USER IS "LOGGED IN"
            Dim itmrecs As List(Of ToolRecord)
            ' RENVOTIX stations list the zone's items, narrowed to the current work group unless
            ' that is BACKSHOPNAME. Other stations list the zone's items held under CRIBNAME.
            If Globals.StationType = Globals.StationTypeEnum.RENVOTIX Then
                If Globals.CurrentWorkGroup = Globals.BACKSHOPNAME Then
                    itmrecs = Globals.DBMgr.GetItemsCheckedInByZone(App.Configuration.BeginDate.ToShortDateString, Globals.CurrentZone)
                Else
                    itmrecs = Globals.DBMgr.GetItemsCheckedInByZoneAndWorkGroup(Globals.CurrentWorkGroup, Globals.CurrentZone, App.Configuration.BeginDate.ToShortDateString)
                End If

                ' Reset after each record so every description is tested on its own.
                Dim alrHasDescription As Boolean = False
                Globals.acChkInOutDesc = New AutoCompleteStringCollection
                ' Builds a duplicate-free description list. For descriptions A, B, A the
                ' collection ends as A, B, because the second A matches an entry and is skipped.
                ' The test is case-sensitive, so both a and A are kept.
                For Each trec As ToolRecord In itmrecs

                    If Globals.acChkInOutDesc.Count = 0 Then
                        Globals.acChkInOutDesc.Add(trec.Description)
                    Else

                        For Each str As String In Globals.acChkInOutDesc
                            If str = trec.Description Then
                                alrHasDescription = True
                                Exit For '' ALREADY EXISTS
                            End If
                        Next
                        If alrHasDescription = False Then Globals.acChkInOutDesc.Add(trec.Description)
                        alrHasDescription = False
                    End If

                Next

                ' Description autocomplete is set up only on FENROZA zone stations.
                Me.txtSearchVal.AutoCompleteCustomSource = Globals.acChkInOutDesc
            Else
                itmrecs = Globals.DBMgr.GetItemsCheckedInByZoneAndWorkGroup(Globals.CRIBNAME, Globals.CurrentZone, App.Configuration.BeginDate.ToShortDateString)
            End If

            ' Called after lvCheckInOut was cleared and before any rows are added back.
            CheckInOutPrep()
            If Globals.StationType = Globals.StationTypeEnum.RENVOTIX Then
                If (itmrecs IsNot Nothing) Then
                    '' ADD ITEMS WHICH ARE CHECKED BY USER IN YELLOW
                    For Each trec As ToolRecord In itmrecs
                        ' Yellow when the record's last user is the employee now at the station,
                        ' light steel blue when the tag starts with SPECIALITEM_BADGES, white
                        ' otherwise. The user test comes first, so a badge-prefixed item last used
                        ' by this employee is yellow.
                        If (trec.LastUser.EmployeeId = Globals.CurrentUserCheckingInOut.EmployeeId) Then
                            AddToolToCheckInOutList(trec, Color.Yellow, False)
                        ElseIf trec.TagID.StartsWith(Globals.SPECIALITEM_BADGES) Then
                            AddToolToCheckInOutList(trec, Color.LightSteelBlue, False)
                        Else
                            AddToolToCheckInOutList(trec, Color.White, False)
                        End If
                    Next
                End If
            Else
                ' On non-RENVOTIX stations, a CRIBNAME work group is swapped for DEFAULT_WORKGROUP
                ' once the list is loaded. Other values are kept.
                If Globals.CurrentWorkGroup = Globals.CRIBNAME Then
                    Globals.CurrentWorkGroup = Globals.DEFAULT_WORKGROUP
                End If
                If (itmrecs IsNot Nothing) Then
                    For Each trec As ToolRecord In itmrecs
                        ' With no per-user test here, only the badge prefix decides the colour.
                        If trec.TagID.StartsWith(Globals.SPECIALITEM_BADGES) Then
                            AddToolToCheckInOutList(trec, Color.LightSteelBlue, False)
                        Else
                            AddToolToCheckInOutList(trec, Color.White, False)
                        End If
                    Next
                End If

            End If
            ' The pump, pause and pump let pending window messages, including repaints of the
            ' rebuilt list, run before the count is refreshed. If the pause throws, one more pump
            ' runs instead of aborting setup.
            Try
                Application.DoEvents() '' <----- Im not happy with this function, sice it tends to legally broke code, allowing to process multiple msgs, which might be bad
                System.Threading.Thread.Sleep(100)
                Application.DoEvents()
            Catch ex As Exception
                Application.DoEvents()
            End Try

            '' THIS LINE IS RESPONSIBLE FOR DATA REFRESH/RELOAD
            UpdateItemCount()

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR, "FAILED TO LOOKUP AND LOAD TOOL ERR:{0}", ex.ToString)
            MsgBox(GardeNix.Utilities.getFullErrorMessage(ex))
        End Try
    End Sub

    ''' <summary>
    ''' Click handler for btnCheckInTools. The action catches its own errors, so this handler only
    ''' sees what escapes that.
    ''' </summary>
    Private Sub EnableTagLookUpForInitTag(sender As Object, e As EventArgs) Handles btnCheckInTools.Click
        Try
            EnableTagLookUpForInitTagAction()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR, "FAILED TO LOOKUP AND LOAD TOOL ERR:{0}", ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the station for check-in. It picks the work group, requires a zone, identifies the
    ''' employee by badge and, on tool crib stations, lists that employee's checked-out items,
    ''' ending in the CheckIn state.
    ''' </summary>
    Private Sub EnableTagLookUpForInitTagAction()
        Try
            '' PREPARE THE STATION
            If Globals.StationType = Globals.StationTypeEnum.TOOLCRIB Then
                ' Tool crib stations work under CRIBNAME unless a work package typed below
                ' replaces it.
                Globals.CurrentWorkGroup = Globals.CRIBNAME
            End If

            If (App.Configuration.UseWorkPackage) Then
                ' InputBox returns an empty string when the user cancels, and then the action ends
                ' without changing CurrentWorkGroup.
                Dim workPackage As String = InputBox("Please Enter Work Order On Which You Are Working:", "WORK PACKAGE", Globals.DEFAULT_WORKGROUP)
                If workPackage = "" Then Exit Sub
                Globals.CurrentWorkGroup = workPackage

                Dim foundit As Boolean = False
                ' This first search is case-sensitive. Typing wp12 while a tab WP12 exists finds
                ' nothing here, so InsertWorkGroup runs and the case-insensitive search below then
                ' selects WP12.
                For Each tp As TabPage In Me.tcMain.TabPages
                    If tp.Text = Globals.CurrentWorkGroup Then
                        Me.tcMain.SelectedTab = tp
                        foundit = True
                        Exit For
                    End If
                Next
                If (Not foundit) Then
                    Globals.DBMgr.InsertWorkGroup(Globals.CurrentWorkGroup)
                    ' The tabs are rebuilt after the insert so the new work group has a tab to
                    ' select.
                    setWorkGroupTabs()
                    For Each tp As TabPage In Me.tcMain.TabPages
                        If tp.Text.ToUpper = Globals.CurrentWorkGroup.ToUpper Then
                            Me.tcMain.SelectedTab = tp
                            Exit For
                        End If
                    Next
                End If
            End If

            If Globals.CurrentZone = "" Then
                tmrLastID.Enabled = False
                tmrLastID.Enabled = True
                tsslMessage.Text = "NO ZONE IS SELECTED!!!"
                ShowInfo("WARNING", tsslMessage.Text, ToolTipIcon.Info)
                Exit Sub
            End If

            ' The BACKSHOPNAME test uses the work group from before the reassignment below.
            ' Otherwise, non-crib stations take the work group from the selected tab, which is the
            ' one just chosen for a work package.
            If Globals.StationType <> Globals.StationTypeEnum.TOOLCRIB Then
                If Globals.CurrentWorkGroup = Globals.BACKSHOPNAME Then
                    MsgBox("BACKSHOP Stations DO Not cHECK-In Any Tools!", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                Globals.CurrentWorkGroup = Me.tcMain.SelectedTab.Text
            End If
            ' EmployeeBadge must be in place before GetEmployeeRecord so badge scans reach the
            ' employee case of ProcessTagID.
            Globals.CurrentState = Globals.AppState.EmployeeBadge

            LastTagID = ""
            '' NOW INIT BADGE TAG GETS ITS OWN ENTRY METHOD: USER PROBLEMS HAVE CAUSED THE PRODUCTION PROBLEM MULTIPLE TIME THIS SHOULD FIX IT.
            Globals.CurrentUserCheckingInOut = GetEmployeeRecord(False, "")
            lvCheckInOut.Items.Clear()
            ' Without a user the station falls back to IDLE and the list stays empty.
            If Globals.CurrentUserCheckingInOut Is Nothing Then
                tmrLastID.Enabled = False
                tmrLastID.Enabled = True
                tsslMessage.Text = "NO USER DETECTED. WAS ANY BADGE DETECTED?!"
                ShowInfo("WARNING", tsslMessage.Text, ToolTipIcon.Warning)
                Globals.CurrentState = Globals.AppState.IDLE
                Exit Sub
            End If

            lblWorkerName.Text = Globals.CurrentUserCheckingInOut.ToString
            '' REPOPULATE THE LIST AFTER USER IS "LOGGED IN"

            If Globals.StationType = Globals.StationTypeEnum.TOOLCRIB Then
                ' Only tool crib stations list items here, those checked out by this employee.
                ' Other stations start check-in with an empty list.
                Dim itmrecs As List(Of ToolRecord) = Globals.DBMgr.GetItemsCheckedOutByEmployee(Globals.CurrentUserCheckingInOut.EmployeeId)
                If (itmrecs IsNot Nothing) Then
                    '' ADD ITEMS WHICH ARE CHECKED BY USER IN YELLOW
                    For Each trec As ToolRecord In itmrecs
                        If trec.TagID.StartsWith(Globals.SPECIALITEM_BADGES) Then
                            AddToolToCheckInOutList(trec, Color.LightSteelBlue, False)
                        Else
                            AddToolToCheckInOutList(trec, Color.Yellow, False)
                        End If
                    Next
                End If
            End If
            ' CheckIn is set before the message pump below, so scans that arrive during it are
            ' handled as check-ins.
            Globals.CurrentState = Globals.AppState.CheckIn
            Application.DoEvents() '' <----- Im not happy with this function, sice it tends to legally broke code, allowing to process multiple msgs, which might be bad

            '' WAIT A LITTLE MAYBE
            System.Threading.Thread.Sleep(100)

            '' FORCE THE SMALL WAIT TO WORK
            Application.DoEvents()

            '' SHOULD BE IMMEDIATE
            Logger.AppLogger.LogMsg(Logger.LogLevel.INFO, "PLEASE SCAN BADGE TAG")

            ' Cleared after the pump so a tag read during it cannot block that same tag as the
            ' first check-in scan.
            LastTagID = ""

            ' Here CheckInOutPrep runs after the rows were added, the reverse of its order in
            ' EnableTagLookUp.
            CheckInOutPrep()

            '' THIS LINE IS RESPONSIBLE FOR DATA REFRESH/RELOAD
            UpdateItemCount()

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR, "FAILED TO LOOKUP AND LOAD TOOL ERR:{0}", ex.ToString)
            MsgBox(GardeNix.Utilities.getFullErrorMessage(ex), MsgBoxStyle.OkOnly, "ERROR")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the scanner state in the status strip. Exactly 1. SCANNER OK or SCANNER OK gives black
    ''' on lime green. Anything else, such as SCANNER ERROR or a differently cased ok, gives white
    ''' on red. Errors are only logged.
    ''' </summary>
    Public Sub UIUpdateBarCodeState(BCState As String)
        Try
            Dim isStateOK As Boolean = False
            Dim oktext As String = "SCANNER OK"

            If (BCState = "1. SCANNER OK" Or BCState = "SCANNER OK") Then
                isStateOK = True
            End If
            Me.tsslBCStatus.Text = BCState
            Me.tsslBCStatus.ForeColor = If(isStateOK, Color.Black, Color.White)
            Me.tsslBCStatus.BackColor = If(isStateOK, Color.LimeGreen, Color.Red)

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR, "BarCode State Change ERROR: {0} {1}", Me.Name, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles a batch of scanned tag IDs in order, choosing each tag's action from
    ''' Globals.CurrentState: badge lookup, tool edit, check-in, check-out, tag initialisation or
    ''' decommission. A tag equal to LastTagID ends the whole batch. Each tag's errors are logged
    ''' without stopping the loop.
    ''' </summary>
    Private Sub ProcessTagID(TagList As List(Of String))
        Dim TagID As String = ""
        Dim trec As ToolRecord = Nothing

        For Each Tag As String In TagList
            Try
                TagID = Tag
                Dim IgnoreScan As Boolean = False
                '' MOVE AWAY FROM PROCESSING TAGS TOO OFTEN

                Me.tmrLastID.Enabled = True

                '' NO NEED TO BOTHER RE-PROCESSING THE SAME DATA

                If LastTagID = TagID Then Exit Sub

                '' SET THE NEW TAG

                LastTagID = TagID

                '' NOW PLAY THE SOUND

                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)

                '' THEN SHOW THE SCAN ON SCREEN
                Me.lblTagID.Text = TagID

                '' FINALLY ARE PROCESS THE STUFF

                Me.tsslMessage.Text = "PROCESSING: "

                '' BASED ON APP/USER STATES PREFORM APPROPRIATE ACTIONS

                Select Case Globals.CurrentState
                    ' Badge step. A tag that matches no employee but belongs to a tool is
                    ' rejected. An unknown tag offers to register a new local employee carrying
                    ' this badge.
                    Case Globals.AppState.EmployeeBadge
                        Globals.CurrentUserCheckingInOut = Globals.DBMgr.LookUpEmployeeByTagID(TagID)
                        If (Globals.CurrentUserCheckingInOut Is Nothing) Then
                            If Globals.DBMgr.ToolExists(TagID, "") Then
                                Me.tsslMessage.Text = "INVALID BADGE PLEASE USE A DIFFERENT BADGE"
                                ShowInfo("WARNING", "INVALID BADGE PLEASE USE A DIFFERENT BADGE", ToolTipIcon.Warning)
                                Exit Sub
                            Else
                                If (MsgBox("Employee with Badge ID: " & TagID.ToString & " was not found in Oracle E-Business Database." & vbCrLf &
                                           "Would You Like To Add This User To Local Database?",
                                           MsgBoxStyle.YesNo, "EMPLOYEE BADGE NOT FOUND") = MsgBoxResult.Yes) Then

                                    If (BadgeWaitForm IsNot Nothing) Then
                                        BadgeWaitForm.Visible = False
                                        BadgeWaitForm.Close()
                                    End If
                                    Dim rtnName As String = InputBox("Employee was not found in Oracle DB. Please enter users name:", "Validate User", "")
                                    Dim rtnid As String = InputBox("Please enter user EMP ID:", "NEW USER ID", "")

                                    ' Both name and ID are required. If either input box was
                                    ' cancelled or left empty, nothing is inserted.
                                    If (rtnName <> "" And rtnid <> "") Then
                                        Dim newEmployee As EmployeeRecord = New EmployeeRecord(rtnid, rtnName, "", TagID, 0)
                                        Globals.DBMgr.InsertEmployee(newEmployee)
                                    Else
                                        MsgBox("Failed To Add New User To Local Database!")
                                    End If
                                    ' The employee is read back from the database, so a skipped
                                    ' insert leaves CurrentUserCheckingInOut as Nothing.
                                    Globals.CurrentUserCheckingInOut = Globals.DBMgr.LookUpEmployeeByTagID(TagID)
                                    If (BadgeWaitForm IsNot Nothing) Then BadgeWaitForm.Close()
                                Else
                                    Globals.CurrentUserCheckingInOut = Nothing
                                    If (BadgeWaitForm IsNot Nothing) Then BadgeWaitForm.Close()
                                End If
                            End If
                        Else
                            If BadgeWaitForm IsNot Nothing Then
                                BadgeWaitForm.Close()
                            End If
                        End If
                        Exit Select
                    ' Edit step. A tool tag is passed to the WaitFor form and the mark-lost or
                    ' damaged dialog. A tag that is not a tool gives a warning whose text depends
                    ' on whether it is a badge.
                    Case Globals.AppState.EditTool
                        trec = Globals.DBMgr.LookUpToolByTagID(TagID)
                        If trec IsNot Nothing Then
                            If WaitFor IsNot Nothing Then
                                WaitFor.TID = TagID
                                WaitFor.txtTID.Text = TagID
                            End If

                            ' Pumps pending messages so WaitFor's text box repaints before the
                            ' record is handed on.
                            My.Application.DoEvents()
                            EditTool = trec
                            If (MarkLostDamagedItem IsNot Nothing) Then
                                MarkLostDamagedItem.IncomingTool = EditTool
                                MarkLostDamagedItem.SetIncomingTool()
                            End If
                        Else
                            Dim trec2 As EmployeeRecord = Globals.DBMgr.LookUpEmployeeByTagID(TagID)
                            If (trec2 Is Nothing) Then
                                tmrLastID.Enabled = False
                                tmrLastID.Enabled = True
                                tsslMessage.Text = "THIS IS NOT A TOOL. PLEASE USE TOOL ITEM DATA TAG ID"
                                ShowInfo("WRONG ID FOR TOOL EDIT", tsslMessage.Text, ToolTipIcon.Info)
                            Else
                                tsslMessage.Text = "WARNING"
                                ShowInfo("WARNING", "ITEM WAS NOT FOUND OR THIS IS A BADGE. TO INITIALIZE ITEM USE INITIALIZE ITEM BUTTON", ToolTipIcon.Warning)
                            End If
                        End If
                        Exit Select
                    ' Check-in step. Known tools go to ProcessCheckedInTagInSharedZone, an unknown
                    ' tag that is not a badge starts the add-tool flow, and a badge only gives a
                    ' warning.
                    Case Globals.AppState.CheckIn
                        trec = Globals.DBMgr.LookUpToolByTagID(TagID)
                        If trec IsNot Nothing Then
                            ProcessCheckedInTagInSharedZone(trec)
                        Else
                            ' LAST CHECK: IF IT IS A BADGE ID
                            Dim trec2 As EmployeeRecord = Globals.DBMgr.LookUpEmployeeByTagID(TagID)
                            If (trec2 Is Nothing) Then
                                ' THIS IS A TOOL BUT NOT FOUND. ADD THE NEW TOOL.
                                ProcessAddToolTag(Nothing, TagID, "")
                                ' The tag is shown again after ProcessAddToolTag, in case that call
                                ' changes the label.
                                Me.lblTagID.Text = TagID

                                '' INCREASE EXISTENCE OF THE FORM
                                txtDescription_GotFocus(txtDescription, EventArgs.Empty)
                                ' Focus moves to the description box so the new tool's description
                                ' can be typed next.
                                Me.txtDescription.Focus()
                            Else
                                tsslMessage.Text = "WARNING"
                                ShowInfo("WARNING", "ITEM WAS NOT FOUND OR THIS IS A BADGE. TO INITIALIZE ITEM USE INITIALIZE ITEM BUTTON", ToolTipIcon.Warning)
                                Threading.Thread.Sleep(100)
                            End If
                        End If

                        Exit Select
                    ' Check-out step. The selection is cleared and the looked-up record, Nothing
                    ' for an unknown tag, goes straight to ProcessCheckedOutTag.
                    Case Globals.AppState.CheckOut
                        Me.lvCheckInOut.SelectedItems.Clear()
                        trec = Globals.DBMgr.LookUpToolByTagID(TagID)
                        ProcessCheckedOutTag(trec)
                        Exit Select
                    ' Initialisation passes the record, Nothing for a new tag, together with the
                    ' raw tag ID to ProcessAddToolTag.
                    Case Globals.AppState.InitializeTags
                        Dim trx As ToolRecord = Globals.DBMgr.LookUpToolByTagID(TagID)
                        ProcessAddToolTag(trx, TagID, "")
                        Exit Select

                    Case Globals.AppState.DecommissionTags
                        ' The record may be Nothing for an unknown tag and is passed on as is.
                        Dim trx As ToolRecord = Globals.DBMgr.LookUpToolByTagID(TagID)
                        ' The decommission dialog is closed, and the message is shown, before
                        ' ProcessDecommissionTag runs.
                        CancelDecommission.Close()
                        Me.tsslMessage.Text = "ITEM WAS DECOMMISIONED" & TagID
                        ShowInfo("DECOMMISIONING", "ITEM DECOMMISIONED " & TagID, ToolTipIcon.Info)
                        ProcessDecommissionTag(trx, TagID, "")
                End Select
            Catch ex As Exception
                Logger.AppLogger.LogMsgUncond(Logger.LogLevel.ERROR, "PROCESS TAG FAILED WITH:{0}", ex.ToString)
            Finally
                ' Runs for every tag, including when a case leaves through Exit Sub, because
                ' Finally also runs on an early exit.
                UpdateItemCount()
                ' Clearing trec keeps a record found for one tag from remaining in trec for the
                ' next tag, whose case may not assign it.
                If trec IsNot Nothing Then trec = Nothing
            End Try
        Next

    End Sub
#End Region

End Class
