Imports System.ComponentModel
Imports System.Threading
Imports System.IO
Imports System.Drawing.Printing
Imports RenleTro.Logger
Imports DevExpress.XtraReports.UI
Imports RenleTro

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private g_AddToolWithRFID As Boolean 'Used to signal immediate Add Tool
    Private g_AddRFIDItemIDStr As String 'Used to store RFID so that we can pass it to AddTool screen
    ' Action of a policy-violation row (an update row: its status and remarks tell the violation).
    Private Const VIOLATE_ID As String = "VIOLATE"
    ' Caption of the quantity prompts; both station captions end with it.
    Private Const FORM_CAPTION As String = "Check Out/In System"
    ' Entry method of an ID typed by hand; a scanned tag comes with "".
    Private Const ManualEntryMethod As String = "MANUAL"

    ''' <summary>
    ''' Shows the tool's quantity in the details panel.
    ''' </summary>
    Private Sub AdjustQuantityCheckedInText(ByVal MyToolRecord As ToolRecord)
        txtQuantityCheckedIn.Text = MyToolRecord.Quantity.ToString
    End Sub

    ''' <summary>
    ''' On an FENROZA zone station, a tag already listed is ignored and a tag checked in to another zone
    ''' is logged as a violation. An expired calibration is logged, alerted and not added, and
    ''' anything else is shown. On other stations a listed tag has its quantity reduced, and an
    ''' unlisted one is checked against the zone and then shown.
    ''' </summary>
    Private Sub ProcessCheckedInTagInSharedZone(ByVal MyToolRecord As ToolRecord)

        Try
            ' Remember: MyToolRecord contains valid data for this zone
            '           (nothing yet read from ToolsInZone table)

            Dim intQtyCheckedInOut As Integer = 0
            Dim blnToolFound As Boolean = False

            If Globals.StationType = Globals.StationTypeEnum.RENVOTIX Then

                ' LastUser is set first so any activity record logged below carries the current
                ' user.
                MyToolRecord.LastUser = Globals.CurrentUserCheckingInOut
                For Each LViewItem As ListViewItem In lvCheckInOut.Items
                    If LViewItem.Text = MyToolRecord.ToolId Then
                        blnToolFound = True
                        Exit For
                    End If
                Next

                ' The listed item is left untouched, so a repeated scan changes neither quantity
                ' nor log.
                If blnToolFound Then
                    ' The asset is already shown in this zone
                    Threading.Thread.Sleep(100)
                    Exit Sub
                Else

                    Dim tmpZone As String = ""
                    ' tmpZone starts empty; the prompt below shows whatever it holds after the
                    ' call.
                    If Globals.DBMgr.IsToolCheckedInToZone(MyToolRecord.ToolId, tmpZone) Then

                        Dim strReason As String = InputBox("Tool is not authorized to be in this Zone. It is currently assigned to Zone " & tmpZone & ". Please provide the reason:", "Policy Violation Remarks", "")
                        'A violation occurred when tool reported in this zone
                        With MyToolRecord
                            .ToolStatus = ToolRecord.ToolStatusEnum.PolicyViolation
                            .Remarks = "Checked-In to another Zone : " & strReason
                        End With
                        ' The violation is logged and shown, and the calibration check below is
                        ' skipped for this scan.
                        Globals.DBMgr.InsertActivityRecord(MyToolRecord, VIOLATE_ID, False)
                        AddToolToCheckInOutList(MyToolRecord, Drawing.Color.White, False)
                        AdjustQuantityCheckedInText(MyToolRecord)
                        UpdateItemCount()
                        Exit Sub

                    End If

                    ' Tool not already in this zone
                    If (MyToolRecord.CalDueDate > #2/1/1900# And MyToolRecord.CalDueDate < Now) Then
                        ' Calibration expired so violation

                        ' Send email
                        ' write to activity log
                        ' Display on screen that this activity is a violation

                        ' While bwEmail still sends an earlier alert, its fields are left alone and
                        ' no second alert is started; the violation below is still recorded.
                        If App.Configuration.Email_Enabled AndAlso Not bwEmail.IsBusy Then
                            ElectronicMail.ToAddr = App.Configuration.Email_ToAddress
                            ElectronicMail.FromAddr = App.Configuration.Email_FromAddress
                            ElectronicMail.Subject = App.Configuration.Email_Subject
                            ' Fields are joined with no separator in this order: zone, tool ID,
                            ' description, due date, user.
                            ElectronicMail.Msg = "" & Globals.CurrentZone & "" & MyToolRecord.ToolId & "" & MyToolRecord.Description & "" & MyToolRecord.CalDueDate.ToShortDateString & "" & Globals.CurrentUserCheckingInOut.Name & ""
                            bwEmail.RunWorkerAsync()
                        End If

                        ' This path records the violation but never adds the tool to the list, as
                        ' the message states.
                        With MyToolRecord
                            .ToolStatus = ToolRecord.ToolStatusEnum.PolicyViolation
                            .Remarks = "checkedInNonOwningZone"
                        End With
                        Globals.DBMgr.InsertActivityRecord(MyToolRecord, VIOLATE_ID, False)
                        tsslMessage.Text = "Calibration Expired"
                        MsgBox("The asset is checked-in to this zone. " & vbCrLf & vbCrLf &
                           "However, the asset will NOT be added to the zone" & vbCrLf & vbCrLf &
                           "Violation - Calibration has expired.", vbCritical, "Asset Checked-In: Calibration Expired")

                    Else

                        ' Tool not in UI or DB - passes checking to be checked-in 
                        AddToolToCheckInOutList(MyToolRecord, Drawing.Color.White, False)
                        AdjustQuantityCheckedInText(MyToolRecord)
                    End If

                End If

            Else
                ' Not on a shared work-station
                ' We are not checking to see if the tool belongs to this zone or not

                blnToolFound = False
                For Each LViewItem As ListViewItem In lvCheckInOut.Items
                    If LViewItem.Text = MyToolRecord.ToolId Then
                        blnToolFound = True
                        Dim tr As ToolRecord = CType(LViewItem.Tag, ToolRecord)
                        If tr.Quantity > 1 Then
                            ' An empty entry (Cancel also returns an empty string) or a
                            ' non-numeric one makes CInt throw; the Catch logs it and the list
                            ' item is left unchanged.
                            intQtyCheckedInOut = CInt(InputBox("Enter the number of items you are checking in. " & vbCrLf & vbCrLf &
                                              "(Current value = " & tr.Quantity.ToString & ".) " & vbCrLf, FORM_CAPTION, ""))
                            ' The remaining quantity is the shown quantity less the entered count,
                            ' e.g. 5 shown and 2 entered leaves 3. With a shown quantity of 1 or
                            ' less, the scanned record's own quantity is used as it is.
                            MyToolRecord.Quantity = tr.Quantity - intQtyCheckedInOut
                        End If

                        ' The incoming record replaces the stored one, so the next scan of this
                        ' tool starts from the new quantity.
                        LViewItem.Tag = MyToolRecord
                        ' Column 2 holds the quantity; it must stay in step with the record kept
                        ' in Tag.
                        LViewItem.SubItems.Item(2).Text = MyToolRecord.Quantity.ToString
                        LViewItem.BackColor = Drawing.Color.LightGreen
                        AdjustQuantityCheckedInText(MyToolRecord)
                        UpdateItemCount()
                        Thread.Sleep(100)
                        Exit Sub

                    End If
                Next

                If Not blnToolFound Then

                    ' The tool's zone goes to its own variable, so the station's zone stays as it is.
                    Dim tmpZone As String = ""
                    If Globals.DBMgr.IsToolCheckedInToZone(MyToolRecord.ToolId, tmpZone) Then

                        'Tool belongs elsewhere
                        ' proceed to record the asset as a violation.

                        Dim strReason As String = InputBox("Tool is not authorized to be in this Zone. It is currently assigned to Zone " & tmpZone & ". Please provide the reason:", "Policy Violation Remarks", "")
                        'A violation occurred when tool reported in this zone
                        With MyToolRecord
                            .ToolStatus = ToolRecord.ToolStatusEnum.PolicyViolation
                            .Remarks = "Checked-In to another Zone : " & strReason
                        End With
                        Globals.DBMgr.InsertActivityRecord(MyToolRecord, VIOLATE_ID, False)
                        AddToolToCheckInOutList(MyToolRecord, Drawing.Color.White, False)
                        AdjustQuantityCheckedInText(MyToolRecord)
                        UpdateItemCount()
                        Exit Sub

                    End If

                    ' tool isn't in the UI or db - just add it
                    AddToolToCheckInOutList(MyToolRecord, Drawing.Color.White, True)
                    AdjustQuantityCheckedInText(MyToolRecord)

                End If

            End If

            Threading.Thread.Sleep(100)

        Catch ex As Exception
            ' Errors are logged and not rethrown, so list changes made before the failure remain.
            AppLogger.LogMsgUncond(LogLevel.Error, "", ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' A Nothing record means an unrecognised tag and takes the invalid-ID path. Otherwise the tool
    ''' must be checked in to a zone. If not, a shared station logs a violation, and other stations
    ''' offer a logged bypass.
    ''' </summary>
    Private Sub ProcessCheckedOutTag(ByVal MyToolRecord As ToolRecord)

        Try
            Dim intQtyCheckedInOut As Integer
            Dim blnToolFound As Boolean = False

            Dim strZone As String = ""

            If Not MyToolRecord Is Nothing Then

                If Globals.StationType = Globals.StationTypeEnum.RENVOTIX Then
                    MyToolRecord.LastUser = Globals.CurrentUserCheckingInOut

                    ' Check-out only proceeds for a tool the database reports as checked in;
                    ' strZone is used in the violation prompt otherwise.
                    If Globals.DBMgr.IsToolCheckedInToZone(MyToolRecord.ToolId, strZone) Then

                        ' checked-in in UI or DB
                        MyToolRecord.ToolStatus = ToolRecord.ToolStatusEnum.CheckedOut

                        Dim blFound As Boolean = False ' is the tool in the UI?
                        For Each LViewItem As ListViewItem In lvCheckInOut.Items
                            If LViewItem.Text = MyToolRecord.ToolId Then
                                blFound = True
                                Exit For
                            End If
                        Next
                        ' A tool in the database but not yet listed is shown first. If the loop
                        ' below still finds no match, only the counts after it are updated.
                        If Not blFound Then
                            AddToolToCheckInOutList(MyToolRecord, Drawing.Color.LightGreen, False) 'if not in UI , but in db , add
                        End If

                        For Each LViewItem As ListViewItem In lvCheckInOut.Items

                            If LViewItem.Text = MyToolRecord.ToolId Then

                                Dim tr As ToolRecord = CType(LViewItem.Tag, ToolRecord)

                                If tr.Quantity > 1 Then
                                    intQtyCheckedInOut = getInputBoxNumericValue(tr.Quantity)
                                    ' A result of -99 from getInputBoxNumericValue ends the check-out
                                    ' with no list or database change. Setting MyToolRecord to
                                    ' Nothing only clears this local parameter, not the caller's
                                    ' variable.
                                    If intQtyCheckedInOut = -99 Then
                                        MyToolRecord = Nothing
                                        Exit Sub
                                    End If
                                    MyToolRecord.QtyCheckedInOut = intQtyCheckedInOut
                                    ' For example, 10 shown with 4 taken out gives QtyCheckedInOut
                                    ' 4 and Quantity 6.
                                    MyToolRecord.Quantity = tr.Quantity - intQtyCheckedInOut
                                Else
                                    ' A single item leaves in full, so the whole quantity counts
                                    ' as moved and 0 remains.
                                    MyToolRecord.QtyCheckedInOut = MyToolRecord.Quantity
                                    MyToolRecord.Quantity = 0
                                    MyToolRecord.ToolStatus = ToolRecord.ToolStatusEnum.CheckedOut

                                End If
                                LViewItem.Tag = MyToolRecord
                                LViewItem.SubItems.Item(2).Text = MyToolRecord.Quantity.ToString
                                LViewItem.BackColor = Drawing.Color.LightGreen
                                AdjustQuantityCheckedInText(MyToolRecord)
                                UpdateItemCount()

                                Threading.Thread.Sleep(100)
                                Exit Sub

                            End If

                        Next

                        ' Reached only when no list item matched the tool ID.
                        AdjustQuantityCheckedInText(MyToolRecord)
                        UpdateItemCount()
                        Thread.Sleep(100)
                        Exit Sub
                    Else
                        ' Disabling then enabling restarts tmrLastID's interval from zero.
                        tmrLastID.Enabled = False
                        tmrLastID.Enabled = True

                        Dim strReason As String = InputBox("Tool is not authorized to be in this Zone. It is currently assigned to Zone " & strZone & ". Please provide the reason:", "Policy Violation Remarks", "")
                        'A violation occurred when tool reported in this zone
                        With MyToolRecord
                            .ToolStatus = ToolRecord.ToolStatusEnum.PolicyViolation
                            .Remarks = "Checked-In to another Zone : " & strReason
                        End With
                        Globals.DBMgr.InsertActivityRecord(MyToolRecord, VIOLATE_ID, False)
                        ' The tool is not added to the list; only the violation and the alerts are
                        ' produced.
                        tsslMessage.Text = "Non-Local Zone Asset Detected. Hand Carried Asset. "
                        ShowInfo("Non-Local Zone Asset Detected.", "Non-Local Zone Asset Detected. Hand Carried Asset. ", ToolTipIcon.Warning)

                        Exit Sub

                    End If
                Else
                    MyToolRecord.LastUser = Globals.CurrentUserCheckingInOut
                    If Globals.DBMgr.IsToolCheckedInToZone(MyToolRecord.ToolId, strZone) Then
                        ' checked-in in UI or DB

                        MyToolRecord.ToolStatus = ToolRecord.ToolStatusEnum.CheckedOut

                        blnToolFound = False

                        ' Holds the matched row so it can be moved to the top after the loop.
                        Dim item As ListViewItem = Nothing

                        For Each LViewItem As ListViewItem In lvCheckInOut.Items

                            If LViewItem.Text = MyToolRecord.ToolId Then
                                item = LViewItem

                                Dim tr As ToolRecord = CType(LViewItem.Tag, ToolRecord)
                                blnToolFound = True

                                If tr.Quantity > 1 Then
                                    ' Unlike the shared-station path, the entered number becomes
                                    ' the new quantity instead of being subtracted from the shown
                                    ' one. An empty or non-numeric entry cannot convert to
                                    ' Integer; the Catch below logs it and the item stays as it
                                    ' was.
                                    intQtyCheckedInOut = InputBox("Enter the number of items you are checking in. " & vbCrLf & vbCrLf &
                                          "(Current value = " & tr.Quantity.ToString & ".) " & vbCrLf, FORM_CAPTION)
                                    MyToolRecord.Quantity = intQtyCheckedInOut
                                Else
                                    MyToolRecord.Quantity = 0
                                End If

                                ' An overdue calibration only warns here; no violation is logged
                                ' and the item is still updated.
                                If IsDate(MyToolRecord.CalDueDate) Then
                                    If MyToolRecord.CalDueDate > CDate("1900/1/1") Then
                                        If MyToolRecord.CalDueDate < Now Then
                                            MsgBox("This item is due for Calibration. Due Date = " & MyToolRecord.CalDueDate.ToShortDateString)
                                        End If
                                    End If
                                End If


                                LViewItem.Tag = MyToolRecord
                                LViewItem.SubItems.Item(2).Text = MyToolRecord.Quantity.ToString
                                LViewItem.BackColor = Drawing.Color.LightGreen
                                AdjustQuantityCheckedInText(MyToolRecord)
                                UpdateItemCount()
                                Threading.Thread.Sleep(100)
                                Exit For
                            End If
                        Next

                        ' Runs whether or not a row matched; the matched row was already adjusted
                        ' inside the loop.
                        AdjustQuantityCheckedInText(MyToolRecord)
                        If Not blnToolFound Then
                            Dim nNewIndex As Integer = AddToolToCheckInOutList(MyToolRecord, Drawing.Color.LightGreen, False)
                            MoveItemToTopOfListView(lvCheckInOut, nNewIndex)
                        Else
                            ' item is set whenever blnToolFound is True, so Index is available
                            ' here.
                            MoveItemToTopOfListView(lvCheckInOut, item.Index)
                        End If
                        UpdateItemCount()
                        Thread.Sleep(100)
                    Else

                        Dim MyCaption As String = "The asset execution is in the " & MyToolRecord.ToolStatus.ToString & " state. It is currently checked-out and is expected in locator: " & MyToolRecord.CurrentZone & ". " & vbCrLf & vbCrLf &
                            "Would you like to bypass the error and check it into the storage locator?"
                        ' Only Yes logs the bypass; No leaves the list and the log unchanged.
                        Dim x As Integer = MsgBox(MyCaption, vbYesNo, "Check-In Cannot Continue")
                        If x = vbYes Then

                            AdjustQuantityCheckedInText(MyToolRecord)
                            AddToolToCheckInOutList(MyToolRecord, Drawing.Color.LightGreen, False)
                            'Update the remarks field to be used as an ID Code for the report
                            With MyToolRecord
                                .Remarks = "bypassCheckedInItemCheck"
                                .ToolStatus = ToolRecord.ToolStatusEnum.PolicyViolation
                            End With
                            Globals.DBMgr.InsertActivityRecord(MyToolRecord, VIOLATE_ID, False)


                            LastTagID = "" 'Reset last tag value so that this item cannot be added to the UI

                            tsslMessage.Text = "Non-Local Zone Asset Detected. Hand Carried Asset. Activity logged to Database."

                            Threading.Thread.Sleep(100)

                        End If
                    End If
                End If
            Else

                ' Invalid tag is given by operator is passed nothing for MyToolRecord
                tmrLastID.Enabled = False
                tmrLastID.Enabled = True
                tsslMessage.Text = "Invalid ID"
                ShowInfo("Invalid ID", "- - Invalid ID - -", ToolTipIcon.Info)
                ' The unrecognised tag leaves the form ready for a new entry, with the cursor in
                ' the description.
                btnAddNewItem_Click(Nothing, EventArgs.Empty)
                UpdateItemCount()
                txtDescription.Focus()

            End If

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "", ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Prepares the form for adding a tool for the received tag. A known tool is
    ''' selected in the list; an unknown tag is placed in the entry fields.
    ''' </summary>
    ''' <param name="MyToolRecord"></param>
    ''' <param name="ReceivedTagID"></param>
    ''' <param name="MyToolIDEntryMethod"></param>
    Private Sub ProcessAddToolTag(
                ByVal MyToolRecord As ToolRecord,
                ByVal ReceivedTagID As String,
                ByVal MyToolIDEntryMethod As String
            )

        Try
            Dim blnToolFound As Boolean = False

            ' An unknown tag clears the pending add-with-RFID state. A manual entry leaves
            ' txtToolID editable and shows the tag only in the label. A scanned tag fills
            ' txtToolID and locks it.
            If MyToolRecord Is Nothing Then

                g_AddToolWithRFID = False
                g_AddRFIDItemIDStr = ""
                btnAddNewItem_Click(Nothing, EventArgs.Empty)

                If MyToolIDEntryMethod = ManualEntryMethod Then
                    txtToolID.Enabled = True
                    lblTagID.Text = ReceivedTagID
                Else
                    txtToolID.Enabled = False
                    lblTagID.Text = ReceivedTagID
                    txtToolID.Text = ReceivedTagID
                End If
                UpdateItemCount()
                txtDescription.Focus()

                txtQuantityCheckedIn.Text = "0"
                ' #1/1/1900# is the empty-date value. The expired-calibration check only counts
                ' due dates after #2/1/1900#, so this default never reads as expired. These
                ' defaults are set after btnAddNewItem_Click so they override whatever it leaves.
                dtpLastCalDate.Value = #1/1/1900#
                dtpCalDueDate.Value = #1/1/1900#
            Else

                tmrLastID.Enabled = False
                tmrLastID.Enabled = True
                tsslMessage.Text = "" & MyToolRecord.Description & ""
                ShowInfo("", MyToolRecord.Description & "", ToolTipIcon.Warning)
                lblTagID.Text = ""
                ' A known tool keeps its ID here so the add-tool screen can start from it.
                g_AddToolWithRFID = True
                g_AddRFIDItemIDStr = MyToolRecord.ToolId
                txtToolID.Enabled = False

                For Each LViewItem As ListViewItem In lvCheckInOut.Items
                    If LViewItem.Text = MyToolRecord.ToolId Then
                        blnToolFound = True
                        LViewItem.Selected = True
                        LViewItem.EnsureVisible()
                        Exit For
                    End If
                Next

                ' The tool is shown only when no row already has its ID; an existing row is just
                ' selected and scrolled into view.
                If Not blnToolFound Then
                    AddToolToCheckInOutList(MyToolRecord, Drawing.Color.White, True)
                End If
                AdjustQuantityCheckedInText(MyToolRecord)
                UpdateItemCount()

            End If

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "", ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Decommissions the asset after confirmation, by its tag or by its tool ID
    ''' depending on how the ID was entered, and removes its photos.
    ''' </summary>
    ''' <param name="MyToolRecord"></param>
    ''' <param name="ReceivedTagID"></param>
    ''' <param name="MyToolIDEntryMethod"></param>
    Private Sub ProcessDecommissionTag(
                ByVal MyToolRecord As ToolRecord,
                ByVal ReceivedTagID As String,
                ByVal MyToolIDEntryMethod As String
            )

        Try
            ' Pending window messages are handled before the modal confirmation opens.
            Application.DoEvents()

            ' A manual entry is decommissioned by tag through DecommissionTag. An empty entry
            ' method passes the same ReceivedTagID to DecommissionTagByToolID. Any other entry
            ' method does nothing and leaves the state as it is.
            If MyToolIDEntryMethod = ManualEntryMethod Then

                ' With a manual entry and no record, nothing is deleted, the list is not refreshed
                ' and the state is not reset.
                If MyToolRecord IsNot Nothing Then

                    ' Only Yes proceeds; No and Cancel both skip the deletion, but the list is
                    ' still reloaded and the state set to IDLE.
                    If MsgBox("Are you sure you want to Decommission asset " & MyToolRecord.Description & "?" & vbCrLf & vbCrLf & "In the past this meant the asset would " & vbCrLf & "   1) Completely be wiped from activity history or checked-in locator " & vbCrLf & "   2) No longer be able to have its ID reused in other asset discovery scan.  " & vbCrLf & vbCrLf & " These are no longer the case when dealing with asset containing an internal RFID metadata barcode.", vbYesNoCancel, "=== DECOMMISSION ASSET ===") = vbYes Then

                        ' Photos are removed only once the decommission call succeeds, so an asset
                        ' that stays keeps them.
                        Dim decommissioned As Boolean = Globals.DBMgr.DecommissionTag(ReceivedTagID)
                        If decommissioned AndAlso MyToolRecord.PhotoFilePaths.Count > 0 Then
                            For Each uploadedPhoto As String In MyToolRecord.PhotoFilePaths
                                Dim pictureFile As New FileInfo(uploadedPhoto)
                                If pictureFile.Exists Then
                                    pictureFile.Delete()
                                End If
                                ' Photo rows are deleted by file name only, without the directory.
                                ' This happens even when the file itself was already missing.
                                Dim FilenameOnly As String = Path.GetFileName(uploadedPhoto)
                                If Not Globals.DBMgr.DeletePhoto(FilenameOnly) Then
                                    ' A failed row delete is reported for that photo and the loop
                                    ' goes on with the rest.
                                    MsgBox("Error deleting from Photos DB table.", vbCritical, "Picture DB Delete Problem.")
                                End If
                            Next
                        End If

                        If decommissioned Then
                            MsgBox("Asset has been completely decommissioned.  " & vbCrLf & vbCrLf & "The asset will no longer return any past activity queries and should not be " & vbCrLf & "viable on any locator.  The RFID is now able to be used as a discovery id again.", vbOKOnly)
                        Else
                            MsgBox("The Asset could not be deleted. It may be in use in a currently checked-Out status, or have an unknown problem.", vbOKOnly)

                        End If

                    End If
                    ' The list is reloaded and the state set to IDLE whatever the answer was.
                    LoadListViewForTabPage(Globals.CurrentWorkGroup)
                    Globals.CurrentState = Globals.AppState.IDLE
                End If

            ElseIf MyToolIDEntryMethod = "" AndAlso MyToolRecord IsNot Nothing Then

                If MsgBox("Are you sure you want to Decommission asset " & MyToolRecord.Description & "?" & vbCrLf & vbCrLf & "In the past this meant the asset would " & vbCrLf & "   1) Completely be wiped from activity history or checked-in locator " & vbCrLf & "   2) No longer be able to have its ID reused in other asset discovery scan.  " & vbCrLf & vbCrLf & " These are no longer the case when dealing with asset containing an internal RFID metadata barcode.", vbYesNoCancel, "=== DECOMMISSION ASSET ===") = vbYes Then

                    ' ReceivedTagID is treated as a tool ID here. As above, photos go only with
                    ' a successful decommission.
                    Dim decommissioned As Boolean = Globals.DBMgr.DecommissionTagByToolID(ReceivedTagID)
                    If decommissioned AndAlso MyToolRecord.PhotoFilePaths.Count > 0 Then
                        For Each uploadedPhoto As String In MyToolRecord.PhotoFilePaths
                            Dim pictureFile As New FileInfo(uploadedPhoto)
                            If pictureFile.Exists Then
                                pictureFile.Delete()
                            End If
                            Dim FilenameOnly As String = Path.GetFileName(uploadedPhoto)
                            If Not Globals.DBMgr.DeletePhoto(FilenameOnly) Then
                                MsgBox("Error deleting from Photos DB table.", vbCritical, "Picture DB Delete Problem.")
                            End If
                        Next
                    End If

                    If decommissioned Then
                        MsgBox("Asset has been completely decommissioned.  " & vbCrLf & vbCrLf & "The asset will no longer return any past activity queries and should not be " & vbCrLf & "viable on any locator.  The RFID is now able to be used as a discovery id again.", vbOKOnly)
                    Else
                        MsgBox("The Asset could not be deleted. It may be in use in a currently checked-Out status, or have an unknown problem.", vbOKOnly)

                    End If
                End If
                LoadListViewForTabPage(Globals.CurrentWorkGroup)
                Globals.CurrentState = Globals.AppState.IDLE

            End If

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "", ex.ToString)
        End Try

    End Sub

End Class
