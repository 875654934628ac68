' Handles the main form's Actions and Settings menu commands: tag initialization, decommissioning,
' sign-in and sign-out, editing remarks, work groups and zones, and deleting photos or list items.
' Most handlers set the shared CurrentState, reshape the check-in/out panel or open a modal
' editor, then refresh shared data such as AllRemarks, the work-group tabs or CurrentUsers.
' SetAccessLevel reads CurrentUsers and turns menus and buttons on or off, so it runs after every
' sign-in or sign-out. CheckInOutPrep reads CurrentState, so that state must be set before the
' panel is prepared.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraReports.UI

Imports RenleTro
Imports GardeNix
Imports System.ComponentModel


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the decommission dialog that was opened last; it is also stored in CancelDecommission.
    ''' </summary>
    Private m_frmCancelDecommission As frmCancelDecommission

    ''' <summary>
    ''' Puts the form into tag-initialization mode, resets LastTagID and opens the check-in/out
    ''' panel with an empty item list. The state must be set before CheckInOutPrep, which picks its
    ''' layout from CurrentState.
    ''' </summary>
    Private Sub TagInitializationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TagInitializationToolStripMenuItem.Click


        Try
            CurrentState = AppState.InitializeTags
            LastTagID = "°"
            pnlCheckInOut.Show()
            CheckInOutPrep()
            lvCheckInOut.Items.Clear()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "Tag Initialization Error: {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the check-in/out panel for the current CurrentState: it positions the panel, labels
    ''' the save button, hides the remarks controls while initializing tags, clears the tag and
    ''' serial fields and selects the current work-group tab.
    ''' </summary>
    Private Sub CheckInOutPrep()
        Try
            pnlCheckInOut.Visible = True
            pnlCheckInOut.Location = New Point(46, 86)
            ' Both mode buttons stay disabled while the panel is open, so no other check-in or
            ' check-out can start until the panel's work is done.
            btnCheckInTools.Enabled = False
            btnCheckOutTools.Enabled = False
            If CurrentState = AppState.InitializeTags Then
                btnSaveAll.Text = "Initialize"
                lblRemarks.Visible = False
                txtRemarks.Visible = False
                btnSelectRemark.Visible = False
            Else
                btnSaveAll.Text = "Save All"
                lblRemarks.Visible = True
                txtRemarks.Visible = True
                btnSelectRemark.Visible = True
            End If


            lblWorkGroupCheckInOut.Text = CurrentWorkGroup

            lblTagID.Text = ""

            txtSerialNumber.Text = ""
            DisableDetails()
            SelectWorkGroupEntry(CurrentWorkGroup)
            ' Each mode gets its own panel color and set of visible controls. Any other state,
            ' such as IDLE or DecommissionTags, keeps only the common setup done above.
            Select Case CurrentState
                Case AppState.CheckIn
                    btnCheckInTools.Enabled = False
                    btnCheckOutTools.Enabled = False
                    pnlCheckInOut.BackColor = Color.LavenderBlush
                    btnManualCheckOut.Visible = False
                    btnScanBarCode.Visible = False
                    chkInspected.Visible = True
                    chkLanyard.Visible = True
                    lblQuantityCheckedIn.Visible = True
                    txtQuantityCheckedIn.Visible = True
                    rbDispo1.Visible = True
                    rbDispo2.Visible = True
                    lblWorkerName.Text = CurrentUserCheckingInOut.ToString
                    gbxItemDisposition.Visible = True
                    btnDispositionOther.Visible = False
                    txtSearchVal.Visible = False
                    btnGo.Visible = False

                    btnAddNewItem.Focus()

                Case AppState.CheckOut
                    pnlCheckInOut.BackColor = Color.Honeydew
                    chkInspected.Visible = True
                    chkLanyard.Visible = True
                    lblQuantityCheckedIn.Visible = True
                    txtQuantityCheckedIn.Visible = True
                    rbDispo1.Visible = True
                    rbDispo2.Visible = True
                    gbxItemDisposition.Visible = True
                    btnDispositionOther.Visible = True
                    txtToolID.Enabled = False
                    txtSearchVal.Visible = True
                    btnGo.Visible = True
                    btnScanBarCode.Visible = False
                Case AppState.InitializeTags
                    chkInspected.Visible = True
                    chkLanyard.Visible = True
                    lblQuantityCheckedIn.Visible = True
                    txtQuantityCheckedIn.Visible = True
                    rbDispo1.Visible = False
                    rbDispo2.Visible = False
                    btnDispositionOther.Visible = False
                    pnlCheckInOut.BackColor = Color.BlanchedAlmond
                    ' Replaces the work-group name written earlier in this method, because tag
                    ' initialization is not tied to a work group.
                    lblWorkGroupCheckInOut.Text = "N/A"
                    lblWorkerName.Text = ""
                    gbxItemDisposition.Visible = False
                    txtSearchVal.Visible = False
                    btnGo.Visible = False
                    btnScanBarCode.Visible = False
            End Select
        Catch ex As Exception
            ' Turning the timer off and back on restarts its interval, so the error text in the
            ' status strip gets a full period before tmrLastID fires.
            tmrLastID.Enabled = False
            tmrLastID.Enabled = True
            tsslMessage.Text = Utilities.getFullErrorMessage(ex)
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "Tag Initialization Error: {0}", ex.ToString)
            ShowInfo("Oh Brother", Utilities.getFullErrorMessage(ex), ToolTipIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the work-group tab of this name, if there is one.
    ''' </summary>
    Private Sub SelectWorkGroupEntry(ByVal workGroup As String)
        ' Compares the tab captions exactly, so a difference in case or spacing leaves the current
        ' tab selected. If no tab matches, nothing changes.
        For Each tp As TabPage In tcMain.TabPages
            If tp.Text = workGroup Then
                tcMain.SelectedTab = tp
                Exit For
            End If
        Next
    End Sub

    Private Sub EditRemarksToolStripMenuItem_Click(sender As Object, ByVal e As System.EventArgs) Handles EditRemarksToolStripMenuItem.Click
        ' Opens up the form where the user can modify the list of Tool Remarks.
        Try
            Dim f As New frmEditRemarks
            f.ShowDialog()
            f.Dispose()
            ' Reloads the remarks after the editor closes, so the next btnSelectRemark drop-down
            ' shows the edited list.
            AllRemarks = DBMgr.GetAllRemarks
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "Edit Remarks Exception: {0}", ex.ToString)
            MsgBox(Utilities.getFullErrorMessage(ex))
        End Try
    End Sub

    ''' <summary>
    ''' Removes the first selected row from the check-in list after the user confirms. Only the list
    ''' view changes and no database call is made. Outside CheckIn mode the user gets a message and
    ''' the row stays.
    ''' </summary>
    Private Sub DeleteItemFromCheckInOut_Click(sender As Object, e As EventArgs) Handles DeleteItemFromCheckInOut.Click
        Dim l_Prompt As String = ""
        Try
            If CurrentState = AppState.CheckIn Then
                If lvCheckInOut.SelectedItems.Count = 0 Then
                    MsgBox("No photo selected!")
                    Exit Sub
                End If
                ' The row's Tag must hold a ToolRecord. Any other type makes DirectCast throw, and
                ' the Catch below logs the error and shows it.
                Dim ToolDetails As ToolRecord = DirectCast(lvCheckInOut.SelectedItems(0).Tag, ToolRecord)


                l_Prompt = "Are you sure you wish to remove the """ & ToolDetails.Description & " from the list? "
                If MsgBox(l_Prompt, vbYesNo, "Item Removal") = vbYes Then
                    lvCheckInOut.SelectedItems.Item(0).Remove()
                End If
            Else
                MsgBox("You can only remove a tool, if you are checking in")
            End If

        Catch ex As Exception

            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "Unable to remove tool: {0}", ex.ToString)
            MsgBox(Utilities.getFullErrorMessage(ex))
        End Try
    End Sub

    Private Sub EditWorkGroupsToolStripMenuItem_Click(sender As Object, ByVal e As System.EventArgs) Handles EditWorkGroupsToolStripMenuItem.Click
        ' Opens up the form in which to make modifications to the list of user-defined Work Groups.
        Try
            Dim f As New frmEditWorkGroups
            f.ShowDialog()
            f.Dispose()

            ' Rebuilds the tabs after the edit and reselects the current group. If that group was
            ' renamed or removed, no tab matches and the selection stays where the rebuild left
            ' it.
            setWorkGroupTabs()
            SelectWorkGroupEntry(CurrentWorkGroup)
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "Edit Work Group Exception: {0}", ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnSelectRemark_Click(sender As Object, ByVal e As System.EventArgs) Handles btnSelectRemark.Click
        Try
            ' Copy the remarks list to the drop-down, show the drop-down, and position it appropriately.
            lstRemarks.Location = btnSelectRemark.Location
            ' The list is placed over the button's top-left corner at a fixed 300 by 120 size and
            ' brought in front of the other controls.
            lstRemarks.Size = New Size(300, 120)
            lstRemarks.Visible = True
            lstRemarks.BringToFront()

            ' Add the remarks one-by-one to the drop-down for selection.
            Dim l_Remark As String
            ' Clearing first keeps entries from piling up when the button is clicked again. If
            ' AllRemarks is Nothing, the loop throws and the Catch only logs it.
            lstRemarks.Items.Clear()
            For Each l_Remark In AllRemarks
                lstRemarks.Items.Add(l_Remark)
            Next
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "Select Remark Exception: {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Losing focus closes the pop-up list, so clicking anywhere else dismisses it.
    ''' </summary>
    Private Sub lstRemarks_LostFocus(sender As Object, ByVal e As System.EventArgs) Handles lstRemarks.LostFocus
        ' Hide the drop-down box if its focus is lost.
        lstRemarks.Visible = False
    End Sub

    ''' <summary>
    ''' Replaces the whole remarks text with the chosen entry. The early exit covers the event
    ''' firing with nothing selected, which can happen when the list is cleared.
    ''' </summary>
    Private Sub lstRemarks_SelectedIndexChanged(sender As Object, ByVal e As EventArgs) Handles lstRemarks.SelectedIndexChanged
        ' 01-05-16: Insert the selected value in the list into the remarks box at the cursor, and hide the list.
        If lstRemarks.SelectedItems.Count = 0 Then Exit Sub
        txtRemarks.Text = lstRemarks.SelectedItems(0).ToString
        lstRemarks.Visible = False
    End Sub

    Private Sub SignInToolStripMenuItem1_Click(sender As Object, ByVal e As System.EventArgs) Handles SignInToolStripMenuItem1.Click
        ' Display the user selection form so that the User can select from among a list of regular users.
        '  On multi-user systems, add a selected user to the current user list.
        Try

            ' Logs out everyone who is signed in before the employee-selection prompt, so each
            ' sign-in begins from an empty user list.
            CheckinCurrentUsers()
            Dim l_newUser As EmployeeRecord = GetEmployeeRecord(True, "")
            ' A Nothing result means no employee was chosen. In that case no login row is written
            ' and the access level keeps the value set by the logout above.
            If Not l_newUser Is Nothing Then
                DBMgr.InsertUserLogin(l_newUser, "LOGIN")
                If CurrentUsers Is Nothing Then
                    CurrentUsers = New List(Of EmployeeRecord)
                End If
                SetAccessLevel()
            End If
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "Sign In Failed: {0}", ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SignOutToolStripMenuItem1_Click(sender As Object, ByVal e As EventArgs) Handles SignOutToolStripMenuItem1.Click
        Try
            CheckinCurrentUsers()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "SignOut Failed: {0}", ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one LOGOUT row for each signed-in employee, then empties the list and recomputes
    ''' access, which for an empty list leaves the interface read-only. It returns early, with no
    ''' database calls, when the list is Nothing or empty.
    ''' </summary>
    Private Sub CheckinCurrentUsers()

        ' Log all of the remaining users out of the system, then clear the list of users.

        Try
            If CurrentUsers Is Nothing OrElse CurrentUsers.Count < 1 Then
                Exit Sub
            End If
            For Each l_employee As EmployeeRecord In CurrentUsers
                DBMgr.InsertUserLogin(l_employee, "LOGOUT")
            Next
            CurrentUsers.Clear()
            SetAccessLevel()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "Error Logging Out Users: {0}", ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Switches to RFID decommissioning and shows the prompt. ShowDialog blocks here, so
    ''' CurrentState stays DecommissionTags for as long as the dialog is open and goes back to IDLE
    ''' only after it closes.
    ''' </summary>
    Private Sub ByRFIDToolStripMenuItem_Click(sender As Object, ByVal e As System.EventArgs) Handles ByRFIDToolStripMenuItem.Click
        Try
            CurrentState = AppState.DecommissionTags
            LastTagID = "°"

            tmrLastID.Enabled = False
            tmrLastID.Enabled = True
            tsslMessage.Text = "Scan the RFID of the tools to decommission"
            ShowInfo("Decommission Tag", "Scan the RFID of the tools to decommission", ToolTipIcon.Info)

            m_frmCancelDecommission = New frmCancelDecommission
            CancelDecommission = m_frmCancelDecommission
            m_frmCancelDecommission.StartPosition = FormStartPosition.CenterParent
            m_frmCancelDecommission.ShowDialog()
            CurrentState = AppState.IDLE
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "RFID Decommission Error: {0}", ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the RFID handler but with barcode wording. Here tmrLastID is not restarted before
    ''' the message is shown.
    ''' </summary>
    Private Sub ByBarcodeToolStripMenuItem_Click(sender As Object, ByVal e As System.EventArgs) Handles ByBarcodeToolStripMenuItem.Click
        Try
            CurrentState = AppState.DecommissionTags
            LastTagID = "°"
            tsslMessage.Text = "Scan the barcode of the tools to decommission"
            ShowInfo("Decommission Tag", "Scan the barcode of the tools to decommission", ToolTipIcon.Info)

            m_frmCancelDecommission = New frmCancelDecommission
            CancelDecommission = m_frmCancelDecommission
            m_frmCancelDecommission.StartPosition = FormStartPosition.CenterParent
            m_frmCancelDecommission.ShowDialog()


            CurrentState = AppState.IDLE
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "Barcode Decommission Error: {0}", ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Modal forms are not disposed when they close, so the form is disposed by hand once
    ''' ShowDialog returns.
    ''' </summary>
    Private Sub EditZonesMenuItem_Click(sender As Object, e As EventArgs) Handles EditZonesMenuItem.Click
        ' 07-21-16: Opens up the form in which to make modifications to the list of Zones.
        Dim f As New frmEditZone
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click

        ' RunWorkerAsync throws InvalidOperationException if the worker is already running, so a
        ' second About click while the splash is up does nothing.
        If Not bwSplashy.IsBusy Then
            bwSplashy.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected photo file from disk, then its database record, which is looked up by
    ''' file name only, without the folder. If the file is already gone, neither is deleted, but the
    ''' list is still rebuilt.
    ''' </summary>
    Private Sub llDeletePicture_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llDeletePicture.LinkClicked
        Try
            ' Exactly one photo must be selected; zero or several selections only show a message.
            If lvPCMediaFiles.SelectedItems.Count <> 1 Then
                MsgBox("Choose the photo to be deleted.", MsgBoxStyle.Information, "Delete Photo")
                Exit Sub
            End If
            Dim l_item As ListViewItem = lvPCMediaFiles.SelectedItems(0)
            Dim l_FileInfo As FileInfo = DirectCast(l_item.Tag, FileInfo)

            If System.IO.File.Exists(l_FileInfo.FullName) Then
                System.IO.File.Delete(l_FileInfo.FullName)
                If Not DBMgr.DeletePhoto(l_FileInfo.Name) Then
                    Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "DeletePhoto returned false for file {0}.", l_FileInfo.FullName)
                End If
            End If
            ' Rebuilds the photo list from scratch for the tool ID in txtToolID, trimmed of
            ' spaces, so the deleted photo disappears from view.
            lvPCMediaFiles.Items.Clear()
            ShowToolMediaFiles(txtToolID.Text.Trim)

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "Delete Image Exception: {0}", ex.ToString)
        End Try
    End Sub

    Private Sub NukeAllToolsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NukeAllToolsToolStripMenuItem.Click
        ' Calls the database manager as soon as the menu item is clicked, with no prompt and no
        ' Try block around the call.
        DBMgr.DeleteEverythingForTools()
    End Sub

    ''' <summary>
    ''' Finds the access level and enables controls in tiers. With exactly one user signed in, the
    ''' level is that user's EmployeeSecurity. With none, or with two or more, it stays 0.
    ''' </summary>
    Private Sub SetAccessLevel()
        ' Configures the buttons enabled the interface based on the access level of
        '  the currently logged-in user.
        ' Populates the Settings drop-down in the menu bar with options tied to
        '  the capabilities of the current user.

        Try

            Dim l_CurrentAccessLevel As Integer = 0

            ' The form starts out read-only on every call and becomes writable only when the level
            ' reaches 1 below.
            IsReadOnly = True
            If CurrentUsers IsNot Nothing Then
                ' Example: two users signed in skip both branches, so the level stays 0 and the
                ' form is read-only. Zero users also updates the status text.
                If CurrentUsers.Count() = 1 Then
                    Dim l_CurrentUser As EmployeeRecord = CurrentUsers.Item(0)
                    l_CurrentAccessLevel = l_CurrentUser.EmployeeSecurity
                ElseIf CurrentUsers.Count() = 0 Then
                    CurrentUserToolStripTxt.Text = "No current user(s)"
                End If
            End If

            ' Sign-in and sign-out stay enabled at every level. Everything else is first turned
            ' off, then turned back on by the tiers below.
            SignOutToolStripMenuItem1.Enabled = True
            SignInToolStripMenuItem1.Enabled = True
            btnCheckInTools.Enabled = False
            btnCheckOutTools.Enabled = False
            lblZoneValue.Enabled = False

            BackupSystemToolStripMenuItem.Enabled = False
            SettingsToolStripMenuItem.Enabled = False
            ReportsToolStripMenuItem.Enabled = False
            DecommissionToolStripMenuItem.Enabled = False

            TagInitializationToolStripMenuItem.Enabled = False
            EditRemarksToolStripMenuItem.Enabled = False
            EditZonesMenuItem.Enabled = False
            EditWorkGroupsToolStripMenuItem.Enabled = False
            EditEmployeesToolStripMenuItem.Enabled = False

            ChangeToolStatus.Enabled = False
            ChangeToolStatusToolStripMenuItem.Enabled = False
            EditActivityLogRemarksToolStripMenuItem.Enabled = False

            ' A level of 1 or more enables check-in and check-out, the zone label, reports and tag
            ' initialization. A level of 0 or below leaves them all off.
            If l_CurrentAccessLevel > 0 Then
                btnCheckInTools.Enabled = True
                btnCheckOutTools.Enabled = True
                lblZoneValue.Enabled = True
                ReportsToolStripMenuItem.Enabled = True

                TagInitializationToolStripMenuItem.Enabled = True

                IsReadOnly = False

            End If

            ' A level of 2 or more also enables backup, settings, decommissioning, all the editors
            ' and tool-status changes. For example, a level of 1 leaves the Edit Remarks item
            ' disabled.
            If l_CurrentAccessLevel > 1 Then
                BackupSystemToolStripMenuItem.Enabled = True
                SettingsToolStripMenuItem.Enabled = True
                DecommissionToolStripMenuItem.Enabled = True
                EditRemarksToolStripMenuItem.Enabled = True
                EditZonesMenuItem.Enabled = True
                EditWorkGroupsToolStripMenuItem.Enabled = True
                EditEmployeesToolStripMenuItem.Enabled = True
                ChangeToolStatus.Enabled = True
                ChangeToolStatusToolStripMenuItem.Enabled = True
                EditActivityLogRemarksToolStripMenuItem.Enabled = True

            End If


            ' The button state set by the tiers is applied again here from IsReadOnly, and the
            ' button captions are changed to match.
            If IsReadOnly = True Then
                btnCheckInTools.Enabled = False
                btnCheckOutTools.Enabled = False
                btnCheckInTools.Text = "NA"
                btnCheckOutTools.Text = "NA"
            Else
                btnCheckInTools.Enabled = True
                btnCheckOutTools.Enabled = True
                btnCheckInTools.Text = ("Check-In " & System.Text.Encoding.Unicode.GetString(New Byte() {&H1A, 32}))
                btnCheckOutTools.Text = ("Check-Out " & System.Text.Encoding.Unicode.GetString(New Byte() {&H1A, 32}))
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_OCCURRED, "Set Access Level Exception: {0}", ex.ToString)
        End Try
    End Sub


End Class
