' Builds HTML fragments for a set of tool-tracking reports, and each public function returns one
' report as a string. Each report starts with a centred title from ReportHeader, then an h2 line
' stamped with the current time and, in some reports, the current zone or the configured begin and
' end dates. It then asks Globals.DBMgr for records and appends one table row per record, passing
' free-text fields through HtmlText. The functions share no fields; they read Globals.CurrentZone
' and App.Configuration when called, so those values must be set first. Any exception inside a
' report is shown in a message box, and the function returns an empty string (the calibration
' report returns "&nbsp;") instead of rethrowing.
Imports RenleTro
Imports GardeNix
Imports DevExpress.XtraReports.UI

Public Class clsReports

    ''' <summary>
    ''' Wraps the title in a full-width centred div. The title is inserted as markup without
    ''' encoding; every caller here passes a fixed literal.
    ''' </summary>
    Private Function ReportHeader(ByVal Title As String) As String
        ReportHeader = "<div style='width: 100%; text-align: center;'>" & Title & "</div>"
    End Function

    ''' <summary>
    ''' Convert.ToString turns Nothing and DBNull into an empty string before encoding, so null
    ''' database fields render as empty cells instead of throwing. HtmlEncode turns markup
    ''' characters into entities, so "A&lt;B &amp; C" becomes "A&amp;lt;B &amp;amp; C".
    ''' </summary>
    Private Function HtmlText(ByVal Value As Object) As String
        Return System.Net.WebUtility.HtmlEncode(Convert.ToString(Value))
    End Function
    ''' <summary>
    ''' Lists tool rows recorded as left in the current zone between the configured begin and end
    ''' dates. Each row's description cell carries the ALERT-RED class. The result holds rows
    ''' followed by closing tbody and table tags but no opening table tag.
    ''' </summary>
    Public Function ItemsLeftInZone() As String
        Dim sRet As String = ""
        Dim oRow As ToolTracDataSet.tblToolsLeftInZoneRow
        ' This new table is replaced by the query result, so it only matters if the query line is
        ' never reached.
        Dim oTable As New ToolTracDataSet.tblToolsLeftInZoneDataTable
        Dim sReport As String = ""
        Dim oDate As Date
        Try
            sRet = ReportHeader("Items Left in Zone Report ...")

            sRet &= "<h2>Items left in Zone as of " & Microsoft.VisualBasic.Now.ToString & " in " & Globals.CurrentZone _
                    & " for " & App.Configuration.BeginDate.ToShortDateString _
                    & " - " & App.Configuration.EndDate.ToShortDateString & "</h2>"

            oTable = Globals.DBMgr.ToolsLeftInZone(Globals.CurrentZone, App.Configuration.BeginDate, App.Configuration.EndDate)

            ' A Nothing or empty result skips the loop, so the report is just the headings plus
            ' the closing tags.
            If Not oTable Is Nothing AndAlso oTable.Count > 0 Then
                For Each oRow In oTable
                    ' The shown date depends on the action: an IN row shows DateIn, and any other
                    ' code shows DateOut. For example, a row with an OUT code and DateOut 3/4
                    ' 14:05 shows "3/4 2:05 PM" in the current culture.
                    If oRow.ActionCode = CHAR_ACTION_CODE_IN Then
                        oDate = oRow.DateIn
                    Else
                        oDate = oRow.DateOut
                    End If

                    sRet &= "<tr><td class='ALERT-RED column-width-150'>" & HtmlText(oRow.Description) & "</td>" _
                            & "<td class='column-width-150'>" & HtmlText(oRow.ToolID) & "</td>" _
                            & "<td class='column-width-150'>" & HtmlText(oRow.TagID) & "</td>" _
                            & "<td class='column-width-150'>" & HtmlText(oRow.SerialNumber) & "</td>" _
                            & "<td class='column-width-150'>" & oDate.ToShortDateString & "&nbsp;" & oDate.ToShortTimeString & "</td>" _
                            & "<td class='column-width-150'>" & HtmlText(oRow.FirstName) & "&nbsp;" & HtmlText(oRow.LastName) & "</td>" _
                            & "<td class='column-width-150'>" & HtmlText(oRow.Remarks) & "</td></tr>"
                Next

            End If

            sRet &= "</tbody></table>"
            ItemsLeftInZone = sRet

        Catch ex As Exception
            ' The message box blocks until it is dismissed, and the caller then gets an empty
            ' string rather than a partial report.
            MsgBox(Utilities.getFullErrorMessage(ex))
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Lists contaminated activity records with description, zone, remarks, check-in date,
    ''' employee, name and quantity.
    ''' </summary>
    Public Function ContaminatedItems() As String
        Dim aryContam As List(Of ActivityRecord)
        Dim Output As String = ""
        Dim sListBuilder As String = ""
        Try
            aryContam = Globals.DBMgr.GetContaminatedActivityRecords

            sListBuilder = ReportHeader("Contaminated Tool Report ... ")
            sListBuilder = sListBuilder & "<h2>" & " Contaminated Items as of " & Microsoft.VisualBasic.Now.ToString & "</h2>"

            ' If the query returns Nothing, For Each throws, and the outer Catch turns that into
            ' an empty result.
            For Each o In aryContam
                ' A quantity below 1, such as 0 or -2, is shown as 1. The same rule is repeated in
                ' every listing below.
                If o.Quantity < 1 Then
                    o.Quantity = 1
                End If
                ' Trim is called on FirstName and LastName, so a Nothing name throws here and ends
                ' the whole report through the Catch. The DateIN value is concatenated through an
                ' implicit string conversion and is not encoded.
                sListBuilder &= "<tr><td>" & HtmlText(o.ToolRec.Description) _
                    & "</td><td>" & HtmlText(o.Zone) & "</td><td>" _
                    & HtmlText(o.Remarks) & "</td><td>" _
                    & o.DateIN & "</td><td>" _
                    & HtmlText(o.EmployeeId) & "</td><td>" _
                    & HtmlText(o.FirstName.Trim) & "&nbsp;" & HtmlText(o.LastName.Trim) _
                    & "</td><td>" & o.Quantity.ToString & "</td></tr>"
            Next

            sListBuilder &= "</tbody></table>"
            Return sListBuilder
        Catch ex As Exception
            MsgBox(Utilities.getFullErrorMessage(ex))
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Lists the tools returned by GetLostTools with zone, remarks, last-seen time, last user and
    ''' quantity. The heading text is fixed and is not derived from the data.
    ''' </summary>
    Public Function LostItemsTool() As String
        Dim Output As String = ""
        Dim sListBuilder As String = ""
        Dim aryLost As List(Of ToolRecord)
        Try
            aryLost = Globals.DBMgr.GetLostTools
            sListBuilder = ReportHeader("Lost Tool Report ...")
            sListBuilder = sListBuilder & "<h2>" & " Items Left in Zone over 90 days as of " & Microsoft.VisualBasic.Now.ToString & "</h2>"

            For Each o In aryLost
                If o.Quantity < 1 Then
                    o.Quantity = 1
                End If
                sListBuilder &= "<tr><td>" & HtmlText(o.Description) & "</td>" _
                                     & "<td>" & HtmlText(o.CurrentZone) & "</td>" _
                                     & "<td>" & HtmlText(o.Remarks) & "</td>" _
                                     & "<td>" & o.LastSeenDateTime & "</td>" _
                                     & "<td>" & HtmlText(o.LastUser.ToString) & "</td>" _
                                     & "<td>" & o.Quantity.ToString & "</td></tr>"
            Next

            sListBuilder &= "</tbody></table>"
            Return sListBuilder
        Catch ex As Exception
            MsgBox(Utilities.getFullErrorMessage(ex))
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Uses the same row layout as the lost-tool report, filled from GetLongTermStorage.
    ''' </summary>
    Public Function LongTermStorageItems() As String
        Dim Output As String = ""
        Dim sListBuilder As String = ""
        Dim aryLts As List(Of ToolRecord)
        Try
            aryLts = Globals.DBMgr.GetLongTermStorage
            sListBuilder = ReportHeader("Items in Long Term Storage Report ...")

            sListBuilder = sListBuilder & "<h2>" & " Items in Long Term Storage as of " & Microsoft.VisualBasic.Now.ToString & "</h2>"

            For Each o In aryLts
                If o.Quantity < 1 Then
                    o.Quantity = 1
                End If
                sListBuilder &= "<tr><td>" & HtmlText(o.Description) & "</td>" _
                                     & "<td>" & HtmlText(o.CurrentZone) & "</td>" _
                                     & "<td>" & HtmlText(o.Remarks) & "</td>" _
                                     & "<td>" & o.LastSeenDateTime & "</td>" _
                                     & "<td>" & HtmlText(o.LastUser.ToString) & "</td>" _
                                     & "<td>" & o.Quantity.ToString & "</td></tr>"
            Next

            sListBuilder &= "</tbody></table>"
            Return sListBuilder
        Catch ex As Exception
            MsgBox(Utilities.getFullErrorMessage(ex))
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Lists the items the query reports as checked out of the current zone. The second column
    ''' shows each tool's current work group, not its zone.
    ''' </summary>
    Public Function ItemsCheckedOut() As String
        Dim Output As String = ""
        Dim sListBuilder As String = ""

        Dim aryList As List(Of ToolRecord)
        Try
            ' The zone is passed to the query and also printed in the heading, so both reflect
            ' Globals.CurrentZone at call time.
            aryList = Globals.DBMgr.GetAllItemsCheckedOutOfZone(Globals.CurrentZone)
            sListBuilder = ReportHeader("Items not in your Zone Report ...")
            sListBuilder = sListBuilder & "<h2>" & " All Items Checked Out of " & Globals.CurrentZone.ToString & " as of " & Microsoft.VisualBasic.Now.ToString & "</h2>"

            For Each o In aryList
                If o.Quantity < 1 Then
                    o.Quantity = 1
                End If
                sListBuilder &= "<tr><td>" & HtmlText(o.Description) & "</td>" _
                        & "<td>" & HtmlText(o.CurrentWorkGroup) & "</td>" _
                        & "<td>" & HtmlText(o.Remarks) & "</td>" _
                        & "<td>" & o.LastSeenDateTime & "</td>" _
                        & "<td>" & HtmlText(o.LastUser.ToString) & "</td>" _
                        & "<td>" & o.Quantity.ToString & "</td></tr>"
            Next

            sListBuilder &= "</tbody></table>"
            Return sListBuilder
        Catch ex As Exception
            MsgBox(Utilities.getFullErrorMessage(ex))
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Mirrors ItemsCheckedOut, but it queries items present in the current zone, and its heading
    ''' reads "in" the zone instead of "out of" it.
    ''' </summary>
    Public Function ItemsCheckedIn() As String
        Dim Output As String = ""
        Dim sListBuilder As String = ""

        Dim aryList As List(Of ToolRecord)
        Try
            aryList = Globals.DBMgr.GetAllItemsInZone(Globals.CurrentZone)
            sListBuilder = ReportHeader("Items in your Zone Report ... ")
            sListBuilder = sListBuilder & "<h2>" & " All Items in " & Globals.CurrentZone.ToString & " as of " & Microsoft.VisualBasic.Now.ToString & "</h2>"

            For Each o In aryList
                If o.Quantity < 1 Then
                    o.Quantity = 1
                End If
                sListBuilder &= "<tr><td>" & HtmlText(o.Description) & "</td>" _
                        & "<td>" & HtmlText(o.CurrentWorkGroup) & "</td>" _
                        & "<td>" & HtmlText(o.Remarks) & "</td>" _
                        & "<td>" & o.LastSeenDateTime & "</td>" _
                        & "<td>" & HtmlText(o.LastUser.ToString) & "</td>" _
                        & "<td>" & o.Quantity.ToString & "</td></tr>"
            Next

            sListBuilder &= "</tbody></table>"
            Return sListBuilder
        Catch ex As Exception
            MsgBox(Utilities.getFullErrorMessage(ex))
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Builds a history table for the current zone. Rows are collected in sListBuilder and appended
    ''' to the heading only after the loop ends.
    ''' </summary>
    Public Function History() As String
        Dim sRet As String = ""
        Dim sActionCode As String = ""
        Dim sListBuilder As String = ""
        Dim sToolStatus As String = ""
        Dim aryList As List(Of ActivityRecord)
        Try
            aryList = Globals.DBMgr.GetHistory(Globals.CurrentZone)
            sRet = ReportHeader("History Report ...")

            sToolStatus = ""

            sRet &= "<h2> History Report as of " & Microsoft.VisualBasic.Now.ToString _
                & " in " & Globals.CurrentZone _
                & " for " & App.Configuration.BeginDate.ToShortDateString & "</h2>"

            Dim ContaminatedTool As String = ""
            ' Each item has its own Try, so one bad record shows a warning and is skipped while
            ' the remaining rows are still built. The row is a single concatenation that throws
            ' before it is assigned, so a failed item adds no partial row.
            For Each Item In aryList
                Try
                    ' sActionCode is not reset for each item. A code that matches neither constant
                    ' repeats the previous row's text, or an empty string for the first row.
                    If Item.ActionCode = CHAR_ACTION_CODE_IN Then
                        sActionCode = "IN"
                    End If
                    If Item.ActionCode = CHAR_ACTION_CODE_OUT Then
                        sActionCode = "OUT"
                    End If

                    ' A contaminated record gets a 20-pixel icon image in its own cell; other
                    ' records leave that cell empty.
                    If Item.Contaminated = True Then
                        ContaminatedTool = "<img src='dxr://ToolTrac/Bio-Min.png' width='20px' height='20px'>"
                    Else
                        ContaminatedTool = ""
                    End If

                    If Item.Quantity < 1 Then
                        Item.Quantity = 1
                    End If

                    sListBuilder &= "<tr><td>" & HtmlText(Item.ToolRec.ToolId) _
                        & "</td><td>" & HtmlText(Item.ToolRec.Description) _
                        & "</td><td>" & HtmlText(Item.WorkGroup) _
                        & "</td><td>" & sActionCode _
                        & "</td><td>" & Globals.ToolEnumerationToString(Item.Disposition) _
                        & "</td><td>" & ContaminatedTool _
                        & "</td><td>" & HtmlText(Item.Remarks) _
                        & "</td><td>" & HtmlText(Item.FirstName) & "&nbsp;" & HtmlText(Item.LastName) _
                        & "</td><td>" & Item.Timestamp _
                        & "</td><td>" & Item.Quantity.ToString & "</td></tr>"
                Catch ex As Exception
                    ' This uses only ex.Message, while the outer handler shows the full error
                    ' message.
                    MsgBox("Item Level Error: " & ex.Message, MsgBoxStyle.Exclamation, "Item Level Error")
                End Try

            Next

            sListBuilder &= "</tbody></table>"
            sRet &= sListBuilder

            ' Assigning to the function name sets the return value; the function then falls
            ' through to End Function.
            History = sRet
        Catch ex As Exception
            MsgBox(Utilities.getFullErrorMessage(ex))
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Lists FENROZA exception records with description, zone, work group, timestamp, remarks and
    ''' name. Quantity is clamped but is not rendered in any cell.
    ''' </summary>
    Public Function ExceptionLog() As String
        Dim sRet As String = ""

        Dim sListBuilder As String = ""
        Dim aryList As List(Of ActivityRecord)
        Try
            aryList = Globals.DBMgr.GetFENROZAExceptions
            sRet = ReportHeader("FENROZA Exception Report ...")
            ' Today's date is shown in long form, while the configured begin date is shown in
            ' short form.
            sRet &= "<h2>" & "FENROZA Exception Report as of " & Microsoft.VisualBasic.Now.ToLongDateString() & " for " & App.Configuration.BeginDate.ToShortDateString & "</h2>"

            For Each Item In aryList
                If Item.Quantity < 1 Then
                    Item.Quantity = 1
                End If
                sListBuilder &= "<tr><td>" & HtmlText(Item.ToolRec.Description) _
                        & "</td><td>" & HtmlText(Item.Zone) _
                        & "</td><td>" & HtmlText(Item.WorkGroup) _
                        & "</td><td>" & Item.Timestamp.ToString _
                        & "</td><td>" & HtmlText(Item.Remarks) _
                        & "</td><td>" & HtmlText(Item.FirstName) & "&nbsp;" & HtmlText(Item.LastName) & "</td></tr>"
            Next

            sListBuilder &= "</tbody></table>"
            sRet &= sListBuilder

            Return sRet
        Catch ex As Exception
            MsgBox(Utilities.getFullErrorMessage(ex))
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Lists every tool with status, zone, work group, last-seen time, last user and quantity. The
    ''' query receives the begin date as a short date string, not as a Date.
    ''' </summary>
    Public Function AllItemsAllZones() As String
        Dim aryAllItems As List(Of ToolRecord)
        Dim sRet As String = ""
        Try
            ' Because the argument is formatted with ToShortDateString, its text follows the
            ' current culture's short date pattern.
            aryAllItems = Globals.DBMgr.GetAllTools(App.Configuration.BeginDate.ToShortDateString)
            sRet = ReportHeader("All Items Report ...")
            sRet &= "<h2> All Items in all Zones as of "
            sRet &= Microsoft.VisualBasic.Now.ToString() _
                    & " for " & App.Configuration.BeginDate.ToShortDateString _
                    & "</h2>"

            For Each Item In aryAllItems
                If Item.Quantity < 1 Then
                    Item.Quantity = 1
                End If
                ' Every row ends with its own closing tbody tag, so the closing markup after the
                ' loop is only the table tag.
                sRet &= "<tr><td>" & HtmlText(Item.Description) _
                    & "</td><td>" & Item.ToolStatus.ToString _
                    & "</td><td>" & HtmlText(Item.CurrentZone) _
                    & "</td><td>" & HtmlText(Item.CurrentWorkGroup) _
                    & "</td><td>" & Item.LastSeenDateTime _
                    & "</td><td>" & HtmlText(Item.LastUser.ToString) _
                    & "</td><td>" & Item.Quantity.ToString _
                    & "</td></tr></tbody>"
            Next

            sRet &= "</table>"

            Return sRet
        Catch ex As Exception
            MsgBox(Utilities.getFullErrorMessage(ex))
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Works in two passes. The first collects one time record per employee ID; the second renders
    ''' those records.
    ''' </summary>
    Public Function TimeInZoneByEmployee() As String
        Dim sRet As String = ""

        Dim aryUsers As List(Of String) = Nothing
        Dim aryUserTimes As List(Of EmployeeRecord) = New List(Of EmployeeRecord)()

        Try
            sRet = ReportHeader("Time In Zone By Employee Report ...")
            sRet &= "<h2>Time In Zone By Employee as of "
            sRet &= Microsoft.VisualBasic.Now.ToString() _
                    & " for " & App.Configuration.BeginDate.ToShortDateString _
                    & " - " & App.Configuration.EndDate.ToShortDateString & "</h2>"

            aryUsers = Globals.DBMgr.GetAllEmployeeIDs()

            ' One GetWorkerTimeInZone call is made per ID, so 200 employee IDs mean 200 database
            ' calls. The second argument is passed as the literal "&nbsp;".
            For Each sUserID As String In aryUsers
                aryUserTimes.Add(Globals.DBMgr.GetWorkerTimeInZone(sUserID, "&nbsp;"))
            Next

            For Each oItem As EmployeeRecord In aryUserTimes
                ' Each employee row sits in its own tbody. FullName is inserted without encoding,
                ' while zone and work group are encoded.
                sRet &= "<tbody><tr><td>" & oItem.FullName & "</td><td>" _
                        & HtmlText(oItem.CurrentZone) & "</td><td>" _
                        & HtmlText(oItem.CurrentWorkGroup) & "</td><td>" _
                        & oItem.MinutesInZone.ToString _
                        & "</td></tr></tbody>"
            Next oItem

            sRet &= "</table>"

            Return sRet
        Catch ex As Exception
            MsgBox("Time In Zone By Employee Error: " & Utilities.getFullErrorMessage(ex))
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Renders one row per zone and work group pair, with total minutes, from the table returned by
    ''' TimeInWorkGroup.
    ''' </summary>
    Public Function TimeInZoneByWorkGroup() As String
        Dim sRet As String = ""
        Dim oUserTable As ToolTracDataSet.UserTimeInZoneDataTable
        Try
            sRet = ReportHeader("Time In Zone By Workgroup Report ...")
            sRet &= "<h2>Time In Zone By Workgroup as of "
            sRet &= Microsoft.VisualBasic.Now.ToString() & " for " & App.Configuration.BeginDate.ToShortDateString & " - " & App.Configuration.EndDate.ToShortDateString & "</h2>"
            ' This new table is replaced by the query result on the next line.
            oUserTable = New ToolTracDataSet.UserTimeInZoneDataTable
            oUserTable = Globals.DBMgr.TimeInWorkGroup()

            For Each row As ToolTracDataSet.UserTimeInZoneRow In oUserTable
                ' Each row opens a tbody that is not closed before the next row; the markup ends
                ' with only a closing table tag.
                sRet &= "<tbody><tr><td>" & HtmlText(row.Zone) & "</td><td>" _
                & HtmlText(row.WorkGroup) & "</td><td>" _
                & row.TotalMinutes.ToString _
                & "</td></tr>"
            Next

            sRet &= "</table>"

            Return sRet
        Catch ex As Exception
            MsgBox("Time In Zone By Employee Error: " & Utilities.getFullErrorMessage(ex))
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Lists tools whose calibration is expired or will expire within the configured number of
    ''' days. Despite its name, sDate holds the whole report markup.
    ''' </summary>
    Public Function CalibrationExceptionReport() As String

        Dim sRet As String = ""
        Dim aryCalExpired As List(Of ToolRecord) = Nothing
        Dim sDate As String = ""
        Dim oCheckDate As Date
        Try
            sDate = ReportHeader("Tools with Calibration Expired report ... ")
            ' The cutoff starts from midnight today, so the time of day does not move it.
            oCheckDate = New Date(Microsoft.VisualBasic.DateAndTime.Now.Year, Microsoft.VisualBasic.DateAndTime.Now.Month, Microsoft.VisualBasic.DateAndTime.Now.Day)
            ' CalibrationChkDays is applied as days times 24 hours. For example, run at 10:30 on
            ' the 1st with CalibrationChkDays = 30, the cutoff is midnight on the 31st. A value of
            ' 0 makes the cutoff midnight today.
            oCheckDate = oCheckDate.AddHours(App.Configuration.CalibrationChkDays * 24)

            aryCalExpired = Globals.DBMgr.GetToolsWithExpiredCalibration(oCheckDate)
            sDate &= "<h2>" & "All Tools with Calibration Expired or Expiring as of " & Microsoft.VisualBasic.Now.ToString & "</h2>"

            ' A Nothing result throws on Count and reaches the Catch. An empty list produces a
            ' single "No Tools Found!" row instead of no rows.
            If aryCalExpired.Count > 0 Then
                For Each oTool As ToolRecord In aryCalExpired
                    If oTool.Quantity < 1 Then
                        oTool.Quantity = 1
                    End If
                    sDate &= "<tr><td>" & HtmlText(oTool.Description) & "</td>" _
                    & "<td>" & oTool.ToolStatus.ToString & "</td>" _
                    & "<td>" & HtmlText(oTool.ToolId) & "</td>" _
                    & "<td>" & oTool.LastCalDate.ToShortDateString & "</td>" _
                    & "<td>" & oTool.CalDueDate.ToShortDateString & "</td>" _
                    & "<td>" & HtmlText(oTool.CurrentZone.ToString) & "</td>" _
                    & "<td>" & HtmlText(oTool.LastUser.ToString) & "</td>" _
                    & "<td>" & oTool.LastSeenDateTime.ToShortDateString _
                    & "</td></tr>"

                Next
            Else
                sDate &= "<tr><td>No Tools Found!</td></tr>"
            End If

            sDate &= "</tbody></table>"

            Return sDate
        Catch ex As Exception
            MsgBox(Utilities.getFullErrorMessage(ex))
            ' Unlike the other reports, a failure returns a non-breaking space rather than an
            ' empty string, so a caller testing for empty text sees a non-empty result here.
            Return "&nbsp;"
        End Try
    End Function

    ''' <summary>
    ''' Holds a description and a quantity, which default to "" and 0 when the parameterless
    ''' constructor is used.
    ''' </summary>
    Private Class ToolQuantity
        Public Description As String = ""
        Public Quantity As Integer = 0

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Sets both fields from the arguments as given, with no trimming or range check.
        ''' </summary>
        Public Sub New(ByVal sDescription As String, ByVal iQuantity As Integer)
            Description = sDescription
            Quantity = iQuantity
        End Sub
    End Class
End Class
