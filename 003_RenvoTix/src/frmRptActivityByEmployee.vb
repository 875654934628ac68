' Lets the user pick an employee and a date range, then fills a report's tools table from the
' database and previews it. Load adds employee names to the combo box in list order, so the
' combo's selected index also indexes the employees list when the report is built. Exceptions in
' either handler are logged and not shown to the user.
Imports RenleTro.Logger
Public Class frmRptActivityByEmployee
    Private dbc As New DBControl
    Private empr As New EmployeeRecord
    Private employees As List(Of EmployeeRecord) = Nothing

    Private Sub frmRptActivityByEmployee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim MyError As Exception
        Try
            employees = dbc.GetAllEmployees
            If employees IsNot Nothing AndAlso employees.Count > 0 Then
                ' The loop variable is the empr field, so after loading it holds the last
                ' employee.
                For Each empr In employees
                    cboEmployees.Items.Add(empr.Name)
                Next
            Else
                MsgBox("No employee records are available.", MsgBoxStyle.Exclamation, Me.Text & " Error")
            End If
            ' Selecting the first entry means "All" below is used only when no employees loaded.
            If cboEmployees.Items.Count > 0 Then
                cboEmployees.SelectedIndex = 0
            End If
            ' The default range is the past seven days up to now.
            dtpStartDate.Value = Microsoft.VisualBasic.Now.AddDays(-7)
            dtpEndDate.Value = Microsoft.VisualBasic.Now
        Catch ex As Exception
            MyError = ex
            AppLogger.LogMsgUncond(LogLevel.ERR, "Loading frmRptActivityByEmployee FORM: " & MyError.Message)
        End Try
    End Sub

    Private Sub btnCreateReport_Click(sender As Object, e As EventArgs) Handles btnCreateReport.Click
        Dim dsTaa As ToolTracDataSetTableAdapters.ToolsTableAdapter
        Dim EmployeeId As String
        Dim EndDate, StartDate As DateTime
        Dim rpt As rptEmployeeTools
        Dim empr As EmployeeRecord
        Dim MyError As Exception
        Try
            rpt = New rptEmployeeTools
            EndDate = dtpEndDate.Value.AddDays(1)
            EmployeeId = "All" ' Default to All
            If Me.cboEmployees.SelectedIndex >= 0 Then
                empr = employees(Me.cboEmployees.SelectedIndex)
                EmployeeId = empr.EmployeeId
            End If
            ' StartDate holds the day after the chosen end date, and its Date part is the query's
            ' upper bound. An end date of 10 March passes 11 March midnight, so all of 10 March is
            ' included.
            StartDate = dtpEndDate.Value.AddDays(1)

            rpt.xrlblBeginDate.Text = dtpStartDate.Value.ToShortDateString
            rpt.xrlblCurrentDate.Text = Microsoft.VisualBasic.Now.ToShortDateString

            dsTaa = New ToolTracDataSetTableAdapters.ToolsTableAdapter()
            dsTaa.Connection.ConnectionString = App.Configuration.SQLConnectionString
            ' Emptying the table first keeps rows from an earlier fill out of this report.
            dsTaa.ClearBeforeFill = True
            dsTaa.FillByEmployee(rpt.ToolTracPriteMexDataSet1.Tools, EmployeeId, dtpStartDate.Value.Date, StartDate.Date)

            ' The preview opens only when the fill returned rows.
            If rpt.ToolTracPriteMexDataSet1.Tools.Rows.Count > 0 Then
                rpt.ShowPreviewDialog()
            Else
                MsgBox("No tools interacted with by employee between the given timeframe.", MsgBoxStyle.OkOnly, "Reports")
            End If
        Catch ex As Exception
            MyError = ex
            AppLogger.LogMsgUncond(LogLevel.ERR, "Create Tool Activity By Employee Report ERROR: " & MyError.Message)
        End Try
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
