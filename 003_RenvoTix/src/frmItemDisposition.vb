' Lets the user split an item's quantity across five dispositions (consumed, removed, installed,
' lost, unknown), each with a remark, and keeps the result in the shared
' Globals.DispositionActivityRecs list. Load fills the quantity boxes and remark boxes from that
' list, and Shown then clears HasChanges. Any later edit sets HasChanges, and leaving a quantity
' box recomputes the total against MaxQty. Save checks the remarks and the total, rebuilds the
' list from the form and flags frmMain as changed. MaxQty must be set before the form loads,
' because Load displays it and every total check compares against it.
Imports System.ComponentModel
Imports RenleTro.Logger

Public Class frmItemDisposition

#Region "Properties"
    ''' <summary>
    ''' Upper limit for the sum of all five disposition quantities.
    ''' </summary>
    Private _maxQty As Integer
    Public Property MaxQty As Integer
        Get
            Return _maxQty
        End Get
        Set(value As Integer)
            _maxQty = value
        End Set
    End Property

    ''' <summary>
    ''' Set by any quantity or remark change. It is cleared in Shown, after Load's own assignments
    ''' have raised those change events, and cleared again just before a successful save closes the
    ''' form.
    ''' </summary>
    Public HasChanges As Boolean = False

    ''' <summary>
    ''' Sum of the disposition quantities. Load adds to it without resetting it first, while
    ''' GetTotalQtyCount always starts it again from zero.
    ''' </summary>
    Private _totalinputQty As Integer
    Private _disposition As Integer
    ''' <summary>
    ''' Original Top of txtRemoved or txtUnknown, saved while that box is raised 60 pixels during
    ''' editing. Leave uses it to put the box back.
    ''' </summary>
    Private _holderPos As Integer

#End Region

#Region "Events"

    Private Sub btnSaveClose_Click(sender As Object, e As EventArgs) Handles btnSaveClose.Click
        Try
            ' Every remark check and the total check run before anything is written, so a refused
            ' save leaves Globals.DispositionActivityRecs as it was.
            If nudRemoved.Value > 0 AndAlso txtRemoved.Text.Trim = "" Then
                MsgBox("Please specify the current location (remarks) for 'removed item'.", vbExclamation, "Removed Item")
                Exit Sub
            End If
            If nudLost.Value > 0 AndAlso txtLost.Text.Trim = "" Then
                MsgBox("Please provide the case number or reason (remarks) for the 'lost item'.", vbExclamation, "Removed Item")
                Exit Sub
            End If
            If nudUnknown.Value > 0 AndAlso txtUnknown.Text.Trim = "" Then
                MsgBox("Please provide the case number or reason (remarks) for the 'unknown disposition'.", vbExclamation, "Removed Item")
                Exit Sub
            End If
            ' GetTotalQtyCount shows its own error message, so the Exit Sub below is silent. For
            ' example, with MaxQty 10, consumed 6 and lost 5, the total is 11, the message appears
            ' and nothing is saved.
            GetTotalQtyCount()
            If _totalinputQty > MaxQty Then Exit Sub
            ' The held records are rewritten from the form, so a quantity set to zero clears its
            ' disposition.
            Globals.DispositionActivityRecs.Clear()
            'save to main
            If nudConsumed.Value > 0 Then
                UpdateDispositionData(ToolRecord.ToolStatusEnum.Consumed, CInt(nudConsumed.Value), txtConsumed.Text.Trim)
            End If
            If nudRemoved.Value > 0 Then
                UpdateDispositionData(ToolRecord.ToolStatusEnum.Removed, CInt(nudRemoved.Value), txtRemoved.Text.Trim)
            End If
            If nudInstalled.Value > 0 Then
                UpdateDispositionData(ToolRecord.ToolStatusEnum.Installed, CInt(nudInstalled.Value), txtInstalled.Text.Trim)
            End If
            If nudLost.Value > 0 Then
                UpdateDispositionData(ToolRecord.ToolStatusEnum.Lost, CInt(nudLost.Value), txtLost.Text.Trim)
            End If
            If nudUnknown.Value > 0 Then
                UpdateDispositionData(ToolRecord.ToolStatusEnum.Unknown, CInt(nudUnknown.Value), txtUnknown.Text.Trim)
            End If
            ' Only this form's own edits mark the main screen changed; changes it already has stay.
            If HasChanges Then frmMain.HasChanges = True
            ' Cleared before Close so FormClosing does not ask about unsaved data.
            HasChanges = False
            Me.Close()

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERROR, "btnSaveClose_Click error: {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Updates the first record whose Disposition matches, or adds a new record if none matches.
    ''' Save clears the list first, so on that path it always adds. Errors are only logged, so save
    ''' still closes the form after a failed write.
    ''' </summary>
    Private Sub UpdateDispositionData(disposition As Integer, qty As Integer, remarks As String)
        Dim itfound As Boolean = False
        Try

            For Each activityrec In Globals.DispositionActivityRecs
                If activityrec.Disposition = disposition Then
                    itfound = True
                    'update row to main
                    activityrec.Quantity = qty
                    activityrec.Remarks = remarks
                    Exit For
                End If
            Next
            If Not itfound Then
                InsertDispositionData(disposition, qty, remarks)
            End If


        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERROR, "UpdateDispositionData error: {0}", ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a new ActivityRecord from the three values and appends it to the shared list.
    ''' </summary>
    Private Sub InsertDispositionData(disposition As Integer, qty As Integer, remarks As String)
        Dim activityrec As ActivityRecord
        Try
            activityrec = New ActivityRecord
            activityrec.Disposition = disposition
            activityrec.Quantity = qty
            activityrec.Remarks = remarks
            Globals.DispositionActivityRecs.Add(activityrec)

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERROR, "InsertDispositionData error: {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs for every close: Cancel, the window's close box, and the Close in save. On that last
    ''' path HasChanges is already False, so no prompt appears.
    ''' </summary>
    Private Sub frmItemDisposition_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If HasChanges Then
                Dim res = MsgBox("Changes have been made to the item disposition. Are you sure you want to cancel?", vbYesNo, "Unsaved data")
                ' Choosing Yes discards this form's edits; the main screen's change flag stays as it was.
                If res = vbNo Then
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERROR, "frmItemDisposition_FormClosing error: {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' If a disposition appears twice in the list, the later record's values stay in the boxes, but
    ''' both quantities count toward the total. A quantity outside a box's Minimum/Maximum makes the
    ''' assignment throw, and the catch stops filling the remaining records.
    ''' </summary>
    Private Sub frmItemDisposition_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim activityrec As ActivityRecord

        Try
            'show current max qty
            lblMaxQty.Text = MaxQty.ToString & " qty."

            'show current values in the disposition integrity off
            If Globals.DispositionActivityRecs.Count > 0 Then
                For Each activityrec In Globals.DispositionActivityRecs
                    Select Case activityrec.Disposition
                        Case ToolRecord.ToolStatusEnum.Consumed
                            nudConsumed.Value = activityrec.Quantity
                            txtConsumed.Text = activityrec.Remarks
                        Case ToolRecord.ToolStatusEnum.Removed
                            nudRemoved.Value = activityrec.Quantity
                            txtRemoved.Text = activityrec.Remarks
                        Case ToolRecord.ToolStatusEnum.Installed
                            nudInstalled.Value = activityrec.Quantity
                            txtInstalled.Text = activityrec.Remarks
                        Case ToolRecord.ToolStatusEnum.Lost
                            nudLost.Value = activityrec.Quantity
                            txtLost.Text = activityrec.Remarks
                        Case ToolRecord.ToolStatusEnum.Unknown
                            nudUnknown.Value = activityrec.Quantity
                            txtUnknown.Text = activityrec.Remarks
                    End Select
                    ' The running total and its label are refreshed after each record, so the
                    ' label ends up showing the full sum.
                    _totalinputQty = _totalinputQty + activityrec.Quantity
                    lblTotQtyValue.Text = _totalinputQty.ToString
                Next
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERROR, "frmItemDisposition_Load error: {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Load's assignments raise ValueChanged and TextChanged, which set HasChanges. Resetting it
    ''' here means simply opening the form does not count as an unsaved edit.
    ''' </summary>
    Private Sub frmItemDisposition_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        nudConsumed.Focus()
        HasChanges = False
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sums every control directly on the form whose name begins with "nud". Controls inside a
    ''' container are not in Me.Controls, so they would not be counted. A "nud" control that is not
    ''' a NumericUpDown throws on the cast, and the error is only logged.
    ''' </summary>
    Private Sub GetTotalQtyCount()

        Dim ctl As Control
        Dim nud As NumericUpDown
        Try
            _totalinputQty = 0
            For Each ctl In Me.Controls
                If ctl.Name.StartsWith("nud") Then
                    'capture the sum of qty
                    nud = CType(ctl, NumericUpDown)
                    _totalinputQty = CInt(_totalinputQty + nud.Value)
                End If
            Next
            'if the qty in disposition is greater than the qty receive - error
            If _totalinputQty > MaxQty Then
                MsgBox("Error: The total qty received [" & _totalinputQty.ToString & "] must be equal to or less than max qty [" & MaxQty.ToString & "]to dispose.", vbCritical, "Invalid qty entry")
            End If

            lblTotQtyValue.Text = _totalinputQty.ToString

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERROR, "GetTotalQtyCount error: {0}", ex.ToString)
        End Try
    End Sub

#Region "Disposition Remarks Enter/Leave Resize Methods"

    ''' <summary>
    ''' Grows the focused remark box to 80 pixels and hides every other "txt" control so the box has
    ''' room. This handler runs on both Click and Enter, so it can run several times for the same
    ''' box.
    ''' </summary>
    Private Sub DispositionRemarksEnter(sender As Object, e As EventArgs) _
        Handles txtConsumed.Click, txtConsumed.Enter, txtInstalled.Click, txtInstalled.Enter,
        txtLost.Click, txtLost.Enter, txtRemoved.Click, txtRemoved.Enter, txtUnknown.Click, txtUnknown.Enter

        Dim ctl As Control
        Dim ctldisp As TextBox = CType(sender, TextBox)
        Dim dispType As String = ctldisp.Name
        Try
            'resize active disposition remark textbox
            ctldisp.Height = 80
            ctldisp.ScrollToCaret()
            'hide all
            For Each ctl In Me.Controls
                If ctl.Name.StartsWith("txt") Then
                    If ctl.Name <> ctldisp.Name Then
                        ctl.Visible = False
                    Else
                        If ctldisp.Name = "txtRemoved" Or ctldisp.Name = "txtUnknown" Then
                            ' Guards against raising the box twice. For example, with Top 300 the
                            ' first call saves 300 and moves the box to 240. A later Click finds
                            ' 240 = 300 - 60 and leaves both values alone.
                            If ctldisp.Top <> _holderPos - 60 Then
                                _holderPos = ctldisp.Top
                                ctldisp.Top = _holderPos - 60
                            End If
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERROR, "DispositionRemarksEnter error: {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Undoes DispositionRemarksEnter: the box returns to 20 pixels high, any raised box goes back
    ''' to its saved Top, and all "txt" controls become visible again.
    ''' </summary>
    Private Sub DispositionRemarksLeave(sender As Object, e As EventArgs) _
        Handles txtConsumed.Leave, txtInstalled.Leave,
        txtLost.Leave, txtRemoved.Leave, txtUnknown.Leave
        Dim ctl As Control
        Dim txt As TextBox = CType(sender, TextBox)
        Dim dispType As String = txt.Name
        Try
            'resize inactive disposition remark textbox
            txt.Height = 20
            ' Only one remark box has focus at a time, so _holderPos holds the Top of whichever of
            ' these two boxes entered last.
            If txt.Name = "txtRemoved" Or txt.Name = "txtUnknown" Then
                txt.Top = _holderPos
            End If

            For Each ctl In Me.Controls
                If ctl.Name.StartsWith("txt") Then
                    ctl.Visible = True
                End If
            Next
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERROR, "DispositionRemarksLeave error: {0}", ex.ToString)
        End Try
    End Sub

#End Region

#Region "Txt changed / nud changed /validation total qty"

    ''' <summary>
    ''' Any remark edit counts as unsaved, including text set by Load. That case is cleared in
    ''' Shown.
    ''' </summary>
    Private Sub DispositionRemarksTextChanged(sender As Object, e As EventArgs) _
        Handles txtConsumed.TextChanged, txtInstalled.TextChanged,
        txtLost.TextChanged, txtRemoved.TextChanged, txtUnknown.TextChanged

        HasChanges = True
    End Sub

    ''' <summary>
    ''' Selects the whole displayed number so that typing replaces it rather than adding to it.
    ''' </summary>
    Private Sub QtyGotFocus(sender As Object, e As EventArgs) _
                                    Handles nudConsumed.GotFocus, nudLost.GotFocus,
                                    nudRemoved.GotFocus, nudInstalled.GotFocus, nudUnknown.GotFocus
        Dim nud As NumericUpDown = CType(sender, NumericUpDown)
        'Select all value in nudinbox
        nud.Select(0, nud.Value.ToString.Length)
    End Sub


    ''' <summary>
    ''' Recomputes and shows the total when a quantity box loses focus. e.Cancel is never set, so
    ''' focus moves on even when the total exceeds MaxQty, and save repeats the check.
    ''' </summary>
    Private Sub QtyValidating(sender As Object, e As CancelEventArgs) _
                                        Handles nudConsumed.Validating, nudInstalled.Validating,
                                        nudLost.Validating, nudRemoved.Validating, nudUnknown.Validating
        GetTotalQtyCount()
    End Sub

    ''' <summary>
    ''' Any quantity change, including one made by Load, marks the form as edited until Shown resets
    ''' the flag.
    ''' </summary>
    Private Sub QtyChanged(sender As Object, e As EventArgs) _
                                        Handles nudConsumed.ValueChanged, nudInstalled.ValueChanged,
                                        nudRemoved.ValueChanged, nudLost.ValueChanged, nudUnknown.ValueChanged
        HasChanges = True
    End Sub

#End Region

#End Region


End Class
