' Lets the user view, add and remove remark strings stored through DBMgr. Loading fills the list
' from the shared AllRemarks collection and fetches it from DBMgr only while it is still Nothing.
' Adding and removing each write through DBMgr, then refetch AllRemarks and rebuild the list so
' the display matches the stored data. Pressing Enter in the text box takes the same path as the
' add button.
Imports RenleTro
Imports GardeNix

Public Class frmEditRemarks

    Private Sub frmBulkEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
 
            Call SetLoggingLevel()
            ' A failure in either call skips the rest, logs the full exception and shows its
            ' message.
            Call LoadRemarks()

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.Error, "frmEditRemarks: Form_Load: Error: {0}", ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub LoadRemarks()

        Try
            Me.lstRemarks.Items.Clear()

            ' An already loaded AllRemarks is reused, so a caller that changes remarks must
            ' reassign it before calling here, or the list shows the old entries.
            If AllRemarks Is Nothing Then
                AllRemarks = DBMgr.GetAllRemarks()
            End If

            For Each rmk In AllRemarks
                ' Empty or whitespace-only entries are not listed, so "  " trims to "" and is
                ' skipped.
                If rmk.Trim <> "" Then
                    Me.lstRemarks.Items.Add(rmk)
                End If
            Next rmk

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.Error, "frmEditRemarks LoadRemarks: deleteEvent: Error: {0}", ex.ToString)
            MsgBox(Utilities.getFullErrorMessage(ex))
        End Try

    End Sub

    Private Sub btnRemoveRemark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveRemark.Click
        Try

            If Me.lstRemarks.SelectedItems.Count = 0 Then
                MsgBox("You must select one or more remarks before running this.", MsgBoxStyle.OkOnly, "Edit Remarks")
                Exit Sub
            End If


            ' Only the first selected item is deleted, and an empty string ends the click without
            ' touching the database.
            Dim r As String = Me.lstRemarks.SelectedItems(0).ToString()
            If r = "" Then Exit Sub

            ' The cache is refreshed only when DeleteRemark reports success; otherwise the list
            ' stays unchanged.
            If DBMgr.DeleteRemark(r) = True Then
                AllRemarks = DBMgr.GetAllRemarks()
                Call LoadRemarks()
            End If


        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.Error, "frmEditRemarks: btnRemoveRemark_Click: Error: {0}", ex.ToString)
            MsgBox(Utilities.getFullErrorMessage(ex))
        End Try
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Me.Close()
    End Sub

    Private Sub btnAddRemark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRemark.Click
        Try
            If txtNewRemark.Text.Trim = "" Then
                MsgBox("Please enter a new remark first.", MsgBoxStyle.OkOnly, Nothing)
                txtNewRemark.Focus()
                Exit Sub
            End If

            ' The match ignores case and surrounding spaces, so " Late " matches "LATE". Cancel
            ' clears the box and stops, while OK goes on to the insert.
            If AllRemarks IsNot Nothing AndAlso AllRemarks.Count > 0 Then
                For Each rmk In AllRemarks
                    If rmk.Trim.ToUpper = txtNewRemark.Text.Trim.ToUpper Then
                        If MsgBox("That remark already exists. Add it anyway?", MsgBoxStyle.OkCancel, "Add Duplicate Remarks?") = MsgBoxResult.Cancel Then
                            txtNewRemark.Text = ""
                            txtNewRemark.Focus()
                            Exit Sub
                        End If
                    End If
                Next rmk
            End If

            ' The text is stored as typed, untrimmed. The box is cleared only after a successful
            ' insert, so a failed insert leaves the text in place.
            If DBMgr.InsertRemark(txtNewRemark.Text) = True Then
                AllRemarks = DBMgr.GetAllRemarks()
                Call LoadRemarks()
                txtNewRemark.Text = ""
            End If

            txtNewRemark.Focus()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.Error, "frmEditRemarks: btnAddRemark_Click: Error: {0}", ex.ToString)
            MsgBox(Utilities.getFullErrorMessage(ex))
        End Try
    End Sub

    Private Sub txtNewRemark_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewRemark.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then
                ' The add handler uses neither of its arguments, so Nothing is passed for both.
                Call btnAddRemark_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.Error, "frmEditRemarks: txtNewRemark_KeyDown: Error: {0}", ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
