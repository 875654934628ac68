' Lets the user list, add, edit and remove employee records through a list view and a set of edit
' fields. Loading builds the security-level names and fills the list from Globals.DBMgr. Selecting
' a row copies its record into the fields in Update mode, while Add New clears them for Insert
' mode. The save button acts on _lastEditAction, which the Validating handlers switch to _Error
' while remembering the prior mode in _preErrorAction, so an invalid entry stops the save. After a
' save or removal the list is reloaded from the database and the fields are cleared.
Imports RenleTro
Imports RenleTro.Logger
Public Class frmEditEmployees

    ''' <summary>
    ''' Mode of the edit fields, which decides what btnUpdate_Click does; _Error marks a failed
    ''' field check.
    ''' </summary>
    Private Enum EditAction
        None
        Update
        Insert
        Delete
        _Error
    End Enum

    ''' <summary>
    ''' Records as last loaded; also used to find duplicate IDs when inserting.
    ''' </summary>
    Private _employees As New List(Of EmployeeRecord)
    ''' <summary>
    ''' Record shown in the fields; in Update mode it is the same object held in the list item's
    ''' Tag, so edits change that object before the database call.
    ''' </summary>
    Private _selectedEmployee As EmployeeRecord
    ''' <summary>
    ''' Display names indexed by the numeric security level, so level 0 shows "Employee" and level 2
    ''' "Administrator".
    ''' </summary>
    Private _securityLevels() As String
    Private _lastEditAction As EditAction = EditAction.None
    ''' <summary>
    ''' Mode to return to when the save button leaves the _Error state.
    ''' </summary>
    Private _preErrorAction As EditAction = EditAction.None


    Private Sub frmEditEmployees_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Must be filled before SetupListView, which indexes this array.
            _securityLevels = New String(2) {"Employee", "Manager", "Administrator"}
            Me.SetupListView()
            Me.lvEmployees.SelectedItems.Clear()
            ClearEmployeeFields()
            ' Fields stay read-only until a row is selected or Add New is clicked.
            txtEmployeeID.Enabled = False
            txtFirstName.Enabled = False
            txtLastName.Enabled = False
            cboSecurityLevel.Enabled = False
            _lastEditAction = EditAction.None
        Catch ex As Exception
            Logger.AppLogger.LogMsg(LogLevel.Error, "frmEditEmployees_Load() : ", ex.ToString)
        End Try
    End Sub

    Private Sub SetupListView()
        Dim item As ListViewItem
        Try
            ' Replaces the cache on each call, so the duplicate-ID check sees rows saved or
            ' removed since.
            _employees = Globals.DBMgr.GetAllEmployees
            lvEmployees.Items.Clear()
            For Each record As EmployeeRecord In _employees
                Dim lviText() As String = New String(2) {}
                lviText(0) = record.EmployeeId
                lviText(1) = record.LastName.Trim & ", " & record.FirstName.Trim
                ' EmployeeSecurity must be 0 to 2; any other value throws, which is caught below,
                ' leaving only the rows added before it.
                lviText(2) = _securityLevels(record.EmployeeSecurity)
                item = New ListViewItem(lviText)
                ' Tag holds the record itself, so selection and removal read it back without
                ' another lookup.
                item.Tag = record
                lvEmployees.Items.Add(item)
            Next
        Catch ex As Exception
            Logger.AppLogger.LogMsg(LogLevel.Error, "SetupListView() : ", ex.ToString)
        End Try
    End Sub

    Private Sub lvEmployees_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvEmployees.SelectedIndexChanged
        Try
            ' Clearing the selection also raises this event with no items; returning leaves the
            ' fields and mode unchanged.
            If Me.lvEmployees.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            Dim lvi As ListViewItem = Me.lvEmployees.SelectedItems(0)
            _selectedEmployee = lvi.Tag
            Me.txtEmployeeID.Text = _selectedEmployee.EmployeeId.Trim
            Me.txtFirstName.Text = _selectedEmployee.FirstName.Trim
            Me.txtLastName.Text = _selectedEmployee.LastName.Trim
            Me.cboSecurityLevel.SelectedIndex = _selectedEmployee.EmployeeSecurity

            ' The ID stays locked in Update mode because it identifies the record being changed.
            Me.txtEmployeeID.Enabled = False
            Me.txtFirstName.Enabled = True
            Me.txtLastName.Enabled = True
            Me.cboSecurityLevel.Enabled = True
            _lastEditAction = EditAction.Update
        Catch ex As Exception
            Logger.AppLogger.LogMsg(LogLevel.Error, "lvEmployees_SelectedIndexChanged() : ", ex.ToString)
        End Try
    End Sub

    Private Sub btnAddNew_Click(sender As Object, e As EventArgs) Handles btnAddNew.Click
        Try
            Me.lvEmployees.SelectedItems.Clear()
            ClearEmployeeFields()
            txtEmployeeID.Enabled = True
            txtFirstName.Enabled = True
            txtLastName.Enabled = True
            cboSecurityLevel.Enabled = True
            _lastEditAction = EditAction.Insert
            txtEmployeeID.Focus()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(LogLevel.Error, "btnAddNew_Click() : ", ex.ToString)
        End Try
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Try
            If _lastEditAction = EditAction._Error Then
                ' Restore from error state and check the fields again.
                _lastEditAction = _preErrorAction
                ' ValidateChildren reruns the Validating handlers; a field that is still invalid
                ' sets _Error again, so the Select below exits without saving. For example, a
                ' blank last name in Update mode sets _preErrorAction back to Update and the mode
                ' to _Error.
                Me.ValidateChildren()
            End If
            Select Case _lastEditAction
                ' In the error state nothing is saved and the fields are kept for correction.
                Case EditAction._Error
                    Exit Sub
                ' Changes the cached record in place, then writes it; clearing the selection ends
                ' the edit.
                Case EditAction.Update
                    _selectedEmployee.FirstName = Me.txtFirstName.Text.Trim
                    _selectedEmployee.LastName = Me.txtLastName.Text.Trim
                    _selectedEmployee.EmployeeSecurity = Me.cboSecurityLevel.SelectedIndex
                    Globals.DBMgr.UpdateEmployee(_selectedEmployee)
                    Me.lvEmployees.SelectedItems.Clear()
                    Exit Select
                Case EditAction.Insert
                    ' Builds a new record from the trimmed field values.
                    _selectedEmployee = New EmployeeRecord(Me.txtEmployeeID.Text.Trim,
                                                           Me.txtLastName.Text.Trim,
                                                           Me.txtFirstName.Text.Trim,
                                                           Me.txtEmployeeID.Text.Trim,
                                                           Me.cboSecurityLevel.SelectedIndex)
                    Globals.DBMgr.InsertEmployee(_selectedEmployee)
                    Me.btnAddNew.Focus()
                    Exit Select
            End Select
            ' After either save the list is reloaded to show the database state, the mode returns
            ' to None and the fields are emptied; a throw from the database skips these steps,
            ' keeping the entered values while the user is told.
            Me.txtEmployeeID.Enabled = False
            SetupListView()
            _lastEditAction = EditAction.None
            ClearEmployeeFields()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(LogLevel.Error, "btnUpdate_Click() : ", ex.ToString)
            MsgBox("The employee record could not be saved.", MsgBoxStyle.Critical, "Save Error")
        End Try
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        Try
            ' Drops the cached list before the form closes.
            _employees = Nothing
            Me.Close()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(LogLevel.Error, "btnDone_Click() : ", ex.ToString)
        End Try
    End Sub

    Private Sub txtLastName_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtLastName.Validating
        Try
            If (Me.txtLastName.Text.Trim = "") Then
                ' Keeps the mode seen before the first error, so repeated failures don't overwrite
                ' _preErrorAction with _Error.
                If _lastEditAction <> EditAction._Error Then
                    _preErrorAction = _lastEditAction
                End If
                _lastEditAction = EditAction._Error
                MsgBox("Employee last name is required.", MsgBoxStyle.Critical, "Data Entry Error")
                ' Focus returns to the field so the user can correct it.
                Me.txtLastName.Focus()
                Me.txtLastName.SelectAll()
            End If
        Catch ex As Exception
            Logger.AppLogger.LogMsg(LogLevel.Error, "txtLastName_Validating() : ", ex.ToString)
        End Try
    End Sub

    Private Sub txtEmployeeID_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtEmployeeID.Validating
        Try
            If (Me.txtEmployeeID.Text.Trim = "") Then
                If _lastEditAction <> EditAction._Error Then
                    _preErrorAction = _lastEditAction
                End If
                _lastEditAction = EditAction._Error
                MsgBox("Employee ID is required.", MsgBoxStyle.Critical, "Data Entry Error")
                Me.txtEmployeeID.Focus()
                Me.txtEmployeeID.SelectAll()
            End If
            ' Runs only for new records, and is skipped when the empty-ID check above has just set
            ' _Error. IDs are compared after trimming, so typing " 42 " is rejected when a record
            ' has ID "42".
            If Me._lastEditAction = EditAction.Insert Then
                For Each record As EmployeeRecord In _employees
                    If (record.EmployeeId.Trim = Me.txtEmployeeID.Text.Trim) Then
                        If _lastEditAction <> EditAction._Error Then
                            _preErrorAction = _lastEditAction
                        End If
                        _lastEditAction = EditAction._Error
                        MsgBox("A record for /" & record.FullName & "/ already exists." & vbCrLf & vbCrLf &
                               "Please choose a different ID.", MsgBoxStyle.Critical, "Data Entry Error")
                        Me.txtEmployeeID.Focus()
                        Me.txtEmployeeID.SelectAll()
                    End If
                Next
            End If
        Catch ex As Exception
            Logger.AppLogger.LogMsg(LogLevel.Error, "txtEmployeeID_Validating() : ", ex.ToString)
        End Try

    End Sub

    Private Sub llRemoveEmployee_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llRemoveEmployee.LinkClicked
        Dim emp As EmployeeRecord

        Try
            ' Acts only when exactly one row is selected, and removes the record only when the
            ' user answers Ok.
            If Me.lvEmployees.SelectedItems.Count = 1 Then
                emp = CType(Me.lvEmployees.SelectedItems(0).Tag, EmployeeRecord)
                If MsgBox("Removing employee //" & emp.EmployeeId & " - " & emp.FullName & "//" & vbCrLf & vbCrLf &
                          "Are you sure you want to continue?", MsgBoxStyle.OkCancel, "Confirm Removal") = MsgBoxResult.Ok Then
                    Globals.DBMgr.DeleteEmployeeById(emp.EmployeeId)
                    ClearEmployeeFields()
                    _lastEditAction = EditAction.None
                End If
            End If
            ' The list is reloaded even when the removal is cancelled or nothing was selected.
            SetupListView()
            Me.lvEmployees.SelectedItems.Clear()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(LogLevel.Error, "llRemoveEmployee_LinkClicked() : ", ex.ToString)
        End Try
    End Sub

    Private Sub ClearEmployeeFields()
        Try
            Me.txtEmployeeID.Text = ""
            Me.txtLastName.Text = ""
            Me.txtFirstName.Text = ""
            ' Resets the level to the first entry, index 0.
            Me.cboSecurityLevel.SelectedIndex = 0
        Catch ex As Exception
            Logger.AppLogger.LogMsg(LogLevel.Error, "ClearEmployeeFields() : ", ex.ToString)
        End Try
    End Sub

End Class
