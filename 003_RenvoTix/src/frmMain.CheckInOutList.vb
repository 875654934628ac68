' Runs the check-in/check-out panel of the main form. It fills or clears the tool detail fields
' from a ToolRecord, lists a tool's media files from the configured folder, counts and commits the
' tools listed in lvCheckInOut, and flashes the reader status strip. Row back colors are shared
' state: Tomato rows block check-in, and LightGreen rows are the only ones counted and saved on
' check-out. CurrentState picks the branch that the save and cancel handlers take, and both
' handlers return it to IDLE. When the compile constant ATSGLIVE is 1, most of these methods exit
' at once.
Imports RenleTro
Imports System.IO
Imports System.Drawing.Imaging
Imports System.ServiceModel
Imports System.ServiceModel.Description

Imports System.Security.Cryptography
Imports RenvoTix.frmMain


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds only 0 or 1 and indexes arrayColor, so arrayColor needs at least two entries.
    ''' </summary>
    Dim flashCycle As Integer
    Dim arrayColor As Color()

    ''' <summary>
    ''' Check-in counts every listed row, while check-out counts only LightGreen rows. Any other
    ''' state leaves the label unchanged.
    ''' </summary>
    Sub UpdateItemCount()
#If ATSGLIVE = 1 Then
        Exit Sub
#End If
        Try
            Select Case CurrentState
                Case AppState.CheckIn
                    lblItemCount.Text = lvCheckInOut.Items.Count.ToString & " Item(s)"
                Case AppState.CheckOut
                    Dim qty As Integer = 0
                    For Each li As ListViewItem In lvCheckInOut.Items
                        If li.BackColor = Color.LightGreen Then
                            qty += 1
                        End If
                    Next
                    lblItemCount.Text = qty.ToString & " Item(s)"
            End Select


        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "frmMain.UpdateItemCount Error: {0}", ex.ToString)
        End Try
    End Sub

    Private Sub tmrScanFlasher_Tick(sender As Object, e As EventArgs) Handles tmrScanFlasher.Tick
        ' Xor 1 flips 0 to 1 and back, so each 500 ms tick alternates the strip between
        ' arrayColor(1) and arrayColor(0).
        flashCycle = flashCycle Xor 1
        tsslReaderStatus.BackColor = arrayColor(flashCycle)
    End Sub
    ''' <summary>
    ''' Starting resets the phase to 0, so the first tick shows arrayColor(1). Stopping restores
    ''' arrayColor(0), so the strip is never left on the alternate color.
    ''' </summary>
    Private Sub FlashTimer(enable As Boolean)
        If enable Then
            flashCycle = 0
            tmrScanFlasher.Interval = 500
            tmrScanFlasher.Enabled = True
        Else
            tmrScanFlasher.Enabled = False
            tsslReaderStatus.BackColor = arrayColor(0)
        End If
    End Sub

    ''' <summary>
    ''' Blanks the entry fields and selects rbDispo1 as the default disposition. It also drops
    ''' picTool's Tag and the media file list.
    ''' </summary>
    Sub ClearFields()

#If ATSGLIVE = 1 Then
        Exit Sub
#End If
        Try

            lblTagID.Text = ""
            txtRemarks.Text = ""
            txtDescription.Text = ""
            txtToolID.Text = ""
            txtSerialNumber.Text = ""
            chkInspected.Checked = False
            chkLanyard.Checked = False
            rbDispo1.Checked = True
            picTool.ImageLocation = ""
            lblPictureTotal.Text = "Photos: 0"
            picTool.Tag = Nothing
            txtQuantityCheckedIn.Text = ""
            lvPCMediaFiles.Items.Clear()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "frmMain.cbReaders_SelectedindexChanged Error: {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing record leaves every field as it was. Otherwise each control is filled from the
    ''' record.
    ''' </summary>
    Sub LoadToolFields(tRec As ToolRecord)

#If ATSGLIVE = 1 Then
        Exit Sub
#End If
        ' Fallback shown in both date pickers when the record's date is not a valid date.
        Dim dtDefault As New DateTime(1900, 1, 1)
        Try
            If Not tRec Is Nothing Then
                lblTagID.Text = tRec.TagID
                txtRemarks.Text = String.Empty
                txtQuantityCheckedIn.Text = tRec.Quantity.ToString
                txtSerialNumber.Text = tRec.SerialNumber.Trim
                chkInspected.Checked = tRec.Inspected
                chkLanyard.Checked = tRec.Lanyard
                chkContaminated.Checked = tRec.Contaminated
                If IsDate(tRec.LastCalDate) Then
                    dtpLastCalDate.Value = tRec.LastCalDate
                Else
                    dtpLastCalDate.Value = dtDefault
                End If

                If IsDate(tRec.CalDueDate) Then
                    dtpCalDueDate.Value = tRec.CalDueDate
                Else
                    dtpCalDueDate.Value = dtDefault
                End If

                ' Consumed or Installed tools select rbDispo2, and every other status selects
                ' rbDispo1.
                If tRec.ToolStatus = ToolRecord.ToolStatusEnum.Consumed Or _
                    tRec.ToolStatus = ToolRecord.ToolStatusEnum.Installed Then
                    rbDispo2.Checked = True
                Else
                    rbDispo1.Checked = True
                End If

                If Not tRec Is Nothing Then
                    txtDescription.Text = tRec.Description
                    txtToolID.Text = tRec.ToolId
                Else
                    txtToolID.Text = tRec.ToolId
                End If
                ShowToolMediaFiles(tRec.ToolId)

                ' Cleared after all controls are filled, so the freshly loaded record counts as
                ' unedited.
                HasChanges = False
                HasChangesIdx = -1
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "frmMain.LoadToolFields Error: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lists files in PCMediaStoragePath whose names start with the tool id. The pattern "T12*"
    ''' would match both "T12.jpg" and "T123.jpg". Each item's Tag holds its FileInfo.
    ''' </summary>
    Private Sub ShowToolMediaFiles(tid As String)
#If ATSGLIVE = 1 Then
        Exit Sub
#End If
        Try
            lvPCMediaFiles.Items.Clear()

            Dim driveInfo As New System.IO.DirectoryInfo(App.Configuration.PCMediaStoragePath)
            Dim toolfiles() As System.IO.FileInfo = Nothing

            ' A missing folder is created and nothing is listed for this call.
            If Not driveInfo.Exists Then
                driveInfo.Create()
            Else
                toolfiles = driveInfo.GetFiles(tid & "*")
            End If
            ' ToString is called on lblPictureTotal.Tag, so a Nothing Tag throws and ends in the
            ' catch below.
            lblPictureTotal.Text = "Photos: 0" & lblPictureTotal.Tag.ToString
            If Not toolfiles Is Nothing AndAlso toolfiles.Count > 0 Then

                For Each item In toolfiles
                    Dim lvi As New ListViewItem(item.Name)
                    lvi.Tag = item
                    lvPCMediaFiles.Items.Add(lvi)
                Next
                ' One file shows "1 Picture". Any other count is followed by the label's Tag text.
                If toolfiles.Count = 1 Then
                    lblPictureTotal.Text = toolfiles.Count & " Picture"
                Else
                    lblPictureTotal.Text = toolfiles.Count & lblPictureTotal.Tag.ToString
                End If
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "frmMain.LoadToolFields Error: " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Commits the open check-in or check-out for CurrentUserCheckingInOut. Each LightGreen or
    ''' listed row's Tag must be a ToolRecord, which is changed in place before DBMgr saves it.
    ''' </summary>
    Private Sub btnSaveAll_Click(sender As Object, e As EventArgs) Handles btnSaveAll.Click
#If ATSGLIVE = 1 Then
        Exit Sub
#End If

        Try
            Select Case CurrentState

                ' Tag initialization only re-enables the tool ID box and closes the panel.
                Case AppState.InitializeTags
                    txtToolID.Enabled = True
                    pnlCheckInOut.Visible = False

                Case AppState.CheckIn
                    ' An IN login is written unless the employee's last action is already IN,
                    ' including when they have no activity yet. It is written before the Tomato
                    ' check, so it stays even when check-in is refused.
                    Dim lastUserActivity = DBMgr.GetLastEmployeeInOutActivity(CurrentUserCheckingInOut.EmployeeId)
                    If Not lastUserActivity Is Nothing Then
                        If lastUserActivity.ActionCode = "OUT" Then
                            DBMgr.InsertUserLogin(CurrentUserCheckingInOut, "IN")
                        End If
                    Else
                        DBMgr.InsertUserLogin(CurrentUserCheckingInOut, "IN")
                    End If
                    For Each li As ListViewItem In lvCheckInOut.Items
                        ' One unverified row refuses the whole batch. The Exit Sub still runs
                        ' Finally, but it skips clearing the user further down.
                        If li.BackColor = Color.Tomato Then
                            MsgBox("All Tool locations have not been verified - Unable to CHECK-IN", MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                    Next
                    For Each li As ListViewItem In lvCheckInOut.Items
                        Dim tl As ToolRecord = li.Tag
                        ' Consumed and Installed tools keep their status, and every other tool
                        ' becomes CheckedIn.
                        If tl.ToolStatus <> ToolRecord.ToolStatusEnum.Consumed AndAlso tl.ToolStatus <> ToolRecord.ToolStatusEnum.Installed Then
                            tl.ToolStatus = ToolRecord.ToolStatusEnum.CheckedIn
                        End If

                        If tl.LastUser Is Nothing Then tl.LastUser = New EmployeeRecord
                        If Not CurrentUserCheckingInOut Is Nothing Then
                            tl.LastUser.FirstName = CurrentUserCheckingInOut.FirstName
                            tl.LastUser.LastName = CurrentUserCheckingInOut.LastName
                        End If
                        If Not CurrentUsers Is Nothing AndAlso CurrentUsers.Count > 0 Then
                            ' The first signed-in user becomes the tool's monitor. With none
                            ' signed in, the monitor is left as it was.
                            tl.CurrentFENROZAMonitor = CurrentUsers(0)
                        End If
                        tl.LastSeenDateTime = Now
                        tl.CurrentWorkGroup = CurrentWorkGroup
                        tl.CurrentZone = CurrentZone
                        tl.QtyCheckedInOut = tl.Quantity

                        ' A failed tool save still goes on to write the IN activity record.
                        If Not DBMgr.SaveTool(tl) Then
                            MsgBox("tool record not saved", MsgBoxStyle.OkOnly)
                        Else
                            ShowInfo("Saved", "OK, checkin good", ToolTipIcon.Info)
                        End If
                        If Not DBMgr.InsertActivityRecord(tl, "IN", False) Then
                            MsgBox("Activity report not saved - " & tl.Description, MsgBoxStyle.OkOnly)
                        End If

                        ' Set per row, so the message reflects the last row that is still within
                        ' its calibration period.
                        If tl.CalDueDate > Now Then
                            tsslMessage.Text = "The calibration period on this tool is still current - moving to extended use"
                        End If
                    Next
                    pnlCheckInOut.Visible = False
                    LoadListViewForTabPage(CurrentWorkGroup)

                Case AppState.CheckOut
                    ' OUT is logged only when the last action was IN. An employee with no activity
                    ' gets no login record here, unlike check-in.
                    Dim lastUserActivity = DBMgr.GetLastEmployeeInOutActivity(CurrentUserCheckingInOut.EmployeeId)
                    If Not lastUserActivity Is Nothing Then
                        If lastUserActivity.ActionCode = "IN" Then
                            DBMgr.InsertUserLogin(CurrentUserCheckingInOut, "OUT")
                        End If
                    End If
                    For Each li As ListViewItem In lvCheckInOut.Items
                        If li.BackColor = Color.LightGreen Then
                            Dim tl As ToolRecord = li.Tag
                            ' At a tool crib station, a tool checked out under workgroup TOOLCRIB
                            ' (any letter case) is parked as "PENDING CHECKOUT". Otherwise it
                            ' takes the current workgroup. Other station types keep the tool's own
                            ' workgroup.
                            If StationType = StationTypeEnum.TOOLCRIB Then
                                If CurrentWorkGroup.ToUpper = "TOOLCRIB" Then
                                    tl.CurrentWorkGroup = "PENDING CHECKOUT"
                                Else
                                    tl.CurrentWorkGroup = CurrentWorkGroup
                                End If
                            End If
                            tl.LastSeenDateTime = Now

                            ' Example: QtyCheckedInOut 2 and Quantity 3 give outqty 5. A single
                            ' item (0 + 1 = 1) skips the per-disposition records below and leaves in
                            ' full, counted as manual check-out counts it.
                            Dim outqty As Integer = tl.QtyCheckedInOut + tl.Quantity
                            If outqty = 1 AndAlso tl.QtyCheckedInOut = 0 Then
                                tl.QtyCheckedInOut = 1
                                tl.Quantity = 0
                            End If
                            'check current qty out
                            Dim inqty As Integer = 0
                            If Not CurrentUsers Is Nothing AndAlso CurrentUsers.Count > 0 Then
                                tl.CurrentFENROZAMonitor = CurrentUsers(0)
                            ElseIf tl.CurrentFENROZAMonitor Is Nothing Then
                                tl.CurrentFENROZAMonitor = New EmployeeRecord("Unknown User")
                            End If
                            Dim saved = False
                            ' Each disposition record gets the checkout time and monitor and is
                            ' written as DCR, with its quantity added to inqty. saved is
                            ' overwritten on every pass, so only the last insert decides it, and
                            ' the loop continues after a failure.
                            If outqty > 1 AndAlso Not (tl.DispoActivityRecs Is Nothing) AndAlso tl.DispoActivityRecs.Count > 0 Then
                                For Each dispoAct In tl.DispoActivityRecs
                                    inqty += dispoAct.Quantity
                                    dispoAct.DateOut = tl.LastSeenDateTime
                                    ' With no one signed in and no monitor on the tool, the monitor
                                    ' is "Unknown User", as SaveToolDetails sets it.
                                    dispoAct.MonitorID = tl.CurrentFENROZAMonitor.EmployeeId
                                    dispoAct.MonitorNameFirst = tl.CurrentFENROZAMonitor.FirstName
                                    dispoAct.MonitorNameLast = tl.CurrentFENROZAMonitor.LastName
                                    If Not DBMgr.InsertActivityRecord(dispoAct, "DCR") Then
                                        MsgBox("Activity report not saved - " & tl.Description, MsgBoxStyle.Critical, "User checkout process halted")
                                        saved = False
                                    Else
                                        saved = True
                                    End If
                                Next
                            End If
                            ' The tool's own DCR record is written whenever some quantity is out,
                            ' and saved is overwritten again. For a single item, QtyCheckedInOut
                            ' is 1, so this insert alone decides saved.
                            If tl.QtyCheckedInOut > 0 Then
                                If Not DBMgr.InsertActivityRecord(tl, "DCR", False) Then
                                    saved = False
                                    MsgBox("Activity report not saved - " & tl.Description, MsgBoxStyle.OkOnly)
                                Else
                                    saved = True
                                End If
                            End If
                            ' Example: Quantity 5 with disposition quantities 2 and 1 gives inqty
                            ' 3. That leaves QtyCheckedInOut 2, and the remainder is marked
                            ' CheckedIn.
                            If tl.Quantity > inqty Then
                                tl.QtyCheckedInOut = tl.Quantity - inqty
                                tl.ToolStatus = ToolRecord.ToolStatusEnum.CheckedIn
                            End If
                            ' With no disposition records and QtyCheckedInOut 0, saved stays False
                            ' and the tool record is not written.
                            If saved Then
                                If Not CurrentUserCheckingInOut Is Nothing Then tl.LastUser = CurrentUserCheckingInOut
                                If Not DBMgr.SaveTool(tl) Then
                                    MsgBox("tool record not saved - " & tl.Description, MsgBoxStyle.OkOnly)
                                End If
                            End If

                        End If
                    Next
                    pnlCheckInOut.Visible = False
                    LoadListViewForTabPage(CurrentWorkGroup)
            End Select
            ' Ends the user's session. It is skipped when an exception or the Tomato exit leaves
            ' the Try early.
            CurrentUserCheckingInOut = Nothing
            picUserPhoto.Image = Nothing
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "frmMain.btnSaveAll_Click Error: {0}", ex.ToString)
            MsgBox(GardeNix.Utilities.getFullErrorMessage(ex), MsgBoxStyle.OkOnly)
        Finally
            ' Runs on every path, including errors and the early exit, so the station always
            ' returns to IDLE with both start buttons usable.
            CurrentState = AppState.IDLE
            btnCheckInTools.Enabled = True
            btnCheckOutTools.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Opens a blank, editable detail form for a new item and puts the cursor in the description.
    ''' </summary>
    Private Sub btnAddNewItem_Click(sender As Object, e As EventArgs) Handles btnAddNewItem.Click
        ClearFields()
        EnableDispositionDetails()
        txtDescription.Focus()
    End Sub

    ''' <summary>
    ''' Abandons the open session without saving. Row ToolRecords are only read, so nothing is
    ''' written. In tag initialization it re-enables the tool ID box. Finally hides the panel, drops
    ''' the user and returns to IDLE even if the loop throws.
    ''' </summary>
    Private Sub btnCancelCheckInOut_Click(sender As Object, e As EventArgs) Handles btnCancelCheckInOut.Click
#If ATSGLIVE = 1 Then
        Exit Sub
#End If

        Try

            Dim tRec As ToolRecord = Nothing
            btnCheckInTools.Enabled = True
            btnCheckOutTools.Enabled = True
            picUserPhoto.Image = Nothing
            For Each li As ListViewItem In lvCheckInOut.Items
                Select Case CurrentState
                    Case AppState.CheckIn
                        tRec = CType(li.Tag, ToolRecord)
                    Case AppState.CheckOut
                        tRec = CType(li.Tag, ToolRecord)
                    Case AppState.InitializeTags
                        txtToolID.Enabled = True
                End Select


            Next
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "frmMain.btnCancelCheckInOut_Click Error: {0}", ex.ToString)
        Finally
            pnlCheckInOut.Visible = False
            CurrentUserCheckingInOut = Nothing
            CurrentState = AppState.IDLE

        End Try

    End Sub
    ''' <summary>
    ''' Copies the station ID, the tool's current zone, workgroup, IDs, remarks and flags, and the
    ''' checking-in/out user onto the activity record, and links the tool. CurrentUserCheckingInOut
    ''' must be set. If it is Nothing, the exception is logged and only CartId and Zone have been
    ''' filled.
    ''' </summary>
    Private Sub CompleteRecord(ByRef actRec As ActivityRecord, trec As ToolRecord)
#If ATSGLIVE = 1 Then
        Exit Sub
#End If

        Try
            With actRec
                .CartId = App.Configuration.StationID
                .Zone = trec.CurrentZone
                .EmployeeId = CurrentUserCheckingInOut.EmployeeId
                .LastName = CurrentUserCheckingInOut.LastName
                .FirstName = CurrentUserCheckingInOut.FirstName
                .WorkGroup = trec.CurrentWorkGroup
                .TagID = trec.TagID
                .ToolId = trec.ToolId
                .Remarks = trec.Remarks
                .Inspected = trec.Inspected
                .Lanyard = trec.Lanyard
                .ToolRec = trec
            End With

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERR, "frmMain.CompleteRecord Error: {0}", ex.ToString)
        End Try
    End Sub


End Class
