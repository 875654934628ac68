' Handles the tool details panel of the main form: showing the record of a selected list row in
' the detail fields, saving edits back, adding new tools, and doing a manual check-out. Each row
' of lvCheckInOut keeps its ToolRecord in Tag. Selecting a row loads that record into the fields
' and takes its disposition activity list, and SaveToolDetails finds the row again by tag ID to
' update it, or builds and inserts a new record. IsInitialLoad, set on selection in InitializeTags
' state, sends an update of a found tool through DBMgr.UpdateTool. tmrLastID is restarted whenever
' a status message is shown, and its tick clears that message.
Imports RenleTro

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"
    ''' <summary>
    ''' Set True when a row is selected in InitializeTags state. While True, saving a found tool
    ''' skips the user, zone, status and disposition updates and writes the record with
    ''' DBMgr.UpdateTool instead. It goes back to False only after that update succeeds.
    ''' </summary>
    Private IsInitialLoad As Boolean
    ''' <summary>
    ''' Only cleared to an empty string here, after a successful initial-load update.
    ''' </summary>
    Private LastToolID As String
    ''' <summary>
    ''' Read only as the second fallback for a tool's last user during an initial-load save; it is
    ''' not assigned in this file.
    ''' </summary>
    Private LastUser As EmployeeRecord
    ''' <summary>
    ''' Holds the record of the row most recently selected in the list view.
    ''' </summary>
    Private CurrentToolRecord As ToolRecord
#End Region

#Region "Functions"
    ''' <summary>
    ''' Saves the detail fields in one of two ways. If a list row's record has the tag ID shown in
    ''' lblTagID, that record is updated and its row is refreshed. Otherwise a new record is built,
    ''' inserted if the database has no tool with its ID, and added to the list. On success the
    ''' fields are cleared and disabled; every validation or database failure exits first, so the
    ''' user can correct the entries.
    ''' </summary>
    Private Sub SaveToolDetails(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveItem.Click

        Dim Tool As ToolRecord = Nothing
        Dim ToolFound As Boolean = False
        Dim lvItem As ListViewItem = Nothing

        Try
            'Determine if Quantity was entered, that it is numeric
            If txtQuantityCheckedIn.Text <> "" Then
                ' IsNumeric also accepts values such as "2.5", which CInt later rounds to a whole
                ' number using banker's rounding, so "2.5" is stored as 2.
                If Not IsNumeric(txtQuantityCheckedIn.Text) Then
                    MsgBox("Quantity must be numeric!", MsgBoxStyle.OkOnly, "Value Warning!")
                    txtQuantityCheckedIn.Focus()
                    Exit Sub
                End If
            Else
                ' An empty box gets the same message as a non-numeric one, so zero has to be typed
                ' in explicitly.
                MsgBox("Quantity must be numeric!", MsgBoxStyle.OkOnly, "Value Warning!")
                txtQuantityCheckedIn.Focus()
                Exit Sub
            End If

            If txtDescription.Text = "" Then
                MsgBox("Description is required!", MsgBoxStyle.OkOnly, "Missing Value")
                txtDescription.Focus()
                Exit Sub
            End If
            'Check to see of Tool already in list view
            For Each lvItem In lvCheckInOut.Items
                ' Each row's Tag is read as a ToolRecord. On a match, Exit For leaves both Tool
                ' and lvItem pointing at the matching row. Without a match, Tool holds the last
                ' row's record, and the new-tool branch replaces it.
                Tool = lvItem.Tag
                ' Rows are matched by tag ID, not by tool ID.
                If Tool.TagID = lblTagID.Text Then

                    ToolFound = True
                    Exit For
                End If
            Next

            'If Tool is found update the quanity
            If ToolFound Then

                'This shouldn't happen
                If Tool Is Nothing Then

                    ' Switching the timer off and then on restarts its interval, so the tick that
                    ' clears this message is timed from now.
                    tmrLastID.Enabled = False

                    tmrLastID.Enabled = True

                    tsslMessage.Text = "Tool is nothing!"

                    Exit Sub

                End If

                Tool.Description = txtDescription.Text.Trim()

                Tool.SerialNumber = txtSerialNumber.Text

                ' The stored quantity is replaced by the value typed in the box; it is not added
                ' to the old one.
                Tool.Quantity = CInt(txtQuantityCheckedIn.Text)

                Tool.LastSeenDateTime = Now

                Tool.Inspected = chkInspected.Checked
                Tool.Lanyard = chkLanyard.Checked
                Tool.CalDueDate = dtpCalDueDate.Value
                Tool.LastCalDate = dtpLastCalDate.Value


                Tool.Contaminated = chkContaminated.Checked

                ' The first entry in CurrentUsers becomes the monitor, and the monitor is left
                ' unchanged when the list is empty.
                If CurrentUsers IsNot Nothing AndAlso CurrentUsers.Count > 0 Then Tool.CurrentFENROZAMonitor = CurrentUsers(0)

                ' Skipped during an initial load; that save ends instead with the UpdateTool call
                ' further down.
                If Not IsInitialLoad Then
                    ' In InitializeTags state the first current user becomes the last user, or an
                    ' "Unknown User" record when there is none. In other states the person
                    ' checking in or out is used, and that shared field is filled with an Unknown
                    ' record first when it is empty.
                    If CurrentState = AppState.InitializeTags And (CurrentUsers.Count > 0) Then
                        Tool.LastUser = CurrentUsers(0)
                    ElseIf CurrentState = AppState.InitializeTags Then

                        Tool.LastUser = New EmployeeRecord("Unknown User")
                    Else
                        If CurrentUserCheckingInOut Is Nothing Then
                            CurrentUserCheckingInOut = New EmployeeRecord("Unknown User")
                        End If
                        Tool.LastUser = CurrentUserCheckingInOut
                    End If

                    ' In CheckOut state the tool ID box was disabled on selection, so the ID the
                    ' record already holds is kept.
                    If CurrentState <> AppState.CheckOut Then
                        Tool.ToolId = txtToolID.Text
                    End If


                    Tool.CurrentZone = CurrentZone
                    Tool.CurrentWorkGroup = CurrentWorkGroup
                    Tool.Remarks = txtRemarks.Text

                    Dim NewQtyCheckedInOut As Integer = Tool.Quantity + Tool.QtyCheckedInOut
                    ' A Consumed disposition takes priority over the state. For example, in
                    ' CheckIn state with rbDispo2 checked the status becomes Consumed, not
                    ' CheckedIn. In InitializeTags state without it, the status is left as it was.
                    If rbDispo2.Checked Then


                        If DispositionActivityRecs Is Nothing Then
                            DispositionActivityRecs = New List(Of ActivityRecord)
                        End If

                        If rbDispo2.Checked Then
                            Dim dispoActivityExists As Boolean = False
                            ' Every existing Consumed activity gets the new quantity. A new
                            ' activity is added only when none exists, so repeated saves do not
                            ' add duplicates.
                            For Each ar As ActivityRecord In DispositionActivityRecs
                                If ar.Disposition = ToolRecord.ToolStatusEnum.Consumed Then
                                    dispoActivityExists = True
                                    ar.Quantity = Tool.Quantity
                                End If
                            Next

                            If Not dispoActivityExists Then
                                Dim dar As New ActivityRecord
                                ' CompleteRecord is called before the disposition and quantity are
                                ' set, so these two assignments override anything it puts in those
                                ' fields.
                                CompleteRecord(dar, Tool)
                                dar.Disposition = ToolRecord.ToolStatusEnum.Consumed
                                dar.Quantity = Tool.Quantity
                                DispositionActivityRecs.Add(dar)
                            End If
                            Tool.ToolStatus = ToolRecord.ToolStatusEnum.Consumed

                        End If

                    ElseIf CurrentState = AppState.CheckIn Then

                        Tool.ToolStatus = ToolRecord.ToolStatusEnum.CheckedIn

                    ElseIf CurrentState = AppState.CheckOut Then

                        Tool.ToolStatus = ToolRecord.ToolStatusEnum.CheckedOut

                    End If
                End If

                ' lvItem is the row found by the search loop above.
                If Not lvItem Is Nothing Then

                    lvItem.Tag = Tool

                    ' Sub-item columns used here: 0 tool ID, 1 description, 2 quantity, 3
                    ' inspected, 4 lanyard and 7 remarks. Columns 5 and 6 are left unchanged.
                    lvItem.SubItems(0).Text = Tool.ToolId

                    lvItem.SubItems(1).Text = Tool.Description

                    lvItem.SubItems(2).Text = Tool.Quantity.ToString

                    If Tool.Inspected Then
                        lvItem.SubItems(3).Text = "Yes"
                    Else
                        lvItem.SubItems(3).Text = "No"
                    End If

                    If Tool.Lanyard Then
                        lvItem.SubItems(4).Text = "Yes"
                    Else
                        lvItem.SubItems(4).Text = "No"
                    End If

                    lvItem.SubItems(7).Text = Tool.Remarks

                End If

            Else
                'Tool Not found Then can add to the collection Then to the ListView
                If txtToolID.Text.Trim = "" Then
                    'Need a toolid if it doesn't exist.. Use a prefix and add a date time and random number
                    txtToolID.Text = MakeToolID("FMENOID-")
                End If

                ' With no tag read, the tool ID doubles as the tag ID, so later searches by
                ' lblTagID can still find this row.
                If lblTagID.Text.Trim = "" Then
                    lblTagID.Text = txtToolID.Text
                End If
                '
                Tool = New ToolRecord(txtToolID.Text, txtDescription.Text)

                ' Makes sure the shared checking-in/out user exists before any branch below reads
                ' it.
                If CurrentUserCheckingInOut Is Nothing Then
                    CurrentUserCheckingInOut = New EmployeeRecord("Unknown User")
                End If
                If CurrentState = AppState.InitializeTags Then
                    If CurrentUsers.Count = 0 Then
                        Tool.LastUser = New EmployeeRecord("Unknown User")
                    Else
                        Tool.LastUser = CurrentUsers(0)
                    End If
                Else
                    Tool.LastUser = CurrentUserCheckingInOut
                End If

                Tool.TagID = lblTagID.Text

                Tool.CurrentZone = CurrentZone
                Tool.CurrentWorkGroup = CurrentWorkGroup
                Tool.Remarks = txtRemarks.Text

                '

                Tool.Quantity = CInt(txtQuantityCheckedIn.Text)
                ' The status starts as UnKnown. In CheckOut state only a quantity of 0 gives
                ' CheckedOut; for example, a quantity of 3 leaves it UnKnown.
                Tool.ToolStatus = ToolRecord.ToolStatusEnum.UnKnown
                Select Case CurrentState
                    Case AppState.InitializeTags
                        Tool.ToolStatus = ToolRecord.ToolStatusEnum.UnKnown
                    Case AppState.CheckIn
                        If rbDispo2.Checked Then
                            Tool.ToolStatus = ToolRecord.ToolStatusEnum.Consumed
                        Else
                            Tool.ToolStatus = ToolRecord.ToolStatusEnum.CheckedIn
                        End If

                    Case AppState.CheckOut
                        If Tool.Quantity = 0 Then
                            Tool.ToolStatus = ToolRecord.ToolStatusEnum.CheckedOut
                        End If


                    Case Else
                        Tool.ToolStatus = ToolRecord.ToolStatusEnum.UnKnown

                End Select


                ' With nobody in CurrentUsers, a fresh Unknown record becomes the monitor.
                If CurrentUsers.Count = 0 Then
                    Tool.CurrentFENROZAMonitor = New EmployeeRecord("Unknown User")
                Else
                    Tool.CurrentFENROZAMonitor = CurrentUsers(0)
                End If


                Tool.LastSeenDateTime = Now

                Tool.Inspected = chkInspected.Checked
                Tool.Lanyard = chkLanyard.Checked
                Tool.LastCalDate = dtpLastCalDate.Value
                Tool.CalDueDate = dtpCalDueDate.Value
                Tool.SerialNumber = txtSerialNumber.Text


                Tool.Contaminated = chkContaminated.Checked

                ' The tool is inserted only when the database has no tool with this ID. An
                ' existing ID exits below before anything is added to the list.
                If Not DBMgr.ToolExists(Tool.ToolId) Then
                    ' A record without a tool ID falls back to its tag ID before the insert.
                    If Tool.ToolId Is Nothing Then Tool.ToolId = Tool.TagID

                    Dim StatusOK As Boolean = DBMgr.InsertTool(Tool)

                    ' A failed insert only shows a status message; the tool is still added to the
                    ' list further down.
                    If Not StatusOK Then

                        tmrLastID.Enabled = False

                        tmrLastID.Enabled = True

                        tsslMessage.Text = "Tool Insert Error!"


                    Else
                        ShowInfo("Tool Added", "New Tool Added to Database!", ToolTipIcon.Info)

                    End If


                Else
                    'This would be odd.. but put something in
                    tsslMessage.Text = "Tool Exists!"
                    ShowInfo("Tool Exists", "Tool Already Exists!", ToolTipIcon.Error)
                    txtToolID.Focus()
                    txtToolID.SelectAll()

                    ' Leaves the entered fields in place, with the ID selected so it can be
                    ' retyped.
                    Exit Sub

                End If


            End If
            ' The shared activity list is attached by reference. For a found tool this is the same
            ' list that was taken from the record when its row was selected.
            If DispositionActivityRecs IsNot Nothing AndAlso DispositionActivityRecs.Count > 0 Then
                Tool.DispoActivityRecs = DispositionActivityRecs
            End If
            If Not ToolFound Then

                ' Only new tools get a new row here; found tools have their row rewritten below.
                AddToolToCheckInOutList(Tool, Color.White, True)
            Else
                ' This second pass writes the row from the text boxes rather than the record, so
                ' column 2 shows the quantity exactly as typed. Tool is reassigned on each pass,
                ' so after Exit For it is the matching row's record.
                For Each lvItem In lvCheckInOut.Items
                    Tool = lvItem.Tag
                    If Tool.TagID = lblTagID.Text Then


                        lvItem.Tag = Tool

                        lvItem.SubItems(1).Text = txtDescription.Text

                        lvItem.SubItems(2).Text = txtQuantityCheckedIn.Text

                        If Tool.Inspected Then
                            lvItem.SubItems(3).Text = "Yes"
                        Else
                            lvItem.SubItems(3).Text = "No"
                        End If

                        If Tool.Lanyard Then
                            lvItem.SubItems(4).Text = "Yes"
                        Else
                            lvItem.SubItems(4).Text = "No"
                        End If

                        lvItem.SubItems(7).Text = txtRemarks.Text

                        Exit For

                    End If
                Next

                ' During an initial load the last user is filled in only if it is missing. The
                ' order of preference is the person checking in or out, then LastUser, then the
                ' first current user, then a placeholder Unknown record.
                If IsInitialLoad Then
                    If Tool.LastUser Is Nothing Then
                        If CurrentUserCheckingInOut IsNot Nothing Then
                            Tool.LastUser = CurrentUserCheckingInOut
                        ElseIf LastUser IsNot Nothing Then
                            Tool.LastUser = LastUser
                        ElseIf CurrentUsers.Count > 0 Then
                            Tool.LastUser = CurrentUsers(0)
                        Else
                            Dim tmpUserRec As New EmployeeRecord("Unknown")
                            tmpUserRec.LastName = "Unknown"
                            tmpUserRec.FirstName = "Unknown"
                            Tool.LastUser = tmpUserRec
                        End If
                    End If
                    ' A failed update exits before the fields are cleared, so the same save can be
                    ' tried again.
                    If Not DBMgr.UpdateTool(Tool) Then

                        tsslMessage.Text = "Tool Add Error!"
                        ShowInfo("Tool Update Error", "Error updating Tool in Database!", ToolTipIcon.Error)
                        Exit Sub
                    Else
                        ' A successful update ends the initial load and re-enables the tool ID box
                        ' that the selection had disabled.
                        IsInitialLoad = False
                        LastToolID = ""
                        tsslMessage.Text = "Tool Added!"
                        ShowInfo("Tool Added", "New Tool Added to Database!", ToolTipIcon.Info)
                        txtToolID.Enabled = True

                    End If
                End If
            End If


            ' Reached only when the save did not exit early. Clearing the list selection
            ' afterwards stops the same row from staying loaded.
            ClearFields()

            DisableDetails()

            If lvCheckInOut.SelectedItems.Count = 1 Then
                lvCheckInOut.SelectedItems.Clear()
            End If

        Catch ex As Exception

            ' Any exception is logged in full and shown to the user; the fields stay filled.
            Logger.AppLogger.LogMsg(Logger.LogLevel.Exception, "Error saving Tool Details: {0}", ex.ToString)
            MsgBox("Tool Save Error - " & GardeNix.Utilities.getFullErrorMessage(ex))

        End Try

    End Sub
    ''' <summary>
    ''' Generate a random number and make a tool ID for new tools tags.
    ''' </summary>
    ''' <param name="pToolIdPrefix">The prefix to use</param>
    ''' <returns>Returns a concat of prefix + date + random number</returns>
    Private Function MakeToolID(ByVal pToolIdPrefix As String) As String

        Dim ToolID As String = ""

        ' Random.Next excludes its upper bound, so the number has five digits from 10000 to 99998.
        ' The result is the prefix, an eight-digit yyyyMMdd date, and then that number, for
        ' example "FMENOID-" followed by the date and 48213.
        Dim r As Random = New Random
        Dim RndNumber As Integer = r.Next(10000, 99999)

        ToolID = pToolIdPrefix & Format(Now, "yyyyMMdd") & RndNumber.ToString

        Return ToolID

    End Function


    ''' <summary>
    ''' Discards the edits without saving. It resets LastTagID to the same "NONE" value that the
    ''' timer tick uses.
    ''' </summary>
    Private Sub btnCancelDetails_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelDetails.Click

        Try
            ClearFields()
            DisableDetails()

            LastTagID = "NONE"

            'Cancel so if the listview is highlighted, clear that selection
            If lvCheckInOut.SelectedItems.Count > 0 Then
                lvCheckInOut.SelectedItems.Clear()
            End If
        Catch ex As Exception

            Logger.AppLogger.LogMsg(Logger.LogLevel.Exception, "Error Canceling Details Save: {0}", ex.ToString)
        End Try

    End Sub

    Private Sub gbDetails_Validated(sender As System.Object, e As System.EventArgs) Handles gbDetails.Validated

    End Sub

    ''' <summary>
    ''' Loads the single selected row into the details panel. Selecting zero rows or more than one
    ''' clears the selection and loads nothing, but the panel is still enabled below.
    ''' </summary>
    Private Sub lvCheckInOut_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lvCheckInOut.SelectedIndexChanged

        Dim SelectedItem As ListViewItem = Nothing

        Try
            'Just ignore any Items selected.. only the 1 (x) item selected is used.
            If lvCheckInOut.SelectedItems.Count = 1 Then
                SelectedItem = lvCheckInOut.SelectedItems.Item(0)
            Else
                lvCheckInOut.SelectedItems.Clear()
            End If


            ' In InitializeTags state the next save is treated as an initial load, even when no
            ' row ends up loaded.
            If CurrentState = AppState.InitializeTags Then
                IsInitialLoad = True
                txtToolID.Enabled = False
            End If
            'Have an item selected.. now populate the Details Panel fields  with the info from the ListView tag
            If Not SelectedItem Is Nothing AndAlso Not SelectedItem.Tag Is Nothing Then
                'Get the ToolRecord from the listview tag entry
                Dim TempTool As ToolRecord = SelectedItem.Tag
                'Set the current Tool
                CurrentToolRecord = TempTool
                ToolToUpdate = TempTool
                'This is to see there is Disposition activity to make it easier to figure what is passed to the details update
                If TempTool.DispoActivityRecs IsNot Nothing Then
                    ' Taking the tool's own list means that disposition edits made on save are
                    ' written into this record's list.
                    DispositionActivityRecs = TempTool.DispoActivityRecs
                Else
                    ' A new list, so the records the previous selection's tool keeps stay with it.
                    DispositionActivityRecs = New List(Of ActivityRecord)
                End If

                LoadToolFields(TempTool)

            End If
            'Do UI work
            EnableDispositionDetails()
            ' Only in CheckOut state does the manual check-out button appear, and the tool ID is
            ' locked there so that saving keeps it.
            If CurrentState = AppState.CheckOut Then
                btnManualCheckOut.Visible = True
                txtToolID.Enabled = False
            End If
        Catch ex As Exception

            Logger.AppLogger.LogMsg(Logger.LogLevel.Exception, "Error selcting item from ListView: {0}", ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Lets the user change the zone. The zone list is refreshed before the selection dialog opens,
    ''' and after it closes CurrentZone is shown, saved to the configuration and used to reload the
    ''' list for the current work group.
    ''' </summary>
    Private Sub lblZoneValue_Click(sender As System.Object, e As System.EventArgs) Handles lblZoneValue.Click
        'This enables the user to click on the Zone  or the WorkGroup to chage this.
        'Bring up the Zone form and select list onload.. select/highlite  current... and save

        Try

            'Do a refresh return if not
            If Not Globals.DBMgr.GetZones(AllZones) Then

                MsgBox("Error retreiving Zone Collection!")
                Exit Sub
            End If

            Dim SelectZoneFrm As New frmZoneSelect
            SelectZoneFrm.ShowDialog()
            SelectZoneFrm.Dispose()

            lblZoneValue.Text = CurrentZone
            App.Configuration.LastZone = CurrentZone
            App.Configuration.Write()
            LoadListViewForTabPage(Globals.CurrentWorkGroup)

        Catch ex As Exception

            Logger.AppLogger.LogMsg(Logger.LogLevel.Exception, "Error displaying Zone Select Form: {0}", ex.ToString)
            MsgBox(ex.Message)
        End Try

    End Sub
    'Enables the retreival of a digital image to attach to a tool check in.. camera has to be connected of course
    Private Sub btnTakePicture_Click(sender As System.Object, e As System.EventArgs) Handles btnTakePicture.Click

        'GEF-929 Add ability to add images
        'Open the camera  form to get a frame..
        Dim MyCamera As New clsDigitalCamera
        Try

            'Current way to determine if camera is connected
            If Not IO.Directory.Exists(App.Configuration.CameraMediaStoragePath) Then

                ' The existence of the media storage path is the only check made before treating
                ' the camera as connected.
                MsgBox("Media Storage Path Does Not Exist!", MsgBoxStyle.Exclamation, "Media Path Error")

                Exit Sub

            End If

            ' The camera is marked as connected and pointed at that path, then handed to the media
            ' form.
            MyCamera.CameraIsConnedted = True
            MyCamera.DevicePath = App.Configuration.CameraMediaStoragePath

            Dim MediaMgr As New frmMediaMgr
            MediaMgr.DCam = MyCamera
            MediaMgr.ToolID = txtToolID.Text.Trim
            MediaMgr.ToolID_Desc = txtToolID.Text & " - " & txtDescription.Text
            MediaMgr.ShowDialog()
            MediaMgr.Dispose()
            ' Refreshes the tool's media files after the dialog closes, so pictures just taken are
            ' shown.
            ShowToolMediaFiles(txtToolID.Text.Trim)
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.Exception, "Error determing device connection: {0}", ex.ToString)
        End Try

    End Sub
    Private Sub btnRestartReader_Click(sender As System.Object, e As System.EventArgs) Handles btnRestartReader.Click

        Try

            ' Clears and disables the details before the reader starts again, so a half-edited
            ' tool does not stay loaded.
            ClearFields()
            DisableDetails()
            Reader.Start()

        Catch ex As Exception

            MsgBox(ex.Message)
        End Try


    End Sub
    Private Sub txtDescription_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtDescription.GotFocus
        ' The focused text box is tinted, and the colour goes back to white when focus leaves.
        txtDescription.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtDescription_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtDescription.LostFocus
        txtDescription.BackColor = Color.White
    End Sub
    Private Sub txtRemarks_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtRemarks.GotFocus
        txtRemarks.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtRemarks_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtRemarks.LostFocus
        txtRemarks.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Force check out of an item
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnManualCheckOut_Click(sender As System.Object, e As System.EventArgs) Handles btnManualCheckOut.Click

        Try

            ' Both an empty selection and an empty first entry get the same warning.
            If lvCheckInOut.SelectedItems.Count = 0 Then

                ShowInfo("No Item Selected", "There are no items selected to manual  checkout!", ToolTipIcon.Warning)
                Exit Sub
            End If

            If lvCheckInOut.SelectedItems(0) Is Nothing Then
                ShowInfo("No Item Selected", "There are no items selected to manual  checkout!", ToolTipIcon.Warning)
                Exit Sub
            End If
            'If we get here... the clicked on a valid Item
            Dim Tool As ToolRecord = lvCheckInOut.SelectedItems(0).Tag
            Dim QtyCheckingOut As Integer
            ' For example, a quantity of 5 with 2 checked out leaves Quantity 3 and
            ' QtyCheckedInOut 2. A quantity of 0 or less changes no counts, but the status and
            ' user below are still set.
            If Tool.Quantity > 1 Then

                ' Quantities above 1 ask the user how many are going out.
                QtyCheckingOut = getInputBoxNumericValue(Tool.Quantity)
                ' -99 from getInputBoxNumericValue means the check-out was abandoned, and the record
                ' is left as it was.
                If QtyCheckingOut = -99 Then
                    Tool = Nothing
                    Exit Sub
                End If
                Tool.Quantity = Tool.Quantity - QtyCheckingOut
                Tool.QtyCheckedInOut = QtyCheckingOut
                'update the Listview Objject according to the checkin/out disposition if any
                lvCheckInOut.SelectedItems(0).Tag = Tool
                lvCheckInOut.SelectedItems(0).SubItems(2).Text = Tool.Quantity.ToString
            Else
                If Tool.Quantity = 1 Then
                    ' A single item is moved out entirely without prompting.
                    Tool.QtyCheckedInOut = Tool.Quantity
                    Tool.Quantity = 0
                    lvCheckInOut.SelectedItems(0).Tag = Tool
                    lvCheckInOut.SelectedItems(0).SubItems(2).Text = Tool.Quantity.ToString
                End If
            End If

            ' The status and last user are set on every path that reaches here. The record in the
            ' row's Tag is changed in place, and nothing is written to the database at this point.
            Tool.ToolStatus = ToolRecord.ToolStatusEnum.CheckedOut
            Tool.LastUser = CurrentUserCheckingInOut
            LoadToolFields(Tool)

            'Just hightlight the row
            lvCheckInOut.SelectedItems(0).BackColor = Color.LightGreen

        Catch ex As Exception

            Logger.AppLogger.LogMsg(Logger.LogLevel.Exception, "Error Manually Checking out Tool: {0}", ex.ToString)
            MsgBox("Error Manually Checking out Tool - " & ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Enable all tool detail controls
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnableDispositionDetails()

        ' The calibration dates can be edited only in InitializeTags state; in every other state
        ' they stay locked.
        gbDetails.Enabled = True

        'GEF-664
        If CurrentState = AppState.InitializeTags Then
            dtpCalDueDate.Enabled = True
            dtpLastCalDate.Enabled = True
        Else
            dtpCalDueDate.Enabled = False
            dtpLastCalDate.Enabled = False
        End If


    End Sub
    Private Sub DisableDetails()

        ' The picture panel stays enabled while the other details are locked.
        gbDetails.Enabled = False

        'Disable the certain control that need not be accessed in the saved mode
        'just pnl pic ATM
        pnlPic.Enabled = True
        btnManualCheckOut.Visible = False

        dtpCalDueDate.Enabled = False
        dtpLastCalDate.Enabled = False
    End Sub

    Private Sub tmrLastID_Tick(sender As System.Object, e As System.EventArgs) Handles tmrLastID.Tick
        'GEF-906 - resets the LastID and clears the message and stops the timer
        LastTagID = "NONE"
        ' The timer acts as a one-shot: each tick clears the message and LastTagID and then stops
        ' the timer until it is restarted.
        tsslMessage.Text = ""
        tmrLastID.Enabled = False

    End Sub

    ''' <summary>
    ''' Opens the settings dialog. The database manager is then rebuilt, and full-screen mode is
    ''' applied when it is on.
    ''' </summary>
    Private Sub SettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SettingsToolStripMenuItem.Click

        Dim SettingsFrm As New frmSetup
        Try
            SettingsFrm.ShowDialog()
            SettingsFrm.Dispose()

            'In case it has changed
            InitializeDBManager()

            'try changing the screen from full screen if coming out of the Setings Dialog
            If App.Configuration.FullScreen Then
                Me.WindowState = FormWindowState.Maximized
                Me.MaximizeBox = False
            End If

        Catch ex As Exception
            ' Restarts the timer so the error message is cleared one interval from now.
            tmrLastID.Enabled = False
            tmrLastID.Enabled = True
            tsslMessage.Text = ex.Message
            Logger.AppLogger.LogMsg(Logger.LogLevel.Exception, "Error changing Settings: {0}", ex.ToString)
            ShowInfo("Error Settings", ex.Message, ToolTipIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the database manager from the settings' connection, as Load does.
    ''' </summary>
    Private Sub InitializeDBManager()
        ' The connection string is stored back into the configuration, then used to create the new
        ' DBControl that replaces DBMgr.
        App.Configuration.SQLConnectionString = clsDBUtils.GetConnectionString
        DBMgr = New DBControl(App.Configuration.SQLConnectionString)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closing the form goes through the form's normal closing events.
        Me.Close()
    End Sub


#End Region

End Class
