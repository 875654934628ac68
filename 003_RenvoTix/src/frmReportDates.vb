''' <summary>
''' Report > Set Starting Dates: edits the begin and end dates the reports use
''' (App.Configuration.BeginDate and EndDate).
''' </summary>
Public Class frmReportDates

    Private Sub frmReportDates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtpBeginDate.Value = App.Configuration.BeginDate
        dtpEndDate.Value = App.Configuration.EndDate
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        App.Configuration.BeginDate = dtpBeginDate.Value.Date
        App.Configuration.EndDate = dtpEndDate.Value.Date
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
