' Lists the tools from the mark-items table and lets the user change their status and contaminated
' flag, set inspection, expiration and expected return dates, or delete a tool. PopulateList fills
' lvAssets with one row per MarkItemList, holding Description, TagId, ToolId and Status, and keeps
' the record in the row's Tag. Each edit handler reads the tool id from the row's Tag or from
' sub-item 2, calls Globals.DBMgr, and then rebuilds the list. Load must fill the list before
' SetIncomingTool runs, because that method searches the existing rows. DataError is shared
' between the expiration date check and the inspection-date save.
Imports RenleTro
Public Class frmMarkItemAs
    ''' <summary>
    ''' Created in Load after the list is filled; ColumnClick reads and changes its SortColumn and
    ''' Order, so it must exist before any header is clicked.
    ''' </summary>
    Dim lvwColumnSorter As ListViewColumnSorter
    ''' <summary>
    ''' The tool to preselect when the form opens, set by the New(TR) overload; when it is Nothing,
    ''' SetIncomingTool only focuses the list.
    ''' </summary>
    Public IncomingTool As ToolRecord
    ''' <summary>
    ''' Set True by dtpExpirationDAte_Validating when expiration is before inspection and cleared
    ''' when the check passes; btnSaveInspectionDate_Click refuses to save while it is True.
    ''' </summary>
    Dim DataError As Boolean = False
    ''' <summary>
    ''' Backing store for TagId, starting as an empty string.
    ''' </summary>
    Dim mstrTagId As String = ""

    Property TagId() As String
        Get
            Return mstrTagId
        End Get
        Set(ByVal value As String)
            mstrTagId = value
        End Set
    End Property

    Sub New(ByVal TR As ToolRecord)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        IncomingTool = TR
    End Sub
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub


    Private Sub frmMarkItemAs_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


    End Sub

    Private Sub frmMarkItemAs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The configured station type is upper-cased before the comparison, so GroupBox3
            ' appears only when that value matches FabricationAndTestStation.
            If (App.Configuration.StationType.ToUpper = StationTypeValues.FabricationAndTestStation) Then
                GroupBox3.Visible = True
            Else
                GroupBox3.Visible = False
            End If

            ' Rows must exist before SetIncomingTool searches lvAssets.Items for the incoming
            ' tool.
            PopulateList()

            lvwColumnSorter = New ListViewColumnSorter
            Me.lvAssets.ListViewItemSorter = lvwColumnSorter
            SetIncomingTool()

            tsslMessage.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears any selection, then selects only the first row whose ToolId column equals
    ''' IncomingTool.ToolId and scrolls to it. HideSelection is False so the highlight stays visible
    ''' when focus is elsewhere. Refresh and DoEvents repaint the list before the method returns; if
    ''' no row matches, nothing is selected.
    ''' </summary>
    Sub SetIncomingTool()
        Try

            lvAssets.SelectedItems.Clear()
            lvAssets.Focus()

            lvAssets.HideSelection = False

            If Me.IncomingTool Is Nothing Then
                lvAssets.Focus()
                Exit Sub
            End If

            Dim lvi As ListViewItem

            For Each lvi In lvAssets.Items
                'Find for a match on tool id
                If (lvi.SubItems(2).Text = Me.IncomingTool.ToolId) Then
                    lvi.Selected = True
                    lvAssets.EnsureVisible(lvi.Index)
                    lvAssets.Refresh()
                    My.Application.DoEvents()
                    Exit Sub
                End If
            Next

            lvAssets.Focus()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub lvAssets_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvAssets.ColumnClick
        ' Clicking the column already sorted flips its direction, while a new column always starts
        ' ascending. For example, column 1 clicked twice sorts ascending and then descending, and
        ' a click on column 3 next sorts column 3 ascending.
        If (e.Column = lvwColumnSorter.SortColumn) Then
            ' Reverse the current sort direction for this column.
            If (lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending) Then
                lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Descending
            Else
                lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        Me.lvAssets.Sort()
    End Sub

    ''' <summary>
    ''' Clears and rebuilds every row, which also drops the current selection. The sub-item order
    ''' Description, TagId, ToolId, Status is why the other handlers read SubItems(2) as the tool
    ''' id.
    ''' </summary>
    Private Sub PopulateList()
        Try
            Dim li As ListViewItem

            lvAssets.Items.Clear()

            Logger.AppLogger.LogMsg(Logger.LogLevel.Debug, "in {0}.PopulateList()", Me.Text)

            Dim lTools As List(Of MarkItemList) = Globals.DBMgr.GetMarkItemTools("0")

            Logger.AppLogger.LogMsg(Logger.LogLevel.Debug, "in {0}.PopulateList() --> found {1} in markItemsLog table", Me.Text, lTools.Count.ToString)


            If (Not lTools Is Nothing) Then
                For Each TR As MarkItemList In lTools


                    li = New ListViewItem(New String() {TR.Description, TR.TagId, TR.ToolId, TR.Status})
                    ' The Tag keeps the MarkItemList so the handlers can look up the full
                    ' ToolRecord by its ToolId.
                    li.Tag = TR
                    lvAssets.Items.Add(li)
                Next
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The new status comes from the first checked radio button in the order shown. If none is
    ''' checked, t keeps the enum's default value. After confirmation, each selected tool gets that
    ''' status and the contaminated checkbox value.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim t As ToolRecord.ToolStatusEnum
        Dim newStatus As String

        Dim badToolList As String = ""
        Dim tr As ToolRecord = Nothing
        Dim mirin As MarkItemList = Nothing

        Dim msg As String = ""

        Try
            'Determine which status we are changing the tool(s) to
            If rbCheckedIn.Checked Then
                t = ToolRecord.ToolStatusEnum.CheckedIn
            ElseIf rbCheckedOut.Checked Then
                t = ToolRecord.ToolStatusEnum.CheckedOut
            ElseIf rbConsumed.Checked Then
                t = ToolRecord.ToolStatusEnum.Consumed
            ElseIf rbInstalled.Checked Then
                t = ToolRecord.ToolStatusEnum.Installed
            ElseIf rbLongTermStorage.Checked Then
                t = ToolRecord.ToolStatusEnum.LongTermStorage
            ElseIf rbLost.Checked Then
                t = ToolRecord.ToolStatusEnum.Lost
            End If

            If Not lvAssets.SelectedItems Is Nothing Then
                newStatus = "Tools to change: " & lvAssets.SelectedItems.Count.ToString & ControlChars.NewLine & ", to status: " & t.ToString & ControlChars.NewLine & "Okay to proceed?"

                Dim myRes As MsgBoxResult

                myRes = MsgBox(newStatus, MsgBoxStyle.YesNoCancel, "Mark Item(s) As")
                ' No and Cancel both abandon the change without touching any tool.
                If myRes <> MsgBoxResult.Yes Then
                    Exit Sub
                End If

                Dim li As ListViewItem

                Dim badTRList As New List(Of ToolRecord)

                For Each li In lvAssets.SelectedItems
                    mirin = CType(li.Tag, MarkItemList)

                    If Not mirin Is Nothing Then
                        tr = Globals.DBMgr.LookupToolByToolID(mirin.ToolId)
                    End If

                    If Not tr Is Nothing Then
                        tr.ToolStatus = t
                        tr.Contaminated = chkContaminated.Checked
                        ' A failed update does not stop the loop; the tool is collected and
                        ' reported with the others after all rows are processed.
                        If Not Globals.DBMgr.UpdateTool(tr) Then
                            ' Each failure adds one line in the form Description(ToolId), so two
                            ' failed tools give two lines in the final message.
                            badToolList = badToolList & tr.Description & "(" & tr.ToolId & ")" & ControlChars.NewLine
                        End If
                    End If
                Next

                If badToolList <> "" Then
                    MsgBox("The following tools are already marked as CHECKED OUT, INSTALLED, CONSUMED, or LOST!" & badToolList)
                End If

                ' Reloads once after all updates so the Status column shows the saved values.
                PopulateList()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the expiration one year after the inspection date, keeping the same month and day. An
    ''' inspection date at or before the fixed floor date in the code sets expiration to that same
    ''' floor date.
    ''' </summary>
    Private Sub dtpInspectionDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpInspectionDate.Validating
        If dtpInspectionDate.Value > #1/1/1900# Then
            dtpExpirationDAte.Value = dtpInspectionDate.Value.AddYears(1)
        Else
            dtpExpirationDAte.Value = #1/1/1900#
        End If
    End Sub

    Private Sub btnSaveInspectionDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveInspectionDate.Click
        Dim msg As String = ""

        Dim tr As ToolRecord = Nothing

        Try

            ' Checked first, so a failed expiration validation blocks the save even when rows are
            ' selected.
            If DataError Then
                MsgBox("Exiration should be always after inspection. Detected bad data!", MsgBoxStyle.Critical, "Date Error")
                Me.dtpExpirationDAte.Focus()
                Exit Sub
            End If

            'Are we going to set inspection date on one tool or many tools?
            If Not lvAssets.SelectedItems Is Nothing Then
                ' The row count picks the confirmation text: more than one names the count,
                ' exactly one uses the singular text, and zero shows a prompt and exits.
                If lvAssets.SelectedItems.Count > 1 Then
                    msg = "Are you sure that you want to changed these dates for " & lvAssets.SelectedItems.Count.ToString & " tools?"
                ElseIf lvAssets.SelectedItems.Count = 1 Then
                    msg = "Are you sure that you want to changed the dates for this tool?"
                Else
                    If lvAssets.SelectedItems.Count = 0 Then
                        MsgBox("You must select 1 or more tools from the list of tools to set inspection and expiration dates for.", MsgBoxStyle.OkOnly)
                    End If
                    Exit Sub
                End If
            Else
                MsgBox("You must select 1 or more tools from the list of tools to set inspection and expiration dates for.", MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            Dim result As MsgBoxResult
            result = MsgBox(msg, MsgBoxStyle.YesNo, "Continue?")

            If result <> MsgBoxResult.Yes Then
                Exit Sub
            End If

            Dim li As ListViewItem

            For Each li In lvAssets.SelectedItems
                ' The tool id comes from column 2 of each selected row. A database failure only
                ' sets the status strip text and the remaining rows are still processed.
                If Not Globals.DBMgr.SetCalDates(li.SubItems(2).Text, dtpInspectionDate.Value, dtpExpirationDAte.Value) Then
                    tsslMessage.Text = "*ERROR* Database error setting dates."
                End If

                PopulateList()
            Next


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same confirm-then-loop pattern as the inspection-date save, but writes only
    ''' dtpReturnDate and reloads the list once after the loop.
    ''' </summary>
    Private Sub btnSaveReturnDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveReturnDate.Click
        Dim msg As String = ""

        Dim tr As ToolRecord = Nothing

        Try
            'Are we going to set expected return date on one tool or many tools?
            If Not lvAssets.SelectedItems Is Nothing Then
                If lvAssets.SelectedItems.Count > 1 Then
                    msg = "Are you sure that you want to changed the dates for these " & lvAssets.SelectedItems.Count.ToString & " tools?"
                ElseIf lvAssets.SelectedItems.Count = 1 Then
                    msg = "Are you sure that you want to changed the date for this tool?"
                End If
            Else
                MsgBox("You must select 1 or more tools from the list of tools to set inspection and expiration dates for.", MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            Dim result As MsgBoxResult
            result = MsgBox(msg, MsgBoxStyle.YesNo, "Continue?")

            If result <> MsgBoxResult.Yes Then
                Exit Sub
            End If

            Dim li As ListViewItem

            For Each li In Me.lvAssets.SelectedItems
                ' A failure shows in the status strip and does not stop the other selected tools
                ' from being updated.
                If Not Globals.DBMgr.SetExpectedReturnDate(li.SubItems(2).Text, dtpReturnDate.Value) Then
                    tsslMessage.Text = "*ERROR* Database error setting dates."
                End If
            Next

            PopulateList()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the first selected tool's stored values into the radio buttons, checkbox and date
    ''' pickers, so that a save starts from the current data. With several rows selected, only
    ''' SelectedItems(0) is shown.
    ''' </summary>
    Private Sub lvAssets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvAssets.SelectedIndexChanged
        Try
            Dim tr As ToolRecord = Nothing

            If lvAssets.SelectedItems Is Nothing Then
                Exit Sub
            End If

            If lvAssets.SelectedItems.Count = 0 Then
                Exit Sub
            End If

            Dim mirin As MarkItemList = CType(lvAssets.SelectedItems(0).Tag, MarkItemList)

            ' Looks up the tool again by its id rather than using the Tag record, because the
            ' form's controls need fields that the list row does not hold, such as the dates and
            ' the contaminated flag.
            tr = Globals.DBMgr.LookupToolByToolID(mirin.ToolId)

            If Not tr Is Nothing Then

                Select Case tr.ToolStatus
                    Case ToolRecord.ToolStatusEnum.CheckedIn
                        rbCheckedIn.Checked = True
                    Case ToolRecord.ToolStatusEnum.CheckedOut
                        rbCheckedOut.Checked = True
                    Case ToolRecord.ToolStatusEnum.Consumed
                        rbConsumed.Checked = True
                    Case ToolRecord.ToolStatusEnum.Installed
                        rbInstalled.Checked = True
                    Case ToolRecord.ToolStatusEnum.LongTermStorage
                        rbLongTermStorage.Checked = True
                    Case ToolRecord.ToolStatusEnum.Lost
                        rbLost.Checked = True
                End Select

                chkContaminated.Checked = tr.Contaminated

                dtpInspectionDate.Value = tr.LastCalDate
                dtpExpirationDAte.Value = tr.CalDueDate

                ' A return date above Date.MinValue counts as set; otherwise the picker defaults
                ' to one day from now.
                If tr.ExpectedReturnDate > Date.MinValue Then
                    dtpReturnDate.Value = tr.ExpectedReturnDate
                Else
                    dtpReturnDate.Value = Now.AddDays(1)
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only an expiration strictly earlier than the inspection date fails, so equal dates pass.
    ''' Setting e.Cancel keeps focus in the expiration picker until the dates are valid.
    ''' </summary>
    Private Sub dtpExpirationDAte_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpExpirationDAte.Validating
        Try

            If Me.dtpExpirationDAte.Value < Me.dtpInspectionDate.Value Then
                MsgBox("Exiration should be always after inspection. Detected bad data!", MsgBoxStyle.Critical, "Date Error")
                Me.dtpExpirationDAte.Focus()
                DataError = True
                e.Cancel = True
                Exit Sub
            End If

            DataError = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btnStartRFID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartRFID.Click
        ' This handler does nothing except clear the selection.
        lvAssets.SelectedItems.Clear()
    End Sub


    Private Sub btnScanBarCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanBarCode.Click
        ' Like the RFID button, this handler does nothing except clear the selection.
        lvAssets.SelectedItems.Clear()
    End Sub


    Private Sub frmMarkItemAs_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        lvAssets.Focus()
    End Sub

    ''' <summary>
    ''' Deletes only when exactly one row is selected. Each attached photo file is removed from disk
    ''' if it exists, and its database record is then removed by file name alone. A failed photo
    ''' delete shows a message but the loop continues. The tag is then decommissioned by ToolId, and
    ''' the list is reloaded in every branch.
    ''' </summary>
    Private Sub DeleteToolToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolToolStripMenuItem.Click
        Try
            Dim tr As ToolRecord = Nothing

            If lvAssets.SelectedItems.Count = 1 Then

                Dim mirin As MarkItemList = CType(lvAssets.SelectedItems(0).Tag, MarkItemList)

                If Not mirin Is Nothing Then
                    tr = Globals.DBMgr.LookupToolByToolID(mirin.ToolId)
                End If

                If Not tr Is Nothing Then

                    If MsgBox("Are you sure that you want to delete: " & tr.Description & "?", MsgBoxStyle.YesNoCancel, "Delete Tool") = MsgBoxResult.Yes Then

                        'Delete any attached pictures
                        If tr.PhotoFilePaths.Count > 0 Then
                            For Each ph As String In tr.PhotoFilePaths
                                Dim lfi As New IO.FileInfo(ph)

                                If lfi.Exists Then
                                    lfi.Delete()
                                End If

                                Dim fn As String = System.IO.Path.GetFileName(ph)
                                If Not Globals.DBMgr.DeletePhoto(fn) Then
                                    MsgBox(String.Format("Could not delete photo from DB for pic: {0}!", fn), MsgBoxStyle.Critical, "Delete Error")
                                End If
                            Next
                        End If

                        If Globals.DBMgr.DecommissionTagByToolID(tr.ToolId) Then
                            MsgBox("Done!")

                        Else
                            MsgBox("ERROR! Cannot delete tool!")
                        End If
                    End If
                End If
            ElseIf lvAssets.SelectedItems.Count > 1 Then
                MsgBox("Select only one tool in order to delete it!", MsgBoxStyle.OkOnly, "Select Tool")
            Else
                MsgBox("You need to select one tool in order to delete it!", MsgBoxStyle.OkOnly, "Select Tool")
            End If
            PopulateList()
        Catch ex As Exception
            ' Exceptions here are written to the log rather than shown to the user.
            Logger.AppLogger.LogMsgUncond(Logger.LogLevel.Error, "Error:{0}", ex.ToString)
        End Try

    End Sub
End Class
