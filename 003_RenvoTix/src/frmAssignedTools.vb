''' <summary>
''' Shows employees and zones in two lists and, when either is selected, fills a third list with the
''' matching tool records pulled through DBMgr. Load fills the employee list, whose items carry
''' EmployeeRecord tags, and the zone list, whose items carry only text. Both selection handlers
''' clear lvTools before refilling it, so it always reflects whichever list was clicked last. Each
''' tool row keeps its ToolRecord in Tag so the hover handler can build a tooltip from it.
''' </summary>
Public Class frmAssignedTools

    Private mUsers As List(Of EmployeeRecord)
    ''' <summary>
    ''' Cached employee IDs, fetched from the database only on the first display and reused after
    ''' that.
    ''' </summary>
    Private mEmployeeIDs As List(Of String)

#Region "Private Method"
    Private Sub frmAssignedTools_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DisplayEmployeeRecords()
        DisplayZones()
    End Sub

    Private Sub DisplayEmployeeRecords()
        Dim lvi As ListViewItem = Nothing
        Dim sEmployeeId As String

        Try

            lvUsers.Items.Clear()

            '1. get the employee IDs
            If mEmployeeIDs Is Nothing Then
                mEmployeeIDs = DBMgr.GetAllEmployeeIDs
            End If

            '2. build the employee records
            mUsers = New List(Of EmployeeRecord)
            ' The record list is rebuilt on every call, even when the IDs come from the cache.
            For Each sEmployeeId In mEmployeeIDs
                mUsers.Add(New EmployeeRecord(sEmployeeId))
            Next

            '3. Populate and display the records
            For Each tpUser As EmployeeRecord In mUsers
                lvi = New ListViewItem(tpUser.ToString)
                ' The selection handler reads this Tag back as an EmployeeRecord, so every
                ' employee item needs one.
                lvi.Tag = tpUser
                lvUsers.Items.Add(lvi)
            Next


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub DisplayZones()
        Dim lvi As ListViewItem = Nothing
        Dim sZoneName As String

        Try

            lvZones.Items.Clear()

            '1. get the zones
            If AllZones Is Nothing Then
                ' AllZones is shared global state, filled here only while it is still Nothing, so
                ' later displays reuse the same zone list.
                Globals.DBMgr.GetZones(Globals.AllZones)
            End If

            '2. Display the records, do not assign a Tag
            For Each sZoneName In AllZones
                ' The zone handler reads the item Text as the zone name, so no Tag is needed.
                lvi = New ListViewItem(sZoneName)
                lvZones.Items.Add(lvi)
            Next


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region

#Region "Event Handlers"
    Private Sub lvEmployees_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvUsers.SelectedIndexChanged

        '1. get the selected record
        '2. extact the associated items by employee from the database
        '3. display the Description, CurrentZone and ToolStatus


        Dim selectedUser As EmployeeRecord = Nothing
        Dim tools As List(Of ToolRecord) = Nothing
        Dim lvi As ListViewItem = Nothing

        Try

            lvTools.Items.Clear()

            ' With no selection, for example while a click is changing the selection, the tool
            ' list is left empty.
            If lvUsers.SelectedItems IsNot Nothing AndAlso lvUsers.SelectedItems.Count > 0 Then
                selectedUser = CType(lvUsers.SelectedItems.Item(0).Tag, EmployeeRecord)

                ' A TOOLCRIB station lists the employee's checked-out items; any other station
                ' type lists checked-in items.
                If StationType = StationTypeEnum.TOOLCRIB Then
                    tools = DBMgr.GetItemsCheckedOutByEmployee(selectedUser.EmployeeId)
                Else
                    tools = DBMgr.GetItemsCheckedInByEmployee(selectedUser.EmployeeId)
                End If
                For Each row As ToolRecord In tools
                    ' The subitems fill the Description, CurrentZone and ToolStatus columns in
                    ' that order; the Tag holds the record for the hover tooltip.
                    lvi = New ListViewItem(New String() {row.Description, row.CurrentZone, row.ToolStatus.ToString})
                    lvi.Tag = row
                    lvTools.Items.Add(lvi)
                Next

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    


    Private Sub lvTools_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles lvTools.MouseHover
        Dim screenPoint As Point
        Dim clientPoint As Point
        Dim lvi As ListViewItem
        Dim sToolInfo As String = ""
        Dim tool As ToolRecord = Nothing

        Try

            'get the item associated with the tooltip location
            screenPoint = New Point(Cursor.Position.X, Cursor.Position.Y)
            ' Cursor.Position is in screen coordinates, so it is converted to list coordinates
            ' before the hit test.
            clientPoint = lvTools.PointToClient(screenPoint)
            lvi = lvTools.GetItemAt(clientPoint.X, clientPoint.Y)

            'get the tool
            tool = CType(lvi.Tag, ToolRecord)

            ' Any exception here, including none of the list's items being under the cursor, is
            ' swallowed by the empty Catch, so no tooltip appears.
            If tool IsNot Nothing Then
                sToolInfo = ("ToolId: " + tool.ToolId + ControlChars.NewLine)
                sToolInfo &= ("Cal Due Date: " + tool.CalDueDate.ToShortDateString + ControlChars.NewLine)
                sToolInfo &= ("Expected Return Date: " + tool.ExpectedReturnDate.ToShortDateString + ControlChars.NewLine)
                sToolInfo &= ("Serial Number: " + tool.SerialNumber + ControlChars.NewLine)
                sToolInfo &= ("Current Zone: " + tool.CurrentZone + ControlChars.NewLine)
            End If

            'Display the tooltip
            TT.Show(sToolInfo, lvTools)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub lvTools_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvTools.SelectedIndexChanged

    End Sub
    Private Sub lvZones_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvZones.SelectedIndexChanged
        Dim zone As String
        Dim tools As List(Of ToolRecord) = Nothing
        Dim lvi As ListViewItem = Nothing

        Try

            lvTools.Items.Clear()

            If lvZones.SelectedItems IsNot Nothing AndAlso lvZones.SelectedItems.Count > 0 Then
                zone = lvZones.SelectedItems.Item(0).Text
                ' The station argument is always the literal "TOOLCRIB", whatever this station's
                ' StationType is.
                tools = DBMgr.GetItemsCheckedInByZone("TOOLCRIB", zone)
                For Each row As ToolRecord In tools
                    lvi = New ListViewItem(New String() {row.Description, row.CurrentZone, row.ToolStatus.ToString})
                    lvi.Tag = row
                    lvTools.Items.Add(lvi)
                Next

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

End Class
