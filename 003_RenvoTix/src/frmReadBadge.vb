' A modal prompt that either captures a typed PCWO number or looks up an employee by badge, then
' reports the outcome through the public EmpRec and ReadBadgeResult fields. The caller sets
' RequestType before showing the form. Load reads that mode to choose masking, colour and whether
' Cancel is allowed, after making sure a shared DBMgr exists and offering the setup form when the
' configured connection cannot open. Enter in the text box and the OK button both run btnOk_Click,
' and Cancel runs btnCancel_Click. Callers read the result fields once the dialog closes.
Imports System.Data.SqlClient
Imports RenleTro.Logger
Imports GardeNix


Public Class frmReadBadge
    ''' <summary>
    ''' Filled by the lookup in btnOk_Click and set to Nothing on cancel, so callers must check it
    ''' for Nothing.
    ''' </summary>
    Public EmpRec As EmployeeRecord
    ''' <summary>
    ''' This form only ever assigns Cancelled, PCWOEntered, EmployeeLoggedIn or EmployeeLogInFailed
    ''' here.
    ''' </summary>
    Public ReadBadgeResult As ReadBadgeStatus

    ''' <summary>
    ''' Request mode. The form tests for "Read_PCWO" and "PCWORead", and any other value means a
    ''' plain badge read.
    ''' </summary>
    Private _sReq As String
    Private _sPCWO As String = ""
    Private _sPCWOReason As String = ""

    Public Property RequestType() As String
        Get
            Return _sReq
        End Get
        Set(ByVal Val As String)
            ' Trimming lets a padded " Read_PCWO " still match the exact comparisons in Load and
            ' btnOk_Click.
            _sReq = Val.Trim
        End Set
    End Property
    Public Property PCWO_Number() As String
        Get
            Return _sPCWO
        End Get
        Set(ByVal Val As String)
            _sPCWO = Val.Trim
        End Set
    End Property
    Public Property PCWO_Reason() As String
        Get
            Return _sPCWOReason
        End Get
        Set(ByVal Val As String)
            ' Unlike the other setters, the reason is stored untrimmed.
            _sPCWOReason = Val
        End Set
    End Property


    Private _TheParent As System.Windows.Forms.Form
    Public Property TheParent() As System.Windows.Forms.Form
        Get
            Return _TheParent
        End Get
        Set(ByVal Value As System.Windows.Forms.Form)
            _TheParent = Value
        End Set
    End Property


    Public Enum ReadBadgeStatus
        EmployeeLoggedIn
        EmployeeLogInFailed
        PCWOEntered
        PCWOReasonEntered
        AdministratorBadge
        Cancelled
    End Enum
    ''' <summary>
    ''' Any exception from the terminate hook is logged instead of stopping the close.
    ''' </summary>
    Private Sub frmReadBadge_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Call frmReadBadge_Terminate()
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Critical, "Exception encountered on frmReadBadge_FormClosing: " & ex.Message)
        End Try
    End Sub

    Private Sub frmReadBadge_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DBMgr is shared state built once, so later instances of this form reuse it.
            If DBMgr Is Nothing Then
                Dim sConnStr As String = App.Configuration.SQLConnectionString
                sConnStr = App.Configuration.SQLConnectionString
                ' The DBControl is built only from a string that has just opened a real
                ' connection.
                If ValidateConnString(sConnStr) Then
                    DBMgr = New DBControl(sConnStr)
                Else
                    If MsgBox(NO_DB_CONN_MSG, MsgBoxStyle.YesNo, NO_DB_CONN_MSG_TITLE) = MsgBoxResult.Yes Then
                        Dim objSetup As New frmSetup()
                        objSetup.ShowDialog()
                        objSetup.Dispose()

                        ' Load runs again after setup to retry with the possibly changed
                        ' configuration. If the prompt is declined, DBMgr stays Nothing.
                        Call frmReadBadge_Load(sender, e)
                    End If
                End If

            End If
            ' PCWO mode shows the typed text in clear on a wheat panel and drops any earlier
            ' number. Badge modes mask input with '*' on a powder-blue panel.
            If _sReq = "Read_PCWO" Then
                txtBadgeNumber.PasswordChar = ""
                _sPCWO = ""
                pnlInner.BackColor = Color.Wheat
            Else
                txtBadgeNumber.PasswordChar = "*"
                pnlInner.BackColor = Color.PowderBlue
                ' In "PCWORead" mode Cancel is disabled, so the dialog can only end through OK.
                If _sReq = "PCWORead" Then
                    btnCancel.Enabled = False
                Else
                    btnCancel.Enabled = True
                End If
            End If

        Catch ex As Exception
            ' Any failure during Load also offers the setup form, but here Load is not retried.
            If MsgBox(NO_DB_CONN_MSG, MsgBoxStyle.YesNo, NO_DB_CONN_MSG_TITLE) = MsgBoxResult.Yes Then
                Dim objSetup As New frmSetup()
                objSetup.ShowDialog()
                objSetup.Dispose()

            End If
            AppLogger.LogMsgUncond(LogLevel.Critical, "Exception encountered on frmReadBadge_Load: " & ex.Message)
        Finally
            txtBadgeNumber.Focus()
            ' If the box already holds ENTRY_FAILED_APPIDVAL when Load ends, the form submits it
            ' at once, as if OK had been pressed.
            If Me.txtBadgeNumber.Text.Trim = ENTRY_FAILED_APPIDVAL Then
                btnOK_Click(Nothing, Nothing)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Lets the caller set the prompt text. It always returns True.
    ''' </summary>
    Public Function SetLabelText(strText) As Boolean
        lblMessage.Text = strText
        Return True
    End Function
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            ' Clearing EmpRec and _sPCWO means a cancelled dialog leaves nothing that could pass
            ' for a result.
            ReadBadgeResult = ReadBadgeStatus.Cancelled
            EmpRec = Nothing
            txtBadgeNumber.Text = ""
            _sPCWO = ""
        Catch ex As Exception
            AppLogger.LogMsgUncond(LogLevel.Critical, "Exception encountered on btnOk_Click: " & ex.Message)
        End Try
        Me.Close()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try

            ' Whitespace-only input keeps the form open. DoEvents lets the message box close and
            ' the focus settle before returning.
            If txtBadgeNumber.Text.Trim = "" Then
                MsgBox("Badge Number entered, is invalid.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text & " - Invalid Input")
                txtBadgeNumber.Focus()
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End If
            ' A fresh record is made before the lookup. If DBMgr is Nothing, this unfilled record
            ' goes straight to the checks below.
            Me.EmpRec = New EmployeeRecord
            If Not DBMgr Is Nothing Then
                If _sReq = "Read_PCWO" Then
                    ' The typed text is the PCWO number, kept for the caller; no employee is looked up.
                    _sPCWO = txtBadgeNumber.Text.Trim
                    ReadBadgeResult = ReadBadgeStatus.PCWOEntered
                    txtBadgeNumber.Text = ""
                    Me.Close()
                    Exit Sub
                Else
                    ' The box is cleared only when the lookup reports success.
                    If DBMgr.LookupEmployeeById(txtBadgeNumber.Text, EmpRec, True) Then
                        txtBadgeNumber.Text = ""
                    End If
                End If
            End If
            ' Only a Nothing record keeps the form open for another try. A record with a blank id
            ' or name is reported as failed, but the form still closes.
            If EmpRec Is Nothing Then
                MsgBox("Unable to log in, as you are not recognized as an employee.", MsgBoxStyle.OkOnly, "Not an Employee!")
                ReadBadgeResult = ReadBadgeStatus.EmployeeLogInFailed
                txtBadgeNumber.Text = ""
                txtBadgeNumber.Focus()

                Exit Sub
            Else
                ReadBadgeResult = ReadBadgeStatus.EmployeeLoggedIn
                If EmpRec.EmployeeId = "" Or EmpRec.Name.Trim = "" Then
                    ReadBadgeResult = ReadBadgeStatus.EmployeeLogInFailed
                    txtBadgeNumber.Text = ""
                    MsgBox("Unable to log in, as you are not recognized as an employee.", MsgBoxStyle.OkOnly, "Not an Employee!")

                End If
            End If

            txtBadgeNumber.Text = ""
            Me.Close()
        Catch ex As Exception
            MsgBox(GardeNix.Utilities.getFullErrorMessage(ex))
            AppLogger.LogMsgUncond(LogLevel.Critical, "Exception encountered on btnOk_Click: " & ex.Message)
        Finally
        End Try

    End Sub

    Private Sub txtBadgeNumber_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBadgeNumber.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter submits through the same path as the OK button.
            btnOK_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Opens and closes a throwaway connection. Any exception at all yields False, and Using
    ''' disposes the connection either way.
    ''' </summary>
    Private Function ValidateConnString(sConnStr As String) As Boolean
        Try
            Using objConn As New SqlConnection()
                objConn.ConnectionString = sConnStr
                objConn.Open()
                objConn.Close()
            End Using
            Return True
        Catch ex As SqlException
            Return False
        Catch ex As Exception
            Return False
        End Try

    End Function
    Private Sub frmReadBadge_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus is set again once the window is visible.
        txtBadgeNumber.Focus()
    End Sub
    Private Sub frmReadBadge_Initialize()
        Try
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Critical, "{0}: Exception encountered.  Error = {1}", Me.Name, ex.Message)
        End Try

    End Sub
    Private Sub frmReadBadge_Terminate()
        Try
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Critical, "{0}: Exception encountered.  Error = {1}", Me.Name, ex.Message)
        End Try

    End Sub


End Class
