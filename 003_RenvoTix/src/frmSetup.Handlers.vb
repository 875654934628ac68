' Handles the setup dialog's controls. It copies reader and email settings from the form into
' App.Configuration, tests a SQL Server connection built from the entered server, database and
' credentials, and fills path boxes from folder and file pickers. OK calls ValidateEntries, then
' SaveToIniFile, and closes with DialogResult OK only when validation passes. Cancel closes with
' DialogResult Cancel. The two reader option handlers both write m_ReaderType and call
' SetReaderGUI. Most handlers catch exceptions and show them in a message box so they do not
' escape the event.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports Westwind.Utilities.Configuration

Imports DevExpress.XtraReports.UI
Imports RenleTro.Logger
Imports RenleTro.Windows.Forms
Imports System.IO
Imports RenleTro.GardeNix.Nodes

Imports System.ServiceModel
Imports RenleTro.GardeNix

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the connection string in TestDatabaseConnection. If it is Nothing when a test runs,
    ''' the call throws and the outer Catch there shows the message.
    ''' </summary>
    Private m_DBControl As DBControl
    Private m_ConnectionString As String
    ''' <summary>
    ''' Changed only by a connection test that opened successfully.
    ''' </summary>
    Private m_TestedConnectionString As String
    ''' <summary>
    ''' Written by both reader option handlers before SetReaderGUI runs.
    ''' </summary>
    Private m_ReaderType As String

#Region "Form Helper Subs"

    ''' <summary>
    ''' Store the reader settings in the configuration
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveReaderSettings()
        ' Any state other than optRG900 checked is saved as Impinj. RG900 stores one power value
        ' from nudPower. Impinj stores an address plus four antenna flags, powers and
        ' sensitivities.
        If optRG900.Checked Then
            App.Configuration.ReaderType = "RG900"
            App.Configuration.RG900SerialNumber = txtRG900SN.Text
            ' nudPower.Value is a Decimal, so it is converted to the Double the setting holds.
            App.Configuration.Antenna1Power = System.Convert.ToDouble(nudPower.Value)
        Else
            App.Configuration.ReaderType = "Impinj"
            App.Configuration.ReaderAddress = txtSetupIPAddress.Text.Trim()
            App.Configuration.Ant1Enabled = chkAntenna1.Checked
            App.Configuration.Ant2Enabled = chkAntenna2.Checked
            App.Configuration.Ant3Enabled = chkAntenna3.Checked
            App.Configuration.Ant4Enabled = chkAntenna4.Checked
            ' With no item selected, SelectedItem is Nothing and ToString throws. Nothing here
            ' catches it, so the caller receives the exception. CDbl parses using the current
            ' culture.
            App.Configuration.Antenna1Power = CDbl(cmbTx1Power.SelectedItem.ToString())
            App.Configuration.Antenna2Power = CDbl(cmbTx2Power.SelectedItem.ToString())
            App.Configuration.Antenna3Power = CDbl(cmbTx3Power.SelectedItem.ToString())
            App.Configuration.Antenna4Power = CDbl(cmbTx4Power.SelectedItem.ToString())
            App.Configuration.Ant1Sensitivity = CInt(cmbAnt1Sens.SelectedItem.ToString())
            App.Configuration.Ant2Sensitivity = CInt(cmbAnt2Sens.SelectedItem.ToString())
            App.Configuration.Ant3Sensitivity = CInt(cmbAnt3SEns.SelectedItem.ToString())
            App.Configuration.Ant4Sensitivity = CInt(cmbAnt4Sens.SelectedItem.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Try to open a connection with the entered database settings
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TestDatabaseConnection()
        Try
            ' This runs outside the inner Try, so a failure while building the string reaches the
            ' outer Catch and shows as a plain MsgBox.
            Dim connectionString As String = m_DBControl.CreateConnectionString(txtServerName.Text, txtDatabaseName.Text, txtUserID.Text, txtPassword.Text)

            Try
                ' Using disposes the connection even when Open throws. The explicit Close only
                ' ends the successful path early.
                Using conn As New SqlConnection()
                    conn.ConnectionString = connectionString
                    conn.Open()
                    conn.Close()
                End Using

                ' This is reached only after Open succeeded, so a failed test leaves m_TestedConnectionString
                ' unchanged.
                m_TestedConnectionString = m_ConnectionString
                BigMessageBox.Show("Connection successful", "Database Connection Test", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))

            Catch sqlEx As SqlException
                BigMessageBox.Show(sqlEx.Message, "SQL Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))

            Catch ex As Exception
                BigMessageBox.Show(ex.Message, "Error Saving Email Settings", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            End Try

        Catch exception1 As Exception
            MsgBox(exception1.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Update the enabled status of the email settings controls
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateEmailSettingsStatus()

#If DemoR2 = 1 Then
        ' Builds compiled with DemoR2 = 1 leave the email controls in whatever state they already
        ' have.
        Exit Sub
#End If

        Try
            ' Each label and box follows the checkbox, so call this again whenever the checkbox
            ' changes.
            lblFromAdrs.Enabled = chkEnableEmailNotifications.Checked
            txtFromAddress.Enabled = chkEnableEmailNotifications.Checked
            lblToAddress.Enabled = chkEnableEmailNotifications.Checked
            txtToAddress.Enabled = chkEnableEmailNotifications.Checked
            lblSMTPServerName.Enabled = chkEnableEmailNotifications.Checked
            txtSMTPServerName.Enabled = chkEnableEmailNotifications.Checked
            lblEmailUser.Enabled = chkEnableEmailNotifications.Checked
            lblEmailPW.Enabled = chkEnableEmailNotifications.Checked
            txtServerUser.Enabled = chkEnableEmailNotifications.Checked
            txtServerPW.Enabled = chkEnableEmailNotifications.Checked
            lblSubject.Enabled = chkEnableEmailNotifications.Checked
            txtSubject.Enabled = chkEnableEmailNotifications.Checked

        Catch ex As Exception
           AppLogger.LogMsgUncond(LogLevel.ERRor, "Error updating email setting status: " & ex.Message, New Object() {})
        End Try

    End Sub

    ''' <summary>
    ''' Store the entered email settings and send a test email
    ''' to verify them
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub VerifyOverriddenFields()

#If DemoR2 = 1 Then
        Exit Sub
#End If

        Try
            ' A blank or whitespace-only box keeps the value already in the configuration, so
            ' blanking a field never clears a stored setting.
            If Trim(txtSMTPServerName.Text) <> "" Then
                App.Configuration.Email_SMTPServerName = txtSMTPServerName.Text
            End If

            If Trim(txtFromAddress.Text) <> "" Then
                App.Configuration.Email_FromAddress = txtFromAddress.Text
            End If

            If Trim(txtToAddress.Text) <> "" Then
                App.Configuration.Email_ToAddress = txtToAddress.Text
            End If

            If Trim(txtSubject.Text) <> "" Then
                App.Configuration.Email_Subject = txtSubject.Text
            End If

            If Trim(txtServerPW.Text) <> "" Then
                ' User and password are stored trimmed. The other fields are stored as typed and
                ' trimmed only when copied to the mail object below.
                App.Configuration.Email_ServerPW = txtServerPW.Text.Trim
            End If

            If Trim(txtServerUser.Text) <> "" Then
                App.Configuration.Email_ServerUser = txtServerUser.Text.Trim
            End If

            Dim zm_clsEM As clsElectronicMail

            ' The choice rests on the text boxes, not the configuration. For example, blank boxes
            ' with credentials saved earlier still produce the server-only constructor. Both
            ' non-blank selects the authenticated form on port 587.
            If (txtServerUser.Text.Trim() <> "") And (txtServerPW.Text.Trim <> "") Then

                zm_clsEM = New clsElectronicMail(App.Configuration.Email_SMTPServerName, App.Configuration.Email_ServerUser, App.Configuration.Email_ServerPW, 587)

            Else

                zm_clsEM = New clsElectronicMail(App.Configuration.Email_SMTPServerName)

            End If

            ' Set again after the constructor so the mail object carries the configured server in
            ' both branches.
            zm_clsEM.SMTPServer = App.Configuration.Email_SMTPServerName
            zm_clsEM.ToAddr = App.Configuration.Email_ToAddress.Trim
            zm_clsEM.FromAddr = App.Configuration.Email_FromAddress.Trim
            zm_clsEM.Subject = App.Configuration.Email_Subject.Trim
            zm_clsEM.Msg = "Nothing"

            ' A False result shows nothing. Only exceptions reach the error box and the log.
            If zm_clsEM.SendEmail("Nothing") = True Then
                BigMessageBox.Show("Email settings verified", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
            End If
        Catch ex As Exception
            BigMessageBox.Show(ex.Message, "Error Saving Email Settings", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
           AppLogger.LogMsgUncond(LogLevel.ERRor, "Error testing email settings: " & ex.Message, New Object() {})
        End Try

    End Sub
#End Region

#Region "Form Event Handlers"
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Settings are stored and the dialog closes only when ValidateEntries returns True;
            ' otherwise the entered values stay open for editing.
            If ValidateEntries() Then
                SaveToIniFile()

                ' DialogResult is set before Close so the code that called ShowDialog receives OK.
                DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If

        Catch exception1 As Exception
            MsgBox(exception1.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
#End Region

#Region "Email Settings Tab"

    Private Sub TestSQLConnection_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            btnSQLTest.Enabled = False
            TestDatabaseConnection()
            btnSQLTest.Enabled = True
        Catch exception1 As Exception
            MsgBox(exception1.Message)
        End Try
    End Sub

#End Region

#Region "Hardware Setup Tab"

    Private Sub BrowseForToolFileLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        Try
                ' The path is taken only on OK. fbd is shared with the photo path browser, so on
                ' Cancel its SelectedPath can be a folder picked there.
                If fbd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    txtToolFileLocation.Text = fbd.SelectedPath
                End If

        Catch exception1 As Exception
            MsgBox(exception1.Message)
        End Try

    End Sub

    Private Sub btnAutoConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutoConfig.Click
        ' Port names come from the system. An empty array means the loop does not run.
        Dim ports As String() = SerialPort.GetPortNames()
        Dim port As String

        Try

            ' This is a culture string sort, not a numeric one, so COM10 comes before COM2.
            Array.Sort(Of String)(ports)

            For Each port In ports

                Try


                Catch exception1 As Exception

                End Try

            Next

            MsgBox("Reader Available")

        Catch exception1 As Exception
            MsgBox(exception1.Message)
        End Try

    End Sub

#End Region

#Region "Database Settings Tab"

    ''' <summary>
    ''' Test the connection string to see if the server can be
    ''' reached
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSQLTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSQLTest.Click
        Try
            ' The button is disabled so a second click cannot start another test while this one
            ' runs. TestDatabaseConnection catches its own errors, so the re-enable normally runs.
            btnSQLTest.Enabled = False
            TestDatabaseConnection()
            btnSQLTest.Enabled = True
        Catch exception1 As Exception
            ' Shows the full exception text, including the stack, unlike the Message shown by
            ' other handlers.
            MsgBox(exception1.ToString)
        End Try
    End Sub

#End Region

#Region "PC Media Settings Tab"

    Private Sub btnBrowseForPhotoLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseForPhotoLocation.Click

        ' fbd is shared with the tool file browser, so this dialog can open at the folder last
        ' chosen there. No Try surrounds this call.
        If fbd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtPCMediaStoragePath.Text = fbd.SelectedPath
        End If

    End Sub

#End Region

    Private Sub LoggingLevel_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLogLevel.SelectedIndexChanged

        Try
            ' This also fires when the selected index is changed from code, not only when the user
            ' picks an item.
            SetLoggingLevel()
        Catch exception1 As Exception
            MsgBox(exception1.Message)
        End Try

    End Sub

    Private Sub BrowseForLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogoSelection.Click

        Dim Result As String = ""

        ' Opens in the application's folder unless a configured logo file exists, in which case
        ' that file is preselected.
        ofd.InitialDirectory = My.Application.Info.DirectoryPath

        If IO.File.Exists(App.Configuration.CompanyLogoPath) Then
            ofd.FileName = App.Configuration.CompanyLogoPath
        End If

        ' The entries come in description and pattern pairs, giving five filters. PNG is shown
        ' first.
        ofd.Filter = "pngs|*.png|jpegs|*.jpg|Bitmaps|*.bmp|GIFs|*.gif|all files|*.*"

        ' The file is taken only on OK. On Cancel, FileName keeps the preselected or previous path.
        If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Result = ofd.FileName

            txtlogoFile.Text = Result
        End If
    End Sub

    ''' <summary>
    ''' When the selection moves between the two buttons, both handlers can fire. Each sets
    ''' m_ReaderType to the same value, but SetReaderGUI then runs twice.
    ''' </summary>
    Private Sub optRG900_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optRG900.CheckedChanged
        If optRG900.Checked Then
            m_ReaderType = "RG900"
        Else
            m_ReaderType = "Impinj"
        End If

        SetReaderGUI()
    End Sub

    Private Sub optImpinj_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optImpinj.CheckedChanged
        ' This mirrors optRG900_CheckedChanged, so either handler alone leaves m_ReaderType
        ' matching the checked button.
        If optImpinj.Checked Then
            m_ReaderType = "Impinj"
        Else
            m_ReaderType = "RG900"
        End If

        SetReaderGUI()

    End Sub

    Private Sub btnClearLicense_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearLicense.Click
        ' Only the text box is cleared. No stored license value changes here.
        txtLicenseKey.Text = String.Empty
    End Sub

    Private Sub ShowLicenseStatus(ByVal isValid As Boolean)
        ' Only the label text changes. The validity itself is decided by the caller.
        If isValid Then

            lblValidLicense.Text = "Valid License"

        Else
            lblValidLicense.Text = "Invalid License"
        End If

    End Sub

End Class
