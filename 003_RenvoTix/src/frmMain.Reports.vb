' Builds and previews the main form's reports. Most handlers first call sR3lLffFly with their own
' number and return at once when it yields True. They then create a report object, fill its
' embedded ToolTracPriteMexDataSet1 through a typed table adapter pointed at
' App.Configuration.SQLConnectionString, and call ShowPreviewDialog. The header labels take
' App.Configuration.BeginDate, EndDate and Now as short dates. The zone reports refuse to run
' until CurrentZone is set. Exceptions are logged through AppLogger with the form name and are not
' rethrown, except in the report-dates dialog, which only shows a message box.
Imports RenvoTix.ToolTracDataSet
Imports RenleTro.Logger
Imports System.ServiceModel.Channels
Imports System.Web.Services.Description

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Menu Clicks"

    ''' <summary>
    ''' Loads activity rows from the configured begin date onward, then rewrites each row's display
    ''' columns in memory so the report shows ready-made text instead of raw codes and nulls.
    ''' </summary>
    Private Sub HistoryToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles HistoryToolStripMenuItem.Click
        If LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.sR3lLffFly(412) Then
            Exit Sub
        End If

        Try
            Dim rpt As New RenvoTix.rptHistory
            rpt.xrlblBeginDate.Text = App.Configuration.BeginDate.ToShortDateString
            rpt.xrlblCurrentDate.Text = Now.ToShortDateString
            Dim taActivityLog As New RenvoTix.ToolTracDataSetTableAdapters.ActivityLogTableAdapter
            taActivityLog.Connection.ConnectionString = App.Configuration.SQLConnectionString
            ' ClearBeforeFill empties the table first, so the report holds only this query's rows.
            taActivityLog.ClearBeforeFill = True
            taActivityLog.FillByHistory(rpt.ToolTracPriteMexDataSet1.ActivityLog, App.Configuration.BeginDate)
            For Each row As ToolTracDataSet.ActivityLogRow In rpt.ToolTracPriteMexDataSet1.ActivityLog.Rows
                ' Every row's ActionCode is overwritten: rows equal to the 7504 string get the
                ' 10456 string, and all others get the 10470 string.
                If row.ActionCode = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(7504) Then
                    row.ActionCode = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(10456)
                Else
                    row.ActionCode = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(10470)
                End If
                ' The null test must come first, because reading Contaminated from a DBNull column
                ' of a typed row throws; AndAlso skips the read in that case.
                If Not row.IsContaminatedNull AndAlso row.Contaminated = 1 Then
                    row.lblContam = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(65282)
                Else
                    row.lblContam = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(50712)
                End If
                ' LastName becomes the trimmed last name, the 530 separator and the trimmed first
                ' name. A null FirstName would throw here, and the Catch below would log it with
                ' no preview shown.
                row.LastName = row.LastName.Trim & LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(530) & row.FirstName.Trim

                'Handle the cases where at the time of checkout the tool was not calibrated or needed no calibration
                If row.IsMonitorNameLastNull Then
                    row.MonitorNameLast = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(5756)
                End If

                If row.IsMonitorNameFirstNull Then
                    row.MonitorNameFirst = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(524)
                End If

                row.MonitorNameLast = row.MonitorNameLast.Trim & LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(530) & row.MonitorNameFirst.Trim
                ' The label columns are computed per row, and each description costs a separate
                ' DBMgr lookup, so large date ranges mean one database call per row.
                row.lblDisposition = ToolEnumerationToString(row.Disposition)
                row.lblDescription = DBMgr.GetToolDescription(row.ToolID)
                ' Accepting each edited row marks it Unchanged. The table-level call after the
                ' loop does the same for any rows still pending.
                row.AcceptChanges()
            Next
            rpt.ToolTracPriteMexDataSet1.ActivityLog.AcceptChanges()

            rpt.ShowPreviewDialog()

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(64844), Me.Name, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(65294), ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the same shaping as the history report on the rows from FillByExceptions, but leaves
    ''' ActionCode, Contaminated and Disposition as loaded.
    ''' </summary>
    Private Sub ExceptionLogToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ExceptionLogToolStripMenuItem.Click
        If LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.sR3lLffFly(416) Then
            Exit Sub
        End If
        Try
            Dim rpt As New rptException
            rpt.xrlblBeginDate.Text = App.Configuration.BeginDate.ToShortDateString
            rpt.xrlblCurrentDate.Text = Now.ToShortDateString
            Dim taActivityLog As New RenvoTix.ToolTracDataSetTableAdapters.ActivityLogTableAdapter
            taActivityLog.Connection.ConnectionString = App.Configuration.SQLConnectionString
            taActivityLog.ClearBeforeFill = True
            taActivityLog.FillByExceptions(rpt.ToolTracPriteMexDataSet1.ActivityLog, App.Configuration.BeginDate)
            For Each row As ToolTracDataSet.ActivityLogRow In rpt.ToolTracPriteMexDataSet1.ActivityLog.Rows
                row.LastName = row.LastName.Trim & LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(530) & row.FirstName.Trim

                'Handle the cases where at the time of checkout the tool was not calibrated or needed no calibration
                If row.IsMonitorNameLastNull Then
                    ' Both monitor name parts default to the same 524 string here, so a tool with
                    ' no monitor shows two defaults joined by the separator.
                    row.MonitorNameLast = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(524)
                End If

                If row.IsMonitorNameFirstNull Then
                    row.MonitorNameFirst = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(524)
                End If

                row.MonitorNameLast = row.MonitorNameLast.Trim & LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(530) & row.MonitorNameFirst.Trim
                row.lblDescription = DBMgr.GetToolDescription(row.ToolID)
                row.AcceptChanges()
            Next
            rpt.ToolTracPriteMexDataSet1.ActivityLog.AcceptChanges()

            rpt.ShowPreviewDialog()

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(64844), Me.Name, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(65358), ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Reuses the rptCheckedIn layout with its own title. The rows come from
    ''' FillByZoneLastActiveStatus, given the 524 string, the configured begin date and the 39124
    ''' string.
    ''' </summary>
    Private Sub LostItemsToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles LostItemsToolStripMenuItem.Click
        If LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.sR3lLffFly(420) Then
            Exit Sub
        End If
        Try
            Dim rpt As New rptCheckedIn
            Dim bd As DateTime = App.Configuration.BeginDate
            rpt.xrlblReportTitle.Text = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(65432)
            rpt.xrlblBeginDate.Text = App.Configuration.BeginDate.ToShortDateString
            rpt.xrlblCurrentDate.Text = Now.ToShortDateString
            Dim taTool As New ToolTracDataSetTableAdapters.ToolsTableAdapter
            taTool.Connection.ConnectionString = App.Configuration.SQLConnectionString
            taTool.ClearBeforeFill = True
            ' The long-term storage handler below calls this same query with a fixed date and a
            ' different status string, so changes to the query affect both reports.
            taTool.FillByZoneLastActiveStatus(rpt.ToolTracPriteMexDataSet1.Tools, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(524), bd, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(39124))
            rpt.ShowPreviewDialog()

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(64844), Me.Name, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(65500), ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the items-left-in-zone table for CurrentZone between the configured begin and end
    ''' dates.
    ''' </summary>
    Private Sub ItemsLeftInZoneToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ItemsLeftInZoneToolStripMenuItem.Click
        If LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.sR3lLffFly(424) Then
            Exit Sub
        End If

        Try
            Dim rpt As New RenvoTix.rptItemsLeftInZone
            rpt.xrlblReportTitle.Text = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(6622)
            rpt.xrlblCurrentDate.Text = Now.ToShortDateString
            rpt.xrlblBeginDate.Text = App.Configuration.BeginDate.ToShortDateString
            rpt.xrlblEndDate.Text = App.Configuration.EndDate.ToShortDateString

            Dim tableAdapter As New RenvoTix.ToolTracDataSetTableAdapters.taToolsLeftInZone
            tableAdapter.Connection.ConnectionString = App.Configuration.SQLConnectionString
            tableAdapter.ClearBeforeFill = True
            tableAdapter.FillByZoneBetweenDates(rpt.ToolTracPriteMexDataSet1.tblToolsLeftInZone, App.Configuration.BeginDate,
                                    App.Configuration.EndDate, CurrentZone)

            ' Each pass overwrites the same two report labels, so after the loop they show the
            ' last row's date and name. With no rows they keep their designer text.
            For Each row As RenvoTix.ToolTracDataSet.tblToolsLeftInZoneRow In rpt.ToolTracPriteMexDataSet1.tblToolsLeftInZone.Rows
                ' DateIn is used when ActionCode equals the 7504 string and DateOut otherwise. The
                ' typed getter throws if the chosen date column is DBNull.
                If row.ActionCode = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(7504) Then
                    rpt.xrlblDateConsumed.Text = row.DateIn.ToShortDateString
                Else
                    rpt.xrlblDateConsumed.Text = row.DateOut.ToShortDateString
                End If

                rpt.xrlblConsumedBy.Text = (row.LastName.Trim & LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(530) & row.FirstName.Trim)
            Next

            rpt.ShowPreviewDialog()

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(64844), Me.Name, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(65568), ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Shares the rptCheckedIn layout with the lost and long-term reports, and changes only the
    ''' title and the FillByContaminated query.
    ''' </summary>
    Private Sub ContaminatedItemsToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ContaminatedItemsToolStripMenuItem.Click
        If LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.sR3lLffFly(428) Then
            Exit Sub
        End If

        Try
            Dim rpt As New rptCheckedIn
            Dim bd As DateTime = App.Configuration.BeginDate
            rpt.xrlblReportTitle.Text = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(65648)
            rpt.xrlblBeginDate.Text = App.Configuration.BeginDate.ToShortDateString
            rpt.xrlblCurrentDate.Text = Now.ToShortDateString
            Dim taTool As New ToolTracDataSetTableAdapters.ToolsTableAdapter
            taTool.Connection.ConnectionString = App.Configuration.SQLConnectionString
            taTool.ClearBeforeFill = True
            taTool.FillByContaminated(rpt.ToolTracPriteMexDataSet1.Tools, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(524), bd)

            rpt.ShowPreviewDialog()

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(64844), Me.Name, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(65712), ex.ToString)
        End Try

    End Sub

    Private Sub CalDueToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles CalDueToolStripMenuItem.Click
        If LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.sR3lLffFly(432) Then
            Exit Sub
        End If
            Try
                Dim rpt As New RenvoTix.rptCalDue
                Dim bd As DateTime

                ' The cutoff is today plus CalibrationChkDays. For example, with 30 configured on
                ' March 1 the cutoff is March 31 at the current time of day. A negative setting
                ' moves the cutoff into the past.
                bd = Now.AddDays(App.Configuration.CalibrationChkDays)
                Dim taTool As New RenvoTix.ToolTracDataSetTableAdapters.ToolsTableAdapter
                taTool.Connection.ConnectionString = App.Configuration.SQLConnectionString
                taTool.ClearBeforeFill = True
                taTool.FillByCalExpired(rpt.ToolTracPriteMexDataSet1.Tools, bd, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(524))

                ' Unlike the other headers, this label shows the computed cutoff through CStr.
                ' Because bd keeps Now's time of day, the text normally includes a time.
                rpt.xrlblBeginDate.Text = CStr(bd)
                rpt.xrlblCurrentDate.Text = Now.ToShortDateString
                rpt.ShowPreviewDialog()

            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(64844), Me.Name, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(65796), ex.ToString)
            End Try
    End Sub

    ''' <summary>
    ''' Runs the query used by the lost-items report, but with a fixed 1/1/1900 date in place of the
    ''' configured begin date and with the 65952 status string.
    ''' </summary>
    Private Sub LongTermStorageItemsToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles LongTermStorageItemsToolStripMenuItem.Click
        If LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.sR3lLffFly(436) Then
            Exit Sub
        End If
        Try
            Dim rpt As New rptCheckedIn
            Dim bd As DateTime = #1/1/1900#
            rpt.xrlblReportTitle.Text = LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(65858)
            ' CStr of a midnight Date gives only the date part, so the header shows 1/1/1900 in
            ' the current culture's format.
            rpt.xrlblBeginDate.Text = CStr(bd)
            rpt.xrlblCurrentDate.Text = Now.ToShortDateString
            Dim taTool As New ToolTracDataSetTableAdapters.ToolsTableAdapter
            taTool.Connection.ConnectionString = App.Configuration.SQLConnectionString
            taTool.ClearBeforeFill = True
            taTool.FillByZoneLastActiveStatus(rpt.ToolTracPriteMexDataSet1.Tools, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(524), bd, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(65952))
            rpt.ShowPreviewDialog()

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(64844), Me.Name, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(65986), ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the activity-by-employee form modally. This handler has no sR3lLffFly check, and Using
    ''' disposes the form even if ShowDialog throws.
    ''' </summary>
    Private Sub EmployeeToolToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles EmployeeToolToolStripMenuItem.Click
        Try
            Using _ReportIndex As New frmRptActivityByEmployee
                _ReportIndex.ShowDialog()
            End Using
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(64844), Me.Name, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(66076), ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog is created outside the Try so the Finally can dispose it. Errors here are shown
    ''' to the user and are not logged.
    ''' </summary>
    Private Sub ReportDatesMenuItem_Click(sender As Object, e As System.EventArgs) Handles ReportDatesMenuItem.Click
        Dim rdf As New frmReportDates
        Try
            rdf.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            rdf.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the per-employee time-in-zone report from rows assembled in code, not from a
    ''' table-adapter fill.
    ''' </summary>
    Private Sub TimeInZoneByEmployeeToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles TimeInZoneByEmployeeToolStripMenuItem.Click
        If LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.sR3lLffFly(440) Then
            Exit Sub
        End If
            Try
                'Validate the current zone has been selected
                If CurrentZone = "" Then
                    MsgBox(LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(66150))
                    Return
                End If

                Dim EmployeeIdList As List(Of String) = Nothing
                Dim TimeInZoneEmployeeList As New List(Of EmployeeRecord)

                ' Makes one GetWorkerTimeInZone call per employee ID, so the run time grows with
                ' the employee count.
                EmployeeIdList = DBMgr.GetAllEmployeeIDs()

                For Each id As String In EmployeeIdList
                    TimeInZoneEmployeeList.Add(DBMgr.GetWorkerTimeInZone(id, CurrentZone))
                Next

                Dim rpt As New rptTimeInZoneEmployee
                rpt.xrlblBeginDate.Text = App.Configuration.BeginDate.ToShortDateString
                rpt.xrlblEndDate.Text = App.Configuration.EndDate.ToShortDateString
                rpt.xrlblCurrentDate.Text = Now.ToShortDateString

                Dim row As ToolTracDataSet.UserTimeInZoneRow
                ' Copies each EmployeeRecord into a new UserTimeInZone row. The zone and work
                ' group come from the record, not from CurrentZone.
                For Each employee As EmployeeRecord In TimeInZoneEmployeeList
                    row = Nothing
                    row = rpt.ToolTracPriteMexDataSet1.UserTimeInZone.NewUserTimeInZoneRow
                    With row
                        .UserID = employee.EmployeeId
                        .UserName = employee.Name
                        .Zone = employee.CurrentZone
                        .WorkGroup = employee.CurrentWorkGroup
                        .TotalMinutes = employee.MinutesInZone
                    End With
                    rpt.ToolTracPriteMexDataSet1.UserTimeInZone.Rows.Add(row)
                    ' AcceptChanges runs after every Add, which leaves all copied rows Unchanged.
                    ' Moving it after the loop would give the same final state.
                    rpt.ToolTracPriteMexDataSet1.UserTimeInZone.AcceptChanges()
                Next

                rpt.ShowPreviewDialog()

            Catch ex As Exception
                AppLogger.LogMsg(LogLevel.Error, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(64844), Me.Name, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(66218), ex.ToString)
            End Try
    End Sub

    ''' <summary>
    ''' The zone check here runs before the Try, so an unset zone shows the message without reaching
    ''' the logger.
    ''' </summary>
    Private Sub TimeInZoneByWorkGroupToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles TimeInZoneByWorkGroupToolStripMenuItem.Click
        If LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.sR3lLffFly(444) Then
            Exit Sub
        End If

        'Validate the current zone has been selected
        If CurrentZone = "" Then
            MsgBox(LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(66150))
            Return
        End If

        Try
            Dim UserTimeTable As ToolTracDataSet.UserTimeInZoneDataTable = Nothing
            Dim rpt As New rptTimeInZoneWorkGroup
            rpt.xrlblBeginDate.Text = App.Configuration.BeginDate.ToShortDateString
            rpt.xrlblEndDate.Text = App.Configuration.EndDate.ToShortDateString
            rpt.xrlblCurrentDate.Text = Now.ToShortDateString

            ' The rows come from DBMgr.TimeInWorkGroup and are copied field by field into the
            ' report's own UserTimeInZone table. The report binds to its dataset, not to the
            ' returned table.
            UserTimeTable = DBMgr.TimeInWorkGroup()

            Dim _UserRow As ToolTracDataSet.UserTimeInZoneRow
            For Each user As ToolTracDataSet.UserTimeInZoneRow In UserTimeTable.Rows
                _UserRow = Nothing
                _UserRow = rpt.ToolTracPriteMexDataSet1.UserTimeInZone.NewUserTimeInZoneRow
                With _UserRow
                    .UserID = user.UserID
                    .UserName = user.UserName
                    .Zone = user.Zone
                    .WorkGroup = user.WorkGroup
                    .TotalMinutes = user.TotalMinutes
                End With
                rpt.ToolTracPriteMexDataSet1.UserTimeInZone.Rows.Add(_UserRow)
                rpt.ToolTracPriteMexDataSet1.UserTimeInZone.AcceptChanges()
            Next

            rpt.ShowPreviewDialog()

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(64844), Me.Name, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(66308), ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the backup form modally with no sR3lLffFly check. A failure is both logged and shown
    ''' to the user.
    ''' </summary>
    Private Sub BackupSystemToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles BackupSystemToolStripMenuItem.Click
        Try
            Using _BackupForm As New frmBackUp
                _BackupForm.ShowDialog()
            End Using
        Catch ex As Exception
            ' Uses the two-argument LogMsg overload, unlike the other handlers, so no log level or
            ' form name is passed here.
            AppLogger.LogMsg(LogLevel.Error, LcYeWPiZ2baoVtBOCs.KrjHbdQwTlOsCM1MlR.NTylDkLC3M(66400), ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

End Class
