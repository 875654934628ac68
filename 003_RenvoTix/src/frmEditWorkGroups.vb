' Lets the user view, add and remove work groups through DBMgr, with the list box serving as the
' form's copy of the stored names. ReDo reloads that list when the form loads and after each
' successful insert or delete. The duplicate check reads the list box rather than the database, so
' it reflects the last reload. Each handler logs failures at error level and shows the exception
' message instead of letting it propagate.
Imports RenleTro

Public Class frmEditWorkGroups
    Private Sub frmEditWorkGroups_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Globals.SetLoggingLevel()
        ReDo()
    End Sub

    Private Sub ReDo()
        Try
            lstWorkGroups.Items.Clear()
            If DBMgr.GetWorkGroups(AllWorkGroups) Then
                For Each WG As String In AllWorkGroups
                    ' Blank or whitespace-only names are skipped, so they never become list
                    ' entries and cannot trigger a duplicate match.
                    If WG.Trim <> "" Then
                        lstWorkGroups.Items.Add(WG)
                    End If
                Next
            End If
        Catch ex As System.Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_LEVEL, "Problem getting all known FENROZA work groups: {0}", ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnDone_Click(sender As System.Object, e As System.EventArgs) Handles btnDone.Click
        Me.Close()
    End Sub

    Private Sub btnAddWorkGroup_Click(sender As System.Object, e As System.EventArgs) Handles btnAddWorkGroup.Click
        Try
            If txtNewWorkGroup.Text.Trim <> "" Then
                ' A blank name is already rejected by the outer check, so only non-empty text
                ' reaches the duplicate test.
                If Me.WorkGroupAlreadyIsDefined(txtNewWorkGroup.Text) Then
                    MsgBox("A Work Group named '" + txtNewWorkGroup.Text + "' already exists.  Please enter a new work group name.", MsgBoxStyle.OkOnly, "Duplicate Work Group Name")
                    txtNewWorkGroup.Focus()
                    txtNewWorkGroup.SelectAll()
                Else
                    ' The text is inserted as typed, without trimming, and the list is refreshed
                    ' only when the insert reports success.
                    If DBMgr.InsertWorkGroup(txtNewWorkGroup.Text) Then
                        ReDo()
                        txtNewWorkGroup.Text = ""
                    Else
                        MsgBox("Problem inserting new FENROZA work group")
                    End If
                End If
            Else
                MsgBox("Please enter a new work group name")
                txtNewWorkGroup.Focus()
            End If

        Catch ex As System.Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_LEVEL, "Problem inserting new FENROZA work group: {0}", ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function WorkGroupAlreadyIsDefined(ByVal sWorkGroupName As String) As Boolean
        Dim bResult As Boolean = False
        Try
            For Each item As String In lstWorkGroups.Items
                ' The comparison is trimmed and case-insensitive, so " sales " matches an existing
                ' "SALES"; the loop keeps scanning after a match.
                If item.ToUpper.Trim = sWorkGroupName.ToUpper.Trim Then
                    bResult = True
                End If
            Next
            Return bResult
        Catch ex As System.Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_LEVEL, "Problem determining whether or not work group already exists: {0}", ex.ToString)
            MsgBox(ex.Message)
            ' If the check fails, it reports the name as a duplicate, so the caller shows the
            ' duplicate message and skips the insert.
            Return True
        End Try
    End Function

    Private Sub llRemoveWorkGroup_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llRemoveWorkGroup.LinkClicked
        Try
            ' Only the first selected item is removed, even if several are selected.
            If lstWorkGroups.SelectedItems.Count > 0 AndAlso lstWorkGroups.SelectedItems.Item(0) IsNot Nothing Then
                Dim SelectedItem As String = lstWorkGroups.SelectedItems.Item(0).ToString
                ' AndAlso means the delete runs only after a Yes answer, and the list reloads only
                ' if the delete reports success.
                If MsgBox("Remove Selected Work Group (" + SelectedItem + ")?", MsgBoxStyle.YesNo, "Confirm Remove Work Group") = MsgBoxResult.Yes AndAlso DBMgr.DeleteWorkGroup(SelectedItem) Then
                    ReDo()
                End If
            End If
        Catch ex As System.Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR_LEVEL, "Problem removing FENROZA work group: {0}", ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
