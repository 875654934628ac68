Public Class frmStartUp

    Private Sub frmStartUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtIDNumber.Focus()

            ' check to see if we already exist first
            If Globals.DBMgr Is Nothing Then
                Globals.DBMgr = New DBControl(App.Configuration.SQLConnectionString)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    'login
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim select_employee As EmployeeRecord = Nothing

        Try
            'init if this is the first test list
            If Globals.CurrentUsers Is Nothing Then
                Globals.CurrentUsers = New List(Of EmployeeRecord)
            End If

            'Lookup master record for this ID and set in the CurrentUsers at the same time (e.g. login)
            If Not txtIDNumber.Text = "" Then
                If Globals.DBMgr.LookupEmployeeById(txtIDNumber.Text, select_employee, False) Then
                    Globals.CurrentUsers.Add(select_employee)
                End If
            End If

            'close
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs)
        'shortcut to login with password 1111
        txtIDNumber.Text = "1111"
        btnOK_Click(Nothing, Nothing)
    End Sub

    Private Sub Label1_Click_1(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub

End Class
