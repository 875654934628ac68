' Handles the main form's tool events: context-menu actions, photo previews on hover, the modal
' status-change dialog, change tracking for tool fields, disposition entry and bar code scanning.
' A hover over the template list or the media list opens one frmShowPhotoLarge held in
' ImageToHover. The timer tick or leaving the list closes it and sets the field back to Nothing,
' which is what lets the next preview open. Each field-change handler sets HasChanges and copies
' the selected check-in row index into HasChangesIdx, so the save code knows which row was edited.
' ShowAsWindow creates or reuses a frmMarkItemAs, shows it modally, then reloads the list view and
' returns the application state to IDLE. A scanned tool ID is looked up and sent to check-in or
' check-out processing, depending on Globals.CurrentState.
Imports System.Windows.Forms.ListView
Imports DevExpress.XtraReports.UI
Imports System.Data.SqlClient
Imports System.ServiceModel
Imports System.Security.Cryptography
Imports System.IO
Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The single preview window that is open. Nothing means no preview is shown, and
    ''' MouseHoverItem opens a new one only in that case.
    ''' </summary>
    Private ImageToHover As frmShowPhotoLarge

    ''' <summary>
    ''' The tool handed to the mark-as dialog by ShowAsWindow. It is cleared after the dialog
    ''' closes, or when the WaitFor form is cancelled.
    ''' </summary>
    Private incomingTool As ToolRecord

    ''' <summary>
    ''' Set back to False when ShowAsWindow closes the WaitFor form.
    ''' </summary>
    Private hideForm As Boolean

    ''' <summary>
    ''' The list view that is hit-tested at the context menu's position to find the right-clicked
    ''' tool.
    ''' </summary>
    Private lvClipBoard As ListView

    ''' <summary>
    ''' Kept after it is first created, so later calls to ShowAsWindow push a new tool into the same
    ''' frmMarkItemAs instead of building another form.
    ''' </summary>
    Private MarkAsTool As frmMarkItemAs

    ''' <summary>
    ''' Read by txtToolID_Validating to choose between restoring startText and cancelling validation
    ''' when the tool ID is a duplicate.
    ''' </summary>
    Private dblClicked As Boolean

    ''' <summary>
    ''' The text restored into txtToolID when a duplicate ID is rejected while dblClicked is set and
    ''' this value is not empty.
    ''' </summary>
    Private startText As String


    ''' <summary>
    ''' The tool whose details are copied onto every disposition record in
    ''' btnDispositionOther_Click. When this is Nothing, those records are left without tool, user
    ''' or monitor details.
    ''' </summary>
    Private ToolToUpdate As ToolRecord

#Region "right click menu items"
    ''' <summary>
    ''' The guide path is the full executable path with ".pdf" appended, so "Tool.exe" looks for
    ''' "Tool.exe.pdf" in the same folder. Process.Start opens that file with the system's default
    ''' handler for PDF files.
    ''' </summary>
    Private Sub UsersGuideToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UsersGuideToolStripMenuItem.Click

        If System.IO.File.Exists(Application.ExecutablePath + ".pdf") Then
            Process.Start(Application.ExecutablePath + ".pdf")
        Else
            MsgBox("Cannot find user's guide file " & Application.ExecutablePath + ".pdf", MsgBoxStyle.OkOnly)
        End If


    End Sub

    ''' <summary>
    ''' The video help form is shown modeless, so the main form stays usable. Failures are both
    ''' logged and shown to the user.
    ''' </summary>
    Private Sub VideoTutorialsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VideoTutorialsToolStripMenuItem.Click
        Try
            Dim frmVids As New frmVidHelp

            frmVids.Show()
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems loading help", ex.ToString)
            MsgBox(ex.Message)
        End Try

    End Sub

#End Region

#Region "Right Click Tool - mousehover"

    ''' <summary>
    ''' A click gives the same preview as a hover, through the same code path.
    ''' </summary>
    Private Sub lvTemplate_Click(sender As System.Object, e As System.EventArgs) Handles lvTemplate.Click
        MouseHoverItem(sender, e)
    End Sub

    ''' <summary>
    ''' Passes lvTemplate rather than the tab page as the sender, because MouseHoverItem casts its
    ''' sender to ListView.
    ''' </summary>
    Private Sub tpTemplate_Click(sender As System.Object, e As System.EventArgs) Handles tpTemplate.Click
        MouseHoverItem(lvTemplate, e)
    End Sub

    Private Sub lvTemplate_MouseHover(sender As Object, e As System.EventArgs) Handles lvTemplate.MouseHover
        Try

            ' Previews appear on hover only once at least one user is signed in to
            ' Globals.CurrentUsers.
            If Globals.CurrentUsers IsNot Nothing AndAlso Globals.CurrentUsers.Count > 0 Then

                MouseHoverItem(sender, e)

            End If
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems moving in view", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the item under the cursor, reads the ToolRecord from its Tag, and shows that tool's
    ''' first photo. It then starts tmrClosePhoto, whose tick closes the preview. While a preview is
    ''' already open, the call does nothing.
    ''' </summary>
    Private Sub MouseHoverItem(ByVal sender As Object, ByVal e As EventArgs)

        Dim lv As ListView

        Dim ToolRec As ToolRecord

        Dim ptMousePos As Point

        Dim itmMouse As ListViewItem

        lv = CType(sender, ListView)

        ' The screen position is converted with lvTemplate. The hit test below matches the sender
        ' because every caller in this file passes lvTemplate.
        ptMousePos = Me.lvTemplate.PointToClient(System.Windows.Forms.Control.MousePosition)

        itmMouse = Nothing

        Try
            If ImageToHover Is Nothing Then

                ' A failed hit test is swallowed, so itmMouse stays Nothing and no preview opens.
                Try
                    'Gets the item where the mouse is hovering
                    itmMouse = lv.GetItemAt(ptMousePos.X, ptMousePos.Y)

                Catch ex As System.Exception
                End Try

                If itmMouse IsNot Nothing AndAlso itmMouse.Tag IsNot Nothing Then
                    ToolRec = CType(itmMouse.Tag, ToolRecord)
                End If

                ' Only the first photo path is shown. A tool with an empty or missing photo list
                ' gets no preview.
                If ToolRec IsNot Nothing AndAlso ToolRec.PhotoFilePaths IsNot Nothing AndAlso ToolRec.PhotoFilePaths.Count > 0 Then

                    ImageToHover = New frmShowPhotoLarge(ToolRec.PhotoFilePaths(0))
                    ' The timer is started along with the preview, so its first tick closes the
                    ' preview.
                    tmrClosePhoto.Enabled = True
                    ImageToHover.Show()

                End If
            End If
        Catch ex As System.Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems moving in view", ex.ToString)
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Disables the timer first so it fires once per preview. It then closes the window and clears
    ''' ImageToHover so the next hover can open another.
    ''' </summary>
    Private Sub tmrClosePhoto_Tick(sender As System.Object, e As System.EventArgs) Handles tmrClosePhoto.Tick
        Try
            tmrClosePhoto.Enabled = False

            If ImageToHover IsNot Nothing Then
                ImageToHover.Close()
                ImageToHover = Nothing
            End If
        Catch ex As System.Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems moving off view", ex.ToString)
            Application.DoEvents()
        End Try
    End Sub

#End Region

#Region "Right Click Tool  - (ChangeToolStatus)"

    Private Sub dtpLastCalDate_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpLastCalDate.ValueChanged
        ' AddYears(1) keeps the month and day, moving a leap day to the last day of February.
        ' Setting dtpCalDueDate also raises its own ValueChanged handler, which marks the form as
        ' changed again.
        dtpCalDueDate.Value = dtpLastCalDate.Value.AddYears(1)
        HasChanges = True

        'If editing a check in, then set idx used for save data
        If lvCheckInOut.SelectedItems.Count > 0 Then
            HasChangesIdx = lvCheckInOut.SelectedItems(0).Index
        End If
    End Sub

    ''' <summary>
    ''' Removing the item and inserting it again keeps the same ListViewItem object with its Tag and
    ''' subitems. For items A, B, C with IDX 2, the order becomes C, A, B. IDX must be a valid
    ''' index, or Items(IDX) throws.
    ''' </summary>
    Public Sub MoveItemToTopOfListView(lv As ListView, IDX As Integer)
        Dim itm As ListViewItem

        itm = lv.Items(IDX)

        lv.Items.Remove(itm)

        lv.Items.Insert(0, itm)

    End Sub

    ''' <summary>
    ''' Enters the EditTool state and opens the mark-as dialog using whatever incomingTool is set at
    ''' the time. LastTagID is emptied before the modal dialog and again after it, so anything
    ''' stored there during the dialog is dropped when it closes.
    ''' </summary>
    Private Sub ChangeToolStatus_Click(sender As System.Object, e As System.EventArgs) Handles ChangeToolStatus.Click
        Try
            LastTagID = ""

            Globals.CurrentState = Globals.AppState.EditTool

            ShowAsWindow()

            LastTagID = ""

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems starting mark item as", ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' After a cancel, resets the flag so the next use of WaitFor starts fresh, and drops
    ''' incomingTool so ShowAsWindow does not pass a tool the user abandoned.
    ''' </summary>
    Private Sub WaitFor_FormClosed() Handles WaitFor.FormClosed
        Try
            If WaitFor.CancelClicked Then
                WaitFor.CancelClicked = False
                incomingTool = Nothing
                Application.DoEvents()
            End If
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems closing input form", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Me.incomingTool is written below because a local of the same name hides the field within
    ''' this method.
    ''' </summary>
    Private Sub ChangeToolStatusToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChangeToolStatusToolStripMenuItem.Click
        Dim incomingTool As ToolRecord = Nothing

        Try
            ' The context menu's Left and Top are screen coordinates. They are converted into
            ' lvClipBoard client coordinates to find the item under the menu's top-left corner.
            Dim viewLoc As Point = New Point(cmsMainRightClick.Left, cmsMainRightClick.Top)

            Dim itm As ListViewItem

            Dim p As Point = Me.lvClipBoard.PointToClient(viewLoc)

            itm = Me.lvClipBoard.GetItemAt(p.X, p.Y)

            If itm IsNot Nothing Then

                ' Any open preview is closed before the modal dialog appears, so it cannot stay on
                ' screen during the dialog.
                tmrClosePhoto.Enabled = False

                If ImageToHover IsNot Nothing Then
                    ImageToHover.Close()
                    ImageToHover = Nothing
                End If

                Me.incomingTool = CType(itm.Tag, ToolRecord)

                ShowAsWindow()

            Else
                tsslMessage.Text = "No tool selected"
            End If
        Catch ex As System.Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems starting mark item as", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Handles three cases. An existing dialog receives the new tool through IncomingTool and
    ''' SetIncomingTool. Without a dialog, a new one is built with the tool, or without any tool
    ''' when incomingTool is Nothing. After the modal dialog closes, the list is reloaded,
    ''' incomingTool is cleared and the state returns to IDLE.
    ''' </summary>
    Private Sub ShowAsWindow()

        Try

            If MarkAsTool IsNot Nothing Then

                If incomingTool IsNot Nothing Then

                    MarkAsTool.IncomingTool = incomingTool

                    MarkAsTool.SetIncomingTool()

                End If

            ElseIf incomingTool IsNot Nothing Then

                MarkAsTool = New frmMarkItemAs(incomingTool)

            Else

                MarkAsTool = New frmMarkItemAs

            End If

            ' MarkLostDamagedItem and MarkAsTool refer to the same form object.
            MarkLostDamagedItem = MarkAsTool

            'bring the form to the focus
            MarkAsTool.ShowDialog()

            ' Reloading for the current work group makes any status change made in the dialog
            ' appear in the list.
            Me.LoadListViewForTabPage(Globals.CurrentWorkGroup)

            incomingTool = Nothing

            Globals.CurrentState = Globals.AppState.IDLE

            ' A WaitFor form still open after the dialog is closed here and released. hideForm is
            ' reset first.
            If WaitFor IsNot Nothing Then

                Me.hideForm = False
                WaitFor.Close()
                WaitFor = Nothing
            End If

        Catch ex As System.Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems ending mark item as", ex.ToString)
        End Try

    End Sub

    Private Sub ToolsAssignedToUserToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolsAssignedToUserToolStripMenuItem.Click
        ' The form is shown modally and disposed once it closes, so each menu click builds a new
        ' one.
        Dim frmAssignedTools As New frmAssignedTools

        frmAssignedTools.ShowDialog()
        frmAssignedTools.Dispose()
    End Sub

#End Region

#Region "Tool record fields"

    Private Sub txtToolID_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtToolID.TextChanged
        ' Marks the edit panel as changed. HasChangesIdx takes the first selected check-in row and
        ' keeps its earlier value when no row is selected. The other field handlers below follow
        ' the same pattern.
        HasChanges = True

        'If editing a check in, then set idx used for save data
        If lvCheckInOut.SelectedItems.Count > 0 Then
            HasChangesIdx = lvCheckInOut.SelectedItems(0).Index
        End If
    End Sub

    Private Sub txtToolID_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtToolID.Validating

        Try
            ' The duplicate check runs only in the InitializeTags state, against the trimmed text.
            If Globals.CurrentState = Globals.AppState.InitializeTags AndAlso Globals.DBMgr.ToolExists(txtToolID.Text.Trim) Then

                tsslMessage.Text = "Cannot duplicate Tool ID"
                ShowInfo("Duplicate ID", "Cannot duplicate Tool ID", ToolTipIcon.Error)
                txtToolID.Focus()

                ' After a double-click, a non-empty startText is put back and validation passes.
                ' An empty startText cancels validation instead, keeping focus in the box.
                If dblClicked Then

                    If (startText = "") Then
                        e.Cancel = True
                    Else
                        txtToolID.Text = startText
                    End If
                Else
                    ' Without a double-click, validation is cancelled and all text is selected, so
                    ' the user can type a new ID over the duplicate.
                    e.Cancel = True
                    txtToolID.SelectAll()
                End If

            End If

        Catch ex As System.Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems saving tool id", ex.ToString)
        End Try

    End Sub

    Private Sub lvPCMediaFiles_DoubleClick(sender As System.Object, e As System.EventArgs) Handles lvPCMediaFiles.DoubleClick
        Try

            ' Acts only when exactly one file is selected.
            If lvPCMediaFiles.SelectedItems.Count = 1 Then

                Dim fi As FileInfo = CType(lvPCMediaFiles.SelectedItems(0).Tag, FileInfo)

                Dim FilePath As String = fi.FullName

                Dim MediaType As String = ""

                ' ToUpper makes ".mp4" and ".MP4" both count as video. Every other extension,
                ' including other video formats, is opened as a photo.
                If fi.Extension.ToUpper = ".MP4" Then
                    MediaType = "VIDEO"
                Else
                    MediaType = "PHOTO"
                End If

                Globals.ShowLargeView(FilePath, MediaType)

            End If
        Catch ex As System.Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems showing media item", ex.ToString)
        End Try

    End Sub

    Private Sub lvPCMediaFiles_ItemMouseHover(sender As Object, e As System.Windows.Forms.ListViewItemMouseHoverEventArgs) Handles lvPCMediaFiles.ItemMouseHover
        Try
            ' Closing the previous preview first means each hovered item replaces the one before
            ' it. No timer is started here, so lvPCMediaFiles_MouseLeave is what closes the last
            ' one.
            If ImageToHover IsNot Nothing Then
                ImageToHover.Close()
                ImageToHover = Nothing
            End If

            Dim fi As FileInfo = CType(e.Item.Tag, FileInfo)

            Dim FilePath As String = fi.FullName

            ' EndsWith here ignores letter case, so a file ending in ".JPG" also gets a preview.
            If FilePath.EndsWith(".jpg", StringComparison.OrdinalIgnoreCase) Then

                ImageToHover = New frmShowPhotoLarge(FilePath)
                ImageToHover.Show()

            End If

        Catch ex As System.Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems hovering over media", ex.ToString)
        End Try
    End Sub

    Private Sub lvPCMediaFiles_MouseLeave(sender As System.Object, e As System.EventArgs) Handles lvPCMediaFiles.MouseLeave
        Try

            ' Leaving the media list removes any preview it opened.
            If ImageToHover IsNot Nothing Then
                ImageToHover.Close()
                ImageToHover = Nothing
            End If

        Catch ex As System.Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems moving off media", ex.ToString)
        End Try
    End Sub
#End Region

#Region "Admin section"
    Private Sub EditEmployeesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditEmployeesToolStripMenuItem.Click
        Try
            ' The employee editor is modal and disposed after it closes.
            Dim editEmp As frmEditEmployees = New frmEditEmployees

            editEmp.ShowDialog()
            editEmp.Dispose()

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems saving employee changes", ex.ToString)
        End Try
    End Sub

    Private Sub bwEmail_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwEmail.DoWork
        Try
            ' This runs on the BackgroundWorker thread. When e-mail is disabled in the
            ' configuration, nothing is sent. ElectronicMail.Msg is read at send time.
            If App.Configuration.Email_Enabled Then ElectronicMail.SendEmail(ElectronicMail.Msg)
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems sending email ", ex.ToString)
        End Try
    End Sub

#End Region

    Private Sub btnDispositionOther_Click(sender As Object, e As System.EventArgs) Handles btnDispositionOther.Click

        Try

            ' The shared list is created on first use, so the Lost check and the dialog below
            ' always have a list to work with.
            If Globals.DispositionActivityRecs Is Nothing Then Globals.DispositionActivityRecs = New List(Of ActivityRecord)

            Dim DRForm As New frmItemDisposition()

            Dim iQty As Integer = 0

            ' IsNumeric also accepts decimals, and CInt rounds half to even. For example, "2.5"
            ' becomes 2 and "3.5" becomes 4. Non-numeric text stops the method before the dialog
            ' opens.
            If IsNumeric(txtQuantityCheckedIn.Text) = True Then
                iQty = CInt(txtQuantityCheckedIn.Text)
            Else
                MsgBox("Quantity is not a valid number", MsgBoxStyle.Exclamation, "Invalid Quantity")
                Exit Sub
            End If

            ' When rbDispo2 is checked, a Lost record carrying the full checked-in quantity is
            ' added, unless a Lost record already exists.
            If rbDispo2.Checked = True Then

                Dim di1Found As Boolean = False

                If Globals.DispositionActivityRecs IsNot Nothing Then

                    For Each d As ActivityRecord In Globals.DispositionActivityRecs

                        If d.Disposition = ToolRecord.ToolStatusEnum.Lost Then di1Found = True

                    Next
                End If

                If di1Found = False Then
                    Dim dr As ActivityRecord = New ActivityRecord

                    dr.Disposition = ToolRecord.ToolStatusEnum.Lost

                    dr.Quantity = iQty

                    Globals.DispositionActivityRecs.Add(dr)

                End If

            End If


            ' The dialog receives the checked-in quantity as MaxQty. For example, text "5" gives
            ' 5.
            DRForm.MaxQty = iQty

            DRForm.ShowDialog()
            DRForm.Dispose()

            ' HasChanges may have been set by the dialog or by the radio handlers. The edited row
            ' index is captured only in that case.
            If HasChanges Then

                'If editing a check in, then set idx used for save data

                If lvCheckInOut.SelectedItems.Count > 0 Then
                    HasChangesIdx = lvCheckInOut.SelectedItems(0).Index

                End If

            End If

            If Globals.DispositionActivityRecs IsNot Nothing Then

                For Each dr As ActivityRecord In Globals.DispositionActivityRecs

                    ' Every record, including ones added in the dialog, is stamped with station,
                    ' zone, the user checking in, tool details and the monitor. This happens only
                    ' when ToolToUpdate is set.
                    If ToolToUpdate IsNot Nothing Then

                        dr.CartId = App.Configuration.StationID
                        dr.Zone = Globals.CurrentZone
                        dr.EmployeeId = Globals.CurrentUserCheckingInOut.EmployeeId
                        dr.FirstName = Globals.CurrentUserCheckingInOut.FirstName
                        dr.LastName = Globals.CurrentUserCheckingInOut.LastName

                        ' The tool's own work group wins. A Nothing or empty value falls back to
                        ' Globals.CurrentWorkGroup.
                        If ToolToUpdate.CurrentWorkGroup IsNot Nothing AndAlso Not String.IsNullOrEmpty(ToolToUpdate.CurrentWorkGroup) Then
                            dr.WorkGroup = ToolToUpdate.CurrentWorkGroup
                        Else
                            dr.WorkGroup = Globals.CurrentWorkGroup
                        End If

                        dr.TagID = ToolToUpdate.TagID
                        dr.ToolId = ToolToUpdate.ToolId
                        dr.Inspected = ToolToUpdate.Inspected
                        dr.Lanyard = ToolToUpdate.Lanyard

                        dr.ToolRec = ToolToUpdate

                        'changes
                        dr.MonitorNameFirst = Globals.CurrentUsers(0).FirstName
                        ' The first signed-in user is recorded as the monitor.
                        ' Globals.CurrentUsers needs at least one entry here, or the index throws
                        ' and the catch below logs it.
                        dr.MonitorNameLast = Globals.CurrentUsers(0).LastName
                        dr.MonitorID = Globals.CurrentUsers(0).EmployeeId

                    End If
                Next

                ' The radio is synced to the records. Two or more records clear it, as does a
                ' single record that is not Lost. Exactly one Lost record checks it, and an empty
                ' list clears it. A change in Checked raises rbDispo2_CheckedChanged, which sets
                ' HasChanges again.
                If Globals.DispositionActivityRecs.Count > 1 Then
                    rbDispo2.Checked = False
                ElseIf Globals.DispositionActivityRecs.Count = 1 Then

                    If Globals.DispositionActivityRecs(0).Disposition = ToolRecord.ToolStatusEnum.Lost Then
                        rbDispo2.Checked = True
                    Else
                        rbDispo2.Checked = False
                    End If

                    'This is to preserve disposition with tool and xfer to checkIn1 list panel label
                    Globals.DispositionActivityRecs(0).ToolRec = ToolToUpdate

                Else
                    rbDispo2.Checked = False

                End If

            End If


        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems setting disposition", ex.ToString)
        End Try
    End Sub

    Private Sub txtDescription_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDescription.TextChanged
        HasChanges = True

        'If editing a check in, then set idx used for save data
        If lvCheckInOut.SelectedItems.Count > 0 Then
            HasChangesIdx = lvCheckInOut.SelectedItems(0).Index
        End If
    End Sub

    Private Sub txtRemarks_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtRemarks.TextChanged
        HasChanges = True

        'If editing a check in, then set idx used for save data
        If lvCheckInOut.SelectedItems.Count > 0 Then
            HasChangesIdx = lvCheckInOut.SelectedItems(0).Index
        End If
    End Sub

    Private Sub txtQuantityCheckedIn_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtQuantityCheckedIn.TextChanged
        HasChanges = True

        'If editing a check in, then set idx used for save data
        If lvCheckInOut.SelectedItems.Count > 0 Then
            HasChangesIdx = lvCheckInOut.SelectedItems(0).Index
        End If
    End Sub

    Private Sub chkInspected_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkInspected.CheckedChanged
        HasChanges = True

        'If editing a check in, then set idx used for save data
        If lvCheckInOut.SelectedItems.Count > 0 Then
            HasChangesIdx = lvCheckInOut.SelectedItems(0).Index
        End If
    End Sub

    Private Sub chkLanyard_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkLanyard.CheckedChanged
        HasChanges = True

        'If editing a check in, then set idx used for save data
        If lvCheckInOut.SelectedItems.Count > 0 Then
            HasChangesIdx = lvCheckInOut.SelectedItems(0).Index
        End If
    End Sub

    Private Sub dtpCalDueDate_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpCalDueDate.ValueChanged
        HasChanges = True

        'If editing a check in, then set idx used for save data
        If lvCheckInOut.SelectedItems.Count > 0 Then
            HasChangesIdx = lvCheckInOut.SelectedItems(0).Index
        End If
    End Sub

    Private Sub txtSerialNumber_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSerialNumber.TextChanged
        HasChanges = True

        'If editing a check in, then set idx used for save data
        If lvCheckInOut.SelectedItems.Count > 0 Then
            HasChangesIdx = lvCheckInOut.SelectedItems(0).Index
        End If
    End Sub

    Private Sub rbDispo1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbDispo1.CheckedChanged
        HasChanges = True

        'If editing a check in, then set idx used for save data
        If lvCheckInOut.SelectedItems.Count > 0 Then
            HasChangesIdx = lvCheckInOut.SelectedItems(0).Index
        End If
    End Sub

    Private Sub rbDispo2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbDispo2.CheckedChanged
        HasChanges = True

        'If editing a check in, then set idx used for save data
        If lvCheckInOut.SelectedItems.Count > 0 Then
            HasChangesIdx = lvCheckInOut.SelectedItems(0).Index
        End If
    End Sub

    Private Sub cboToolTypePrefix_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        ' Carries no Handles clause, so it runs only when attached to an event at runtime.
        HasChanges = True

        'If editing a check in, then set idx used for save data
        If lvCheckInOut.SelectedItems.Count > 0 Then
            HasChangesIdx = lvCheckInOut.SelectedItems(0).Index
        End If
    End Sub


    Private Sub EditActivityLogRemarksToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditActivityLogRemarksToolStripMenuItem.Click
        Try
            ' Using disposes the form once the modal dialog returns.
            Using frmActivityLog As New frmActivityLog
                frmActivityLog.ShowDialog()
            End Using
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problem with Activity Log form", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Bound to both Enter and GotFocus, so it can run twice for one focus change. Empty text is
    ''' left alone.
    ''' </summary>
    Private Sub txtSearchVal_Enter(sender As System.Object, e As System.EventArgs) Handles txtSearchVal.Enter, txtSearchVal.GotFocus
        Try
            If txtSearchVal.Text.Length > 0 Then

                txtSearchVal.SelectAll()

                ' This selection repeats the SelectAll above and covers every character. For
                ' "ABC", "ABC" is selected.
                txtSearchVal.Select(0, txtSearchVal.Text.Length)

            End If
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems selecting search field", ex.ToString)
        End Try
    End Sub


    Private Sub btnScanBarCode_Click(sender As System.Object, e As System.EventArgs) Handles btnScanBarCode.Click
        Try
            'Center it on screen for change
            pnlBarCode.Left = CInt((pnlCheckInOut.Width - pnlBarCode.Width) / 2)
            'make it visible
            pnlBarCode.Visible = True

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems showing scan panel", ex.ToString)
        End Try
    End Sub


    Private Sub txtBarCode_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBarCode.KeyUp
        ' Only the Return key submits the scanned text.
        If e.KeyCode = Keys.Return Then
            ScanBarCode()
        End If

    End Sub

    ''' <summary>
    ''' Trims the scanned text and clears the box before the lookup, so the next scan starts empty
    ''' even when the lookup fails. The text is matched as a tool ID. An unknown ID does nothing,
    ''' and a known one is acted on only in the CheckIn or CheckOut state.
    ''' </summary>
    Private Sub ScanBarCode()
        Try
            Dim tgID As String
            Dim ToolRec As ToolRecord = Nothing

            tgID = txtBarCode.Text.Trim
            txtBarCode.Clear()

            ToolRec = Globals.DBMgr.LookupToolByToolID(tgID)

            If ToolRec IsNot Nothing Then

                If Globals.CurrentState = Globals.AppState.CheckIn Then
                    ProcessCheckedInTagInSharedZone(ToolRec)

                ElseIf Globals.CurrentState = Globals.AppState.CheckOut Then
                    ProcessCheckedOutTag(ToolRec)

                End If


            End If

        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERROR, "Problems showing scan panel", ex.ToString)
        End Try

    End Sub

    Private Sub btnBCDone_Click(sender As System.Object, e As System.EventArgs) Handles btnBCDone.Click

        ' Any text left unsubmitted is scanned before the panel is hidden. Blank or
        ' whitespace-only text is skipped.
        If Not String.IsNullOrEmpty(txtBarCode.Text.Trim) Then
            ScanBarCode()
        End If

        pnlBarCode.Visible = False

    End Sub

End Class
