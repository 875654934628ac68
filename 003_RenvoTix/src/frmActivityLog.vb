' Lists activity records that have remarks, shows the details of the one selected, and appends a
' new remark to it. Loading pulls the records from DBMgr and builds one row per record, keeping
' the record in the row's Tag. Selecting a row copies that Tag into arSelected, which both the
' character counter and the save button read. Saving joins the old remarks and the new text with a
' line break, checks the length limit, writes the result to the database, then reloads the whole
' list. Most methods catch their own exceptions and log them rather than showing them.
Imports RenleTro.Logger


Public Class frmActivityLog
    ''' <summary>
    ''' Records from the most recent load, replaced on each call to LoadActivityLogs.
    ''' </summary>
    Private arsTotal As List(Of ActivityRecord)
    ''' <summary>
    ''' Record behind the selected row. It is replaced only when exactly one row is selected, so it
    ''' keeps the previous record when the selection is cleared or the list is reloaded.
    ''' </summary>
    Private arSelected As ActivityRecord
    ''' <summary>
    ''' The limit applies to the combined remarks, including the line break inserted before each new
    ''' remark.
    ''' </summary>
    Const cintRemarksMaxLen As Integer = 250     '- limit remarks to 250 chars.

    ''' <summary>
    ''' Tooltips must be enabled for each row's ToolTipText, which holds its remarks, to appear on
    ''' hover.
    ''' </summary>
    Private Sub frmActivityLog_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            '-Add the ToolTip
            lvActivityLog.ShowItemToolTips = True

            '-load the activity log list
            LoadActivityLogs()
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "{0}:  Unable to load.  Exception: {1}", Me.Text, ex.ToString)
        End Try
    End Sub

    Private Sub LoadActivityLogs()
        Try
            lvActivityLog.Items.Clear()
            If arsTotal IsNot Nothing Then
                arsTotal.Clear()
            Else
                arsTotal = New List(Of ActivityRecord)
            End If

            ' The database result replaces the list outright. If it is Nothing, the loop below
            ' throws and the catch logs the failure.
            arsTotal = DBMgr.GetActivityLogsWithRemarks

            '-add to listview
            For Each ar As ActivityRecord In arsTotal
                addARToListView(ar)
            Next

            ' The label's Tag holds the caption prefix. A Tag of "Records: " with 12 records
            ' loaded gives "Records: 12".
            lblLogRecCnt.Text = lblLogRecCnt.Tag.ToString + arsTotal.Count.ToString
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "{0}:  Unable to view activity logs.  Exception: {1}", Me.Text, ex.ToString)
        End Try
    End Sub

    Private Sub addARToListView(ByVal ar As ActivityRecord)
        Try
            '-Add data to ListView
            Dim lvi As ListViewItem
            ' Cell order must match the list view's columns. The employee cell puts the ID and
            ' name on two lines, and each row makes its own tool lookup for the description.
            lvi = New ListViewItem(New String() {
                                    ar.CartId,
                                    ar.Zone,
                                    ar.Timestamp.ToShortDateString + " " + ar.Timestamp.ToShortTimeString,
                                    ar.WorkGroup,
                                    ar.EmployeeId.Trim + vbCrLf + ar.FirstName.Trim + " " + ar.LastName,
                                    ar.ToolId,
                                    GetToolDescription(ar.ToolId),
                                    LookupActionCode(ar.ActionCode),
                                    ToolEnumerationToString(ar.Disposition),
                                    ar.Quantity.ToString,
                                    ar.Remarks
                                   })

            lvi.ToolTipText = ar.Remarks
            ' Keeping the record in Tag lets the selection handler recover it without querying
            ' again.
            lvi.Tag = ar

            '- Add ListView Item
            lvActivityLog.Items.Add(lvi)
            lvi = Nothing

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "{0}:  Unable to add row.  Exception: {1}", Me.Text, ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a stored action code to a label, returning "Unknown" for Nothing, blank, or any code
    ''' other than the out and in constants.
    ''' </summary>
    Private Function LookupActionCode(ByVal pAction As String) As String
        Dim strAC As String = "Unknown"

        Try
            If Not pAction Is Nothing Then
                If Not pAction.Trim = "" Then
                    '- lookup the action
                    If pAction = CHAR_ACTION_CODE_OUT Then
                        strAC = "Removed"
                    ElseIf pAction = CHAR_ACTION_CODE_IN Then
                        strAC = "Returned"
                    End If
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "{0}:  Unable map action code.  Exception: {1}", Me.Text, ex.ToString)
        End Try

        Return strAC
    End Function

    ''' <summary>
    ''' Returns the tool's description from the database, falling back to "No Description Found"
    ''' when no tool is found, its description is blank or Nothing, or the lookup throws.
    ''' </summary>
    Private Function GetToolDescription(ByVal pToolId As String) As String
        Dim ToolDesc As String = "No Description Found"

        Try
            Dim tr As ToolRecord = Nothing
            '--lookup the description
            tr = DBMgr.LookupToolByToolID(pToolId)
            If Not tr Is Nothing Then
                If Not tr.Description Is Nothing Then
                    If Not tr.Description.Trim = "" Then
                        ToolDesc = tr.Description
                    End If
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "{0}:  Unable to look-up Tool Description.  Exception: {1}", Me.Text, ex.ToString)
        End Try

        Return ToolDesc
    End Function

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            Dim strAction As String = String.Empty
            Dim arUpdate As ActivityRecord = Nothing

            '--update local data structure
            If Not arSelected Is Nothing AndAlso Not txtNewRemark.Text.Trim = "" Then
                arUpdate = arSelected

                If Not arUpdate Is Nothing Then
                    If arUpdate.ActionCode = CHAR_ACTION_CODE_OUT Then
                        strAction = "Removed "
                    ElseIf arUpdate.ActionCode = CHAR_ACTION_CODE_IN Then
                        strAction = "Returned "
                    Else
                        strAction = "Changed "
                    End If

                    ' Worked example: 240 existing characters, plus 2 for vbCrLf, plus 10 new
                    ' gives 252, which exceeds 250 and is rejected with no database write.
                    Dim strNewRemarks As String = arUpdate.Remarks + vbCrLf + txtNewRemark.Text

                    '---update to DB
                    If strNewRemarks.Length > cintRemarksMaxLen Then
                        MsgBox("Remarks cannot exceed " & cintRemarksMaxLen.ToString & " characters.", vbOKOnly, "Update New Remarks")
                    ElseIf Not DBMgr.ActivityRecrd_UpdateRemarks(strNewRemarks, arUpdate.EntryID) Then
                        MsgBox("Error adding new remarks...", vbOKOnly, "Update New Remarks")
                    Else
                        ' The cached record changes only after the database update reports
                        ' success, so a failed write leaves it as it was.
                        arUpdate.Remarks = strNewRemarks
                        '-show user it was a success!
                        '-show balloon tip
                        Me.ShowTrayIconMessage("Success", "Remarks added successfully.", ToolTipIcon.Info)
                        ' Clearing the box raises TextChanged, which refreshes the characters-left
                        ' count.
                        txtNewRemark.Text = String.Empty
                        '-reload the list
                        LoadActivityLogs()
                    End If
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "{0}:  Unable save new remark.  Exception: {1}", Me.Text, ex.ToString)
        End Try
    End Sub

    Private Sub ShowTrayIconMessage(tname As String, tbody As String, iconType As ToolTipIcon)
        Try
            NotifyARLog.BalloonTipText = tbody
            NotifyARLog.BalloonTipTitle = tname
            NotifyARLog.BalloonTipIcon = iconType
            ' The balloon is requested for 5000 milliseconds.
            NotifyARLog.ShowBalloonTip(5000)
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "{0}:  Unable to show popup window.  Exception: {1}", Me.Text, ex.ToString)
        End Try
    End Sub

    Private Sub btnDone_Click(sender As System.Object, e As System.EventArgs) Handles btnDone.Click
        Me.Close()
    End Sub

    Private Sub lvActivityLog_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lvActivityLog.SelectedIndexChanged
        Try
            If lvActivityLog.Items.Count > 0 Then
                ' Multiple or empty selections leave the detail labels and arSelected unchanged.
                If lvActivityLog.SelectedItems.Count = 1 Then
                    '-capture selected activity record object
                    arSelected = Nothing
                    ' DirectCast throws if Tag is not an ActivityRecord, and the catch below logs
                    ' it.
                    arSelected = DirectCast(lvActivityLog.SelectedItems(0).Tag, ActivityRecord)

                    If Not arSelected Is Nothing Then
                        '-Add the activity record properties for remarks space
                        lblStation.Text = lblStation.Tag.ToString + arSelected.CartId
                        lblZone.Text = lblZone.Tag & arSelected.Zone
                        lblTime.Text = lblTime.Tag & arSelected.Timestamp.ToShortDateString & " " & arSelected.Timestamp.ToShortTimeString
                        lblWorkGroup.Text = lblWorkGroup.Tag & arSelected.WorkGroup
                        ' Unlike the list row, the last name is trimmed here as well.
                        lblEmployee.Text = lblEmployee.Tag & arSelected.EmployeeId & vbCrLf & arSelected.FirstName.Trim & " " & arSelected.LastName.Trim
                        lblToolID.Text = lblToolID.Tag & arSelected.ToolId
                        lblDescription.Text = lblDescription.Tag & GetToolDescription(arSelected.ToolId)
                        lblAction.Text = lblAction.Tag & LookupActionCode(arSelected.ActionCode)
                        lblDispo.Text = lblDispo.Tag & ToolEnumerationToString(arSelected.Disposition)
                        lblQty.Text = lblQty.Tag & arSelected.Quantity.ToString
                        lblRemarksValu.Text = arSelected.Remarks
                        ' The count subtracts both the stored remarks and whatever is already
                        ' typed in the new-remark box.
                        lblCharsLeft.Text = lblCharsLeft.Tag & calcCharsLeft(arSelected.Remarks.Length).ToString
                    End If
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "{0}:  Unable show selected activity record.  Exception: {1}", Me.Text, ex.ToString)
        End Try
    End Sub

    Private Sub txtNewRemark_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNewRemark.TextChanged
        ' Recomputed on every keystroke, but only once a record has been selected.
        If Not arSelected Is Nothing Then
            '-Update remarks characters left on the selected action record
            lblCharsLeft.Text = lblCharsLeft.Tag & calcCharsLeft(arSelected.Remarks.Length).ToString
        End If
    End Sub

    ''' <summary>
    ''' Worked example: 250 minus 200 stored characters minus 30 typed gives 20. The result goes
    ''' negative once the combined text passes the limit.
    ''' </summary>
    Private Function calcCharsLeft(ByVal pCharsUsed As Integer) As Integer
        Dim iLeft As Integer = 0

        iLeft = cintRemarksMaxLen - pCharsUsed - txtNewRemark.Text.Length

        Return iLeft
    End Function

End Class
