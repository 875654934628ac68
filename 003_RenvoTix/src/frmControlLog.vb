' Lets the user pick a work order and a date and time range, then builds and previews a control
' log report. On load, the work order combo is filled from the database manager and the pickers
' are seeded from configuration. The create button joins each date picker with its time picker to
' make a range, fetches rows into a dataset, and fills the report's labels and checkboxes. When
' signing is chosen it adds sign-off text from FENROZAMonitor, then previews the report and closes
' the form.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports RenleTro.Logger


Public Class frmControlLog

#Region "Enumerations"

#End Region

#Region "Constants"

#End Region

#Region "Variables"
    ''' <summary>
    ''' Starts as Nothing, and the load handler reads it only after GetWorkGroups returns True.
    ''' </summary>
    Private lstWorkOrders As List(Of String) = Nothing
    ''' <summary>
    ''' Public so it can be set from outside the form; it is read only in the signed branch of
    ''' report creation.
    ''' </summary>
    Public FENROZAMonitor As EmployeeRecord = Nothing
#End Region

#Region "Properties"

#End Region

#Region "Constructor"

#End Region

#Region "Deconstructor"

#End Region

#Region "Form Shown/Initial Entry Steps"
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' Combo entries are added only when GetWorkGroups returns True; on False the list is
            ' left untouched.
            If Globals.DBMgr.GetWorkGroups(lstWorkOrders) Then
                For Each WkOrdr As String In lstWorkOrders
                    cboWrkOrdr.Items.Add(WkOrdr)
                Next
            End If

            dtpStartDate.Value = App.Configuration.BeginDate
            dtpEndDate.Value = App.Configuration.EndDate
            ' Only the hour and minute of the time pickers are used later, so BeginDate supplies a
            ' start time and the end time defaults to the current time.
            dtpStartTime.Value = App.Configuration.BeginDate
            dtpEndTime.Value = Now

        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Error, "Error Loading Form Data: " + ex.Message + ".  " + ex.ToString)
        End Try

    End Sub

#End Region

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnCreateReport_Click(sender As Object, e As EventArgs) Handles btnCreateReport.Click

        Try
            Dim strMsg As String = String.Empty
            Dim rptControlLog As RenvoTix.rptControlLog = New RenvoTix.rptControlLog
            Dim rptDataSet As ToolTracDataSet = New ToolTracDataSet
            ' Seconds are pinned so the range covers whole minutes: an end time of 09:15 becomes
            ' 09:15:59, while a start time of 08:30 becomes 08:30:00.
            Dim dtBeg As DateTime = New DateTime(dtpStartDate.Value.Year, dtpStartDate.Value.Month, dtpStartDate.Value.Day, dtpStartTime.Value.Hour, dtpStartTime.Value.Minute, 0)
            Dim dtEnd As DateTime = New DateTime(dtpEndDate.Value.Year, dtpEndDate.Value.Month, dtpEndDate.Value.Day, dtpEndTime.Value.Hour, dtpEndTime.Value.Minute, 59)

            ' The report binds to this same dataset below, so the rows it shows are those this
            ' call places in it.
            Globals.DBMgr.GetControlLogData(Globals.CurrentZone, cboWrkOrdr.Text, dtBeg, dtEnd, rptDataSet, strMsg)

            rptControlLog.DataSource = rptDataSet
            rptControlLog.DataMember = "ControlLogData"

            rptControlLog.XrLabelCurYear.Text = Now.Year.ToString
            rptControlLog.XrLabelLocation.Text = Globals.CurrentZone
            ' Drops the first two characters, so "2712345" shows "12345". Text shorter than two
            ' characters leaves the label empty.
            rptControlLog.XrLabelCurWrkOrdr.Text = If(cboWrkOrdr.Text.Length >= 2, cboWrkOrdr.Text.Substring(2), String.Empty)

            If cboWrkOrdr.Text IsNot Nothing AndAlso Not String.IsNullOrEmpty(cboWrkOrdr.Text.Trim) Then
                ' "2712345" checks Long and clears Short, while "3112345" does the reverse; blank
                ' text changes neither box.
                If cboWrkOrdr.Text.StartsWith("27") Then
                    rptControlLog.XrChkLong.Checked = True
                    rptControlLog.XrchkShort.Checked = False
                Else
                    rptControlLog.XrChkLong.Checked = False
                    rptControlLog.XrchkShort.Checked = True
                End If
            End If

            If chkSignRpt.Checked Then
                rptControlLog.xrlblCurrentDate.Text = Now.ToShortDateString
                ' Signing needs FENROZAMonitor to be set with a non-empty first name. Otherwise this
                ' line throws and the error is logged.
                rptControlLog.XrSignOffPrint.Text = FENROZAMonitor.FirstName.Substring(0, 1) + ". " + FENROZAMonitor.LastName.Trim
                rptControlLog.XrSignature.Text = FENROZAMonitor.FirstName.Substring(0, 1) + ". " + FENROZAMonitor.LastName.Trim
            Else
                rptControlLog.xrlblCurrentDate.Text = ""
                rptControlLog.XrSignOffPrint.Text = ""
                rptControlLog.XrSignature.Text = ""
            End If

            ' The preview is modal, so Dispose and Close run only after it is dismissed. An
            ' exception skips Close, which keeps the form open.
            Dim Prt1 As ReportPrintTool = New ReportPrintTool(rptControlLog, False)
            Prt1.ShowPreviewDialog()
            Prt1.Dispose()

            Me.Close()

        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "{0}.btnRptCreate_Click: Error creating report. {1}", {Me.Name, ex.ToString})
        End Try

    End Sub


End Class
