' Fills and refreshes the main form's item lists from the database, and handles the clock timer,
' tab changes, quantity prompts and the search button. Changing tab stores the tab caption as the
' current work group and calls LoadListViewForTabPage. That method picks a query by station type
' and tab name, turns each ToolRecord into a row through GetListViewItem, and docks the shared
' template list view into the selected tab. AddToolToCheckInOutList uses the same row builder for
' the check-in/out list, which BtnGo then searches by description. Shared state lives in Globals
' (connection, zone, work group, app state) and in mListView.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.ServiceModel
Imports System.Text.RegularExpressions
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraReports.UI
Imports RenvoTix.ReportData
Imports RenleTro
Imports RenleTro.Logger
Imports GardeNix
Imports ServiceReference1

Partial Public Class frmMain
    Inherits Form

#Region "Member Variables"


    ''' <summary>
    ''' The list view shown on the selected tab. Each load points it at the same lvTemplate control,
    ''' and adding a control to a new tab's Controls moves it there, so only one tab hosts it at a
    ''' time.
    ''' </summary>
    Private mListView As ListView
#End Region

#Region "Main Form Events な"

#Region "Checked In Timer Tick な"
    ''' <summary>
    ''' The minute value at or after which the next database status check runs. It starts at 0, so
    ''' the first tick always checks.
    ''' </summary>
    Private intTmrCount As Integer

    ''' <summary>
    ''' Updates the date and time labels on every tick, but refreshes the database status label only
    ''' about every two minutes.
    ''' </summary>
    Private Sub TmrCheckInOut_Tick()

        Try

            Dim dtNow = DateTime.Now
            lblDate.Text = dtNow.ToString("ddd MM/dd/yyyy")
            lblTime.Text = dtNow.ToString("hh:mm:ss")

            ' Example: with intTmrCount 17, at minute 15 neither test holds (17-15 is not over 2),
            ' so the check is skipped. At minute 18 it runs and the count becomes 20. After the
            ' hour wraps, a count of 61 at minute 0 gives 61-0 > 2, which forces a check.
            If intTmrCount < dtNow.Minute OrElse intTmrCount - dtNow.Minute > 2 Then 'check every few minutes
                intTmrCount = dtNow.Minute + 2

                'check connection to Database
                If Globals.DBMgr IsNot Nothing AndAlso Globals.DBMgr.IsConnected Then
                    tsslDBStatus.Text = "Connected"
                    tsslDBStatus.BackColor = Color.LimeGreen
                Else
                    tsslDBStatus.Text = "Disconnected"
                    tsslDBStatus.BackColor = Color.Red
                End If

            End If


        Catch ex As Exception
            ' Failures are only logged, so the status label keeps its last value.
            AppLogger.LogMsg(LogLevel.Error, "Error in TmrCheckInOut_Tick. Services may not be available to the Checked In Clock. Error is: ", ex.ToString)
        End Try


    End Sub
#End Region



#Region "Tab Page Change is Selected fires Load of items for the current tab page (item type) な"
    ''' <summary>
    ''' The tab caption is both the work group name and the key LoadListViewForTabPage uses to
    ''' choose its query.
    ''' </summary>
    Private Sub TCMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tcMain.SelectedIndexChanged

        Try
            ' This reads as (SelectedTab Is Nothing) = False, i.e. a not-Nothing test. SelectedTab
            ' is Nothing when the control has no pages.
            If tcMain.SelectedTab Is Nothing = False Then
                Globals.CurrentWorkGroup = tcMain.SelectedTab.Text
                LoadListViewForTabPage(tcMain.SelectedTab.Text)
            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Error in TCMain_SelectedIndexChanged. Check Connection Services. Error is: ", ex.ToString)
            MsgBox(Utilities.getFullErrorMessage(ex))
        End Try

    End Sub
#End Region

    'A couple nice Validation methods. Uses syntax that is seen highly in livecode.

#Region "Validation of Input Box な"
    ''' <summary>
    ''' Prompts repeatedly until a whole number from 1 to iqty is entered, then returns it. Cancel,
    ''' an empty entry or any exception returns -99 instead.
    ''' </summary>
    Private Function getInputBoxNumericValue(ByVal iqty As Integer) As Integer

        Try


            Dim bcont As Boolean = False
            Dim iVal As Integer = 0

            Do Until bcont
                Dim val As String = InputBox("Maximum Quantity for this Item is: " & iqty.ToString & ". Please enter the number of items to check out, or press Cancel to stop.", "Please Enter Number of Times to Check Out", "")

                ' Cancel and an empty entry both clear LastTagID and return -99, which callers
                ' must treat as stop. Zero fails the range test and the user is asked again.
                If val.Length = 0 Then

                    val = "Cancelled"
                    LastTagID = ""
                    Return -99
                ElseIf Not IsNumeric(val) Then
                    ' Text that is not numeric gets the range message and the loop prompts again.
                    MsgBox("You can only check out a whole positive Item Quantity that is less than or equal to the Max Quantity: " & iqty.ToString, MsgBoxStyle.Exclamation, "Check Quantity to Check Out")
                Else
                    Dim d As Double = CDbl(val)

                    ' Example with iqty 5: entering 6 or 0 is refused and the user is asked again.
                    ' If iqty is below 1, no entry passes and only Cancel ends the loop.
                    If (d > iqty) Or (d < 1) Then
                        MsgBox("You can only check out a whole positive Item Quantity that is less than or equal to the Max Quantity: " & iqty.ToString, MsgBoxStyle.Exclamation, "Check Quantity to Check Out")
                        iVal = 0
                    Else
                        ' IEEERemainder against 1 is 0 only for whole numbers: 3 gives 0 and is
                        ' accepted, 2.5 gives 0.5 and is refused. CInt cannot overflow here
                        ' because d is already within 1 to iqty.
                        Dim q As Double = Math.IEEERemainder(d, 1)
                        If q = 0 Then
                            bcont = True
                            iVal = CInt(d)
                        Else
                            MsgBox("You must enter a value in whole numbers only.", MsgBoxStyle.Exclamation, "Check Quantity to Check Out")
                        End If
                    End If
                End If
            Loop
            Return iVal

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Error in Sub - getInputBoxNumericValue. Error is: ", ex.ToString)
            ' An exception gives the same -99 as a cancel, so callers handle both the same way.
            Return -99
        End Try
    End Function

#End Region
#End Region

#Region "Update View Page Tab Items List の"

    ''' <summary>
    ''' Rebuilds the selected tab's list. RENVOTIX stations show items checked in since the
    ''' configured begin date; other stations show every item in the zone, grouped by tab name.
    ''' </summary>
    Private Sub LoadListViewForTabPage(ByVal tabValue As String)

        Dim tempArrList As New ArrayList

        Try

            ' Without a manager the tab is left untouched. Toggling Enabled off and on restarts
            ' tmrLastID's interval.
            If Globals.DBMgr Is Nothing Then
                tmrLastID.Enabled = False
                tmrLastID.Enabled = True
                tsslMessage.Text = "DB Connection is Not Available. Please double check your connection and that this Zone is Pointing to the correct DB Server."
                ShowInfo("Database Connection Not Available", "Database Connection is Not Available. Services May Not be Available", ToolTipIcon.Error)
                Return
            End If

            ' The zone comes from the form label, and an empty label falls back to "MAIN" below.
            Globals.CurrentZone = lblZoneValue.Text

            Dim tabPgWkArea = tcMain.SelectedTab
            ' Clears the tab before mListView is re-added at the end, dropping whatever list it
            ' hosted.
            tabPgWkArea.Controls.Clear()

            mListView = lvTemplate
            mListView.Items.Clear()
            mListView.ContextMenuStrip = cmsMainRightClick
            ' lvClipBoard points at the same control, so it always refers to the displayed list.
            lvClipBoard = mListView

            If Globals.CurrentZone = "" Then Globals.CurrentZone = "MAIN"

            If Globals.StationType = Globals.StationTypeEnum.RENVOTIX Then


                If tabValue = "All WorkGroups" Then 'display all work items

                    ' The begin date is passed as a short-date string in the current culture's
                    ' format.
                    Dim tmpToolsList = Globals.DBMgr.GetItemsCheckedInByZone(App.Configuration.BeginDate.ToShortDateString, Globals.CurrentZone)

                    'add groups
                    For Each item In Globals.AllWorkGroups
                        ' One group is created per work group name. Rows are later attached to a
                        ' group by matching its header text.
                        mListView.Groups.Add(New ListViewGroup(item))
                    Next


                    For Each r As ToolRecord In tmpToolsList

                        ' Records from another zone are skipped, even though the query is by zone.
                        If r.CurrentZone = Globals.CurrentZone Then

                            If r.Quantity < 1 Then r.Quantity = 1 'force

                            Dim lvi = GetListViewItem(r)

                            For Each group As ListViewGroup In mListView.Groups

                                ' A row whose work group matches no header stays ungrouped.
                                If group.Header = r.CurrentWorkGroup Then
                                    lvi.Group = group
                                End If
                            Next

                            ' Rows are gathered in SortWrapper objects first so SortComparer can
                            ' order them before they are added. LastUser is never Nothing here,
                            ' because GetListViewItem puts a placeholder on the record when it is
                            ' missing.
                            tempArrList.Add(New SortWrapper(lvi, r.LastUser.Name))

                        End If
                    Next

                    'sort list
                    tempArrList.Sort(0, tempArrList.Count, New SortWrapper.SortComparer())

                    'add items for all work groups
                    For Each item As SortWrapper In tempArrList
                        mListView.Items.Add(item.LVitem)
                    Next

                Else
                    'set by current zone and work group , data is on sql view ignore current zone rules.
                    Dim ToolsList = Globals.DBMgr.GetItemsCheckedInByZoneAndWorkGroup(tabValue, Globals.CurrentZone, App.Configuration.BeginDate.ToShortDateString)

                    mListView.Groups.Clear() 'none needed if only one display.

                    ' A Nothing result leaves the list empty, but it is still docked and counted
                    ' below.
                    If ToolsList Is Nothing = False Then


                        For Each r As ToolRecord In ToolsList

                            If r.Quantity < 1 Then r.Quantity = 1 'force

                            Dim lvi = GetListViewItem(r)
                            lvi.Tag = r

                            tempArrList.Add(New SortWrapper(lvi, r.LastUser.Name))

                        Next


                        'sort list
                        tempArrList.Sort(0, tempArrList.Count, New SortWrapper.SortComparer())

                        For Each item As SortWrapper In tempArrList
                            mListView.Items.Add(item.LVitem)
                        Next
                    End If
                End If

                mListView.Dock = DockStyle.Fill
                mListView.Name = "lv" & tabValue
                tabPgWkArea.Controls.Add(mListView)

                tsslMessage.Text = mListView.Items.Count.ToString & " Item(s) waiting to be Checked Out Marked as Not Checked In in the Current Zone"

            Else


                ' In this path, zone and work group filtering are done here on the full zone list.
                Dim ToolsList = Globals.DBMgr.GetAllItemsForZone(Globals.CurrentZone)

                For Each r As ToolRecord In ToolsList

                    If r.Quantity < 1 Then r.Quantity = 1 'force

                    If r.CurrentZone = Globals.CurrentZone Then

                        ' Unlike the RENVOTIX branch, this tab-name test ignores case and also
                        ' accepts "Left Behind".
                        If tabValue.ToUpper = "ALL WORKGROUPS" Or tabValue.ToUpper = "LEFT BEHIND" Then 'display work items for show all workgroups not checked in by your group?

                            Dim lvi = GetListViewItem(r)

                            ' The status icon replaces the photo icon (3) that GetListViewItem may
                            ' have set. For example, a Lost item shows icon 6 whether or not it
                            ' has photos.
                            If r.ToolStatus = ToolRecord.ToolStatusEnum.CheckedIn Then
                                lvi.ImageIndex = 1
                            ElseIf r.ToolStatus = ToolRecord.ToolStatusEnum.CheckedOut Then
                                lvi.ImageIndex = 0
                            ElseIf r.ToolStatus = ToolRecord.ToolStatusEnum.LongTermStorage Then
                                lvi.ImageIndex = 5
                            ElseIf r.ToolStatus = ToolRecord.ToolStatusEnum.Lost Then
                                lvi.ImageIndex = 6
                            Else
                                lvi.ImageIndex = 7
                            End If

                            mListView.Items.Add(lvi)

                        Else

                            'set by wkgroup
                            If r.CurrentWorkGroup = tabValue Then
                                Dim lvi = GetListViewItem(r)
                                lvi.ImageIndex = 0
                                mListView.Items.Add(lvi)
                            End If

                        End If

                    End If

                Next

                mListView.Dock = DockStyle.Fill
                mListView.Name = "lv" & tabValue
                tabPgWkArea.Controls.Add(mListView)

                tsslMessage.Text = mListView.Items.Count.ToString & " Item(s) waiting to be Checked Out Marked as Not Checked In in the Current Zone"

            End If

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Error in LoadListViewForTabPage. Most likely Services are not Available or Connection to Database is Cut. Error is:", ex.ToString)
            MsgBox(Utilities.getFullErrorMessage(ex))
        End Try

    End Sub

    'This is a key method that loads items to the Listviews Main list view tab pages i.e. Boxes, Equipment, Chemicals etc..

    Private Function GetListViewItem(ByVal tool As ToolRecord) As ListViewItem

        ' Builds the nine display columns in this order: ID, description, quantity, inspected,
        ' lanyard, last-seen date, last user name, remarks, monitor name. BtnGo relies on the
        ' description being SubItems(1).
        Dim inspected, lanyard As String
        Dim lvi As ListViewItem = Nothing

        inspected = "-"
        lanyard = "-"

        Try
            If tool.Inspected Then
                inspected = "Yes"
            Else
                inspected = "No"
            End If

            If tool.Lanyard Then
                lanyard = "Yes"
            Else
                lanyard = "No"
            End If

            ' The placeholder user is stored on the record itself, so callers can read LastUser
            ' afterwards without a null check.
            If tool.LastUser Is Nothing Then
                tool.LastUser = New EmployeeRecord("0", "Unknown", "Unknown", "0", 0)
            End If

            Dim columns As String()

            If tool IsNot Nothing Then
                ' The monitor column is blank when no monitor is assigned.
                columns = New String() {tool.ToolId, tool.Description, tool.Quantity.ToString, inspected, lanyard, tool.LastSeenDateTime.ToShortDateString, tool.LastUser.FirstName & " " & tool.LastUser.LastName, tool.Remarks, If(tool.CurrentFENROZAMonitor Is Nothing, "", tool.CurrentFENROZAMonitor.Name)}
                lvi = New ListViewItem(columns)
            Else
                columns = New String() {"Unknown ID", "Unknown Description", tool.Quantity.ToString, inspected, lanyard, tool.LastSeenDateTime.ToShortDateString, tool.LastUser.FirstName & " " & tool.LastUser.LastName, tool.Remarks, tool.CurrentFENROZAMonitor.Name}
                lvi = New ListViewItem(columns)
            End If

            ' Icon 3 marks an item with at least one photo path. Callers may overwrite it with a
            ' status icon.
            If tool.PhotoFilePaths IsNot Nothing AndAlso tool.PhotoFilePaths.Count > 0 Then
                lvi.ImageIndex = 3
            End If

            lvi.Tag = tool
            Return lvi

        Catch ex As Exception
            ' On failure, the row built so far is returned, or a bare row holding the tool ID.
            AppLogger.LogMsgUncond(LogLevel.Error, "Error in GetListViewItem. Error is: " & ex.ToString)
            ' On failure whatever item was built so far is returned, or a bare item with the tool ID.
            If lvi IsNot Nothing Then
                Return lvi
            End If
            lvi = New ListViewItem("Unknown ID")
            If tool IsNot Nothing Then lvi.Text = Convert.ToString(tool.ToolId)
            lvi.Tag = tool
            Return lvi
        End Try

    End Function

    ''' <summary>
    ''' Adds one record as a row in lvCheckInOut with the given back colour, optionally selects it,
    ''' and returns its index. It returns 0 when an error occurs.
    ''' </summary>
    Private Function AddToolToCheckInOutList(ByVal tool As ToolRecord, ByVal itemColor As Color, Optional ByVal selectItem As Boolean = False) As Integer

        Dim isValid As Boolean
        Dim lvi As ListViewItem = Nothing

        isValid = True

        Try
            If tool IsNot Nothing Then

                If tool.Quantity < 1 Then tool.Quantity = 1 'force

                If tool Is Nothing Then isValid = False

                ' During check-in, the last-user name is replaced by the person checking in before
                ' the row is built, so the row shows who is returning the item.
                If Globals.CurrentUserCheckingInOut IsNot Nothing AndAlso Globals.CurrentState = Globals.AppState.CheckIn Then
                    If tool.LastUser Is Nothing Then tool.LastUser = New EmployeeRecord("0", "Unknown", "Unknown", "0", 0)
                    tool.LastUser.FirstName = Globals.CurrentUserCheckingInOut.FirstName
                    tool.LastUser.LastName = Globals.CurrentUserCheckingInOut.LastName
                End If

                lvi = GetListViewItem(tool)
            End If

            ' When tool is Nothing, lvi is still Nothing here, so the error path runs and shows a
            ' message box.
            lvi.BackColor = itemColor

            ' Tomato marks an invalid row, but only during check-in.
            If Globals.CurrentState = Globals.AppState.CheckIn AndAlso Not isValid Then
                lvi.BackColor = Color.Tomato
            End If

            lvi.Tag = tool
            lvCheckInOut.Items.Add(lvi)

            If selectItem Then
                lvi.Selected = True
            End If

            ' The index is read after Add, so it is the new row's position in lvCheckInOut.
            Return lvi.Index

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Error in AddToolToCheckInOutList. Error is: ", ex.ToString)
            MsgBox("Error adding the item to the list: " & ex.Message)
            Return 0
        End Try

    End Function

#End Region


#Region "Main Form Button Events に"
#Region "Check Out Tools Button"
    ''' <summary>
    ''' This button only turns on tag lookup; the checkout itself happens elsewhere.
    ''' </summary>
    Private Sub btnCheckOutTools_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCheckOutTools.Click
        EnableTagLookUp()
    End Sub

#End Region

#Region "GoBtn Search Item Button Event"
    ''' <summary>
    ''' Finds rows whose description (SubItems(1)) equals the search text exactly, comparing
    ''' case-sensitively. Each match clears the earlier selection and calls ClearFields, so when two
    ''' rows match only the later one stays selected.
    ''' </summary>
    Private Sub BtnGo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGo.Click

        Try
            If (String.IsNullOrWhiteSpace(txtSearchVal.Text) = False) Then
                If (lvCheckInOut.Items.Count > 0) Then
                    For Each item As ListViewItem In lvCheckInOut.Items


                        If item.SubItems(1).Text = txtSearchVal.Text Then

                            If (lvCheckInOut.SelectedItems.Count > 0) Then
                                lvCheckInOut.SelectedItems.Clear()
                                ClearFields()
                            End If

                            item.Selected = True
                            item.EnsureVisible()
                            ' The selection was just cleared or was empty, so SelectedItems(0) is
                            ' the matched row.
                            lvCheckInOut.SelectedItems(0).Focused = True

                            lvCheckInOut.Focus()
                        End If
                    Next

                End If

            Else
                'do nothing none.
            End If

        Catch ex As Exception
            ' Search errors are only logged; the user sees no message.
            AppLogger.LogMsg(LogLevel.Error, "Error in searching clause. Error is: ", ex.ToString)

        End Try

    End Sub

#End Region

#End Region


End Class
