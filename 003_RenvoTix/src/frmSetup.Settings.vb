Imports RenleTro.Windows.Forms
Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    Private Sub frmSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' m_DBControl must be created before LoadSettings runs, because LoadSettings builds the connection
        ' string with it.
        Try
            'initalize db object
            m_DBControl = New DBControl

            tpReadersUHF.Text = MultiLanguage.Translate(LanguageSection.SetupFormUHFReaderTabCaption)

            'load the ini file values
            LoadSettings()
        Catch ex As Exception
            MsgBox(MultiLanguage.Translate(LanguageSection.ErrorLoading) & ex.Message)
        End Try
    End Sub

    Private Sub ShowCalSetupScreen(s As Object, e As EventArgs)
        If ShowActivationPage = True Then
            tcSetup.SelectedTab = tpActivation
            tpActivation.Show()
            tpActivation.Focus()
        End If
    End Sub

    Private Sub LoadSettings()
        ' When EnableTranslations is False nothing is loaded and every control keeps its designer
        ' value.
        If (EnableTranslations = True) Then
            Try
                txtCartId.Text = App.Configuration.StationID
                ' The stored ID type is upper-cased before it is matched. An unknown or empty
                ' value falls back to bar code, so one radio button is always checked.
                Select Case App.Configuration.EmployeeIDType.ToUpper
                    Case LanguageSection.BarCode
                        rbBarCode.Checked = True
                    Case LanguageSection.RFID
                        rbRFID.Checked = True
                    Case LanguageSection.OCR
                        rbOCR.Checked = True
                    Case Else
                        rbBarCode.Checked = True
                End Select

                If App.Configuration.StationType = "RENVOTIX" Then
                    rbFENROZAMonitor.Checked = True
                Else
                    rbToolCrib.Checked = True
                End If
                ' Any exception from here down is caught at the end of this method, and every
                ' field after the failing line stays unloaded.
                chkFullScreen.Checked = App.Configuration.FullScreen
                chkDemoMode.Checked = App.Configuration.DemoMode

                'barcode scanner model
                txtBarCodeModel.Text = App.Configuration.BarCodeModel

                'load the reader settings
                GetReaderSettings()

                txtServerName.Text = App.Configuration.DBServerName
                txtDatabaseName.Text = App.Configuration.DBName
                txtUserID.Text = App.Configuration.DBUserID
                txtPassword.Text = App.Configuration.DBPassWord

                'tool file settings
                txtToolFileLocation.Text = App.Configuration.ToolFilePath
                txtToolFileName.Text = App.Configuration.ToolFileName

                'sql connection
                m_ConnectionString = m_DBControl.CreateConnectionString(txtServerName.Text, txtDatabaseName.Text, txtUserID.Text, txtPassword.Text)

                chkUseWorkPackages.Checked = App.Configuration.UseWorkPackage

                'automated photos
                chkUseCamera.Checked = App.Configuration.UseCamera
                'camera name
                txtCameraName.Text = App.Configuration.CameraName
                'location of where the images are stored
                txtCameraMediaPath.Text = App.Configuration.CameraMediaStoragePath
                'location of where the videos are stored
                txtCameraVideoPath.Text = App.Configuration.CameraVideoStoragePath

                'the location of where the media files are stored for pc login/out
                txtPCMediaStoragePath.Text = App.Configuration.PCMediaStoragePath

                'the log level
                cboLogLevel.Text = App.Configuration.LogLevel

                'the timeout value for messages
                txtMessageTimOut.Text = App.Configuration.MessageTimeOutSeconds.ToString
                'the timeout value for the photo confirm screen
                txtPhotoTimeOut.Text = App.Configuration.PhotoTimeOutSeconds.ToString
                'begin "work day" date
                dtpBeginDate.Value = App.Configuration.BeginDate
                'end "work day" date
                dtpEndDate.Value = App.Configuration.EndDate

                'home screen logo
                txtlogoFile.Text = App.Configuration.CompanyLogoPath

                'calibration expire report email address
                txtCalEmailAddress.Text = App.Configuration.CalibrationRptEmailAddress

                'calibration expire report -- days before expire the report is run
                nudDaysB4Expire.Value = CType(App.Configuration.CalibrationChkDays, Decimal)

                txtActivationCode.Enabled = True
                txtLicenseKey.Enabled = True

                txtActivationCode.Text = App.Configuration.ActivationKey
                txtLicenseKey.Text = App.Configuration.LicenseKey

                '=========== email notifications
                'flag indicating if email notifcations are enabled
                chkEnableEmailNotifications.Checked = App.Configuration.Email_Enabled
                'name of the smtp server
                txtSMTPServerName.Text = App.Configuration.Email_SMTPServerName.Trim
                'from email address
                txtFromAddress.Text = App.Configuration.Email_FromAddress.Trim
                'to email address(es)
                txtToAddress.Text = App.Configuration.Email_ToAddress.Trim
                'subject of email
                txtSubject.Text = App.Configuration.Email_Subject.Trim
                'login user for email server
                txtServerUser.Text = App.Configuration.Email_ServerUser.Trim
                'email server login payword
                txtServerPW.Text = App.Configuration.Email_ServerPW.Trim

                'enable -- disable email notification controls
                UpdateEmailSettingsStatus()


            Catch ex As Exception
                MsgBox(ex.Message)
            End Try


        End If

    End Sub

    ''' <summary>
    ''' retrieve the reader settings stored in db and setup ux
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetReaderSettings()
        ' This method is called from LoadSettings inside its Try, but it has its own handler, so a
        ' reader error does not stop the database, camera or e-mail fields from loading.
        If (EnableTranslations = True) Then
            Try
                'determine which reader the user has
                m_ReaderType = App.Configuration.ReaderType.ToUpper

                'set the gui
                SetReaderGUI()

                '================= RG900 Settings start =======================================
                'sn
                txtRG900SN.Text = App.Configuration.RG900SerialNumber

                'power
                'load values into power cbo
                nudPower.Value = CType(App.Configuration.Antenna1Power, Decimal)
                ' The RG900 and Impinj fields are both filled whatever m_ReaderType is, so
                ' switching reader type on screen shows the stored values.
                cboComPort.Text = App.Configuration.ComPort

                '================= RG900 Settings end =================================================

                '================= Impinj settings start
                'reader ip address 
                txtSetupIPAddress.Text = App.Configuration.ReaderAddress

                'ant 1
                chkAntenna1.Checked = App.Configuration.Ant1Enabled
                'ant 2
                chkAntenna2.Checked = App.Configuration.Ant2Enabled
                'ant 3
                chkAntenna3.Checked = App.Configuration.Ant3Enabled
                'ant 4
                chkAntenna4.Checked = App.Configuration.Ant4Enabled

                ' The power list and the stored power are both turned into text with
                ' Double.ToString under the current culture, so the default text matches a list
                ' entry.
                Dim strPower As String
                Dim dblPower As Double
                Dim intSensor As Integer

                'setup the power setting -- 13 to 30
                dblPower = 13.0
                ' This gives 35 entries: 13, 13.5, 14 ... 30. Stepping by 0.5 is exact in binary,
                ' so 30 is reached and included.
                While dblPower <= 30
                    strPower = dblPower.ToString
                    'ant 1
                    cmbTx1Power.Items.Add(strPower)
                    'ant 2
                    cmbTx2Power.Items.Add(strPower)
                    'ant 3
                    cmbTx3Power.Items.Add(strPower)
                    'ant 4
                    cmbTx4Power.Items.Add(strPower)

                    ' Each call adds the full set of items again. It does not clear the lists
                    ' first.
                    dblPower = dblPower + 0.5
                End While

                ' This gives 70 sensitivity entries, from -70 to -1. These are added as Integer
                ' items, not strings.
                intSensor = -70
                While intSensor <= -1
                    'ant1
                    cmbAnt1Sens.Items.Add(intSensor)
                    'ant2
                    cmbAnt2Sens.Items.Add(intSensor)
                    'ant3
                    cmbAnt3SEns.Items.Add(intSensor)
                    'ant4
                    cmbAnt4Sens.Items.Add(intSensor)

                    intSensor += 1
                End While

                'set default values
                cmbTx1Power.Text = App.Configuration.Antenna1Power.ToString
                ' These set the text, not the selected index, so a stored value that is not in the
                ' list still shows as typed.
                cmbTx2Power.Text = App.Configuration.Antenna2Power.ToString
                cmbTx3Power.Text = App.Configuration.Antenna3Power.ToString
                cmbTx4Power.Text = App.Configuration.Antenna4Power.ToString

                cmbAnt1Sens.Text = App.Configuration.Ant1Sensitivity.ToString
                cmbAnt2Sens.Text = App.Configuration.Ant2Sensitivity.ToString
                cmbAnt3SEns.Text = App.Configuration.Ant3Sensitivity.ToString
                cmbAnt4Sens.Text = App.Configuration.Ant4Sensitivity.ToString

            Catch ex As Exception
                MsgBox("Error retrieving reader settings " & ex.ToString, MsgBoxStyle.Critical, "Error")
            End Try


        End If

    End Sub

    ''' <summary>
    ''' show the reader ux seetings based on the reader selected by FENROZA user
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetReaderGUI()

        'hide the reader setting groups and show the reader type box
        gbReaderType.Visible = True
        gbRG900.Visible = False
        gbImpinj.Visible = False

        'show rg900 settings
        If m_ReaderType = "RG900" Then
            'set the rb
            optRG900.Checked = True
            gbRG900.Visible = True
            gbImpinj.Visible = False
        Else
            'Impinj R420
            optImpinj.Checked = True
            gbRG900.Visible = False
            gbImpinj.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' check for required entry fields
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ValidateEntries() As Boolean
        ' Each check stops at the first failure, shows its message and moves focus to the bad
        ' field.
        Try
            'validate cart id
            If String.IsNullOrEmpty(txtCartId.Text.Trim) Then
                ' A station ID that is blank or only spaces is allowed if the user confirms it.
                ' SaveToIniFile then stores it trimmed, as an empty string.
                Dim s As DialogResult = BigMessageBox.Show("Are you sure you want to leave the stationID field blank?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                ' Answering No, or closing the box, counts as a refusal.
                If s <> DialogResult.Yes Then
                    txtCartId.Select()
                    Return False
                End If
            End If

            'validate photo timeout
            If Not IsNumeric(txtPhotoTimeOut.Text) Then
                ' IsNumeric also accepts decimals and exponents. For example, "12.7" passes and
                ' becomes 13 in the range check, and "1e3" becomes 1000 and is then rejected.
                BigMessageBox.Show("Invalid photo timeout setting.  Timeout must be in the range of 0 to 30", "Error", MessageBoxButtons.OK)
                txtPhotoTimeOut.Focus()
                Return False
            End If

            'check if photo timeout within range
            If CType(txtPhotoTimeOut.Text, Integer) < 0 Or CType(txtPhotoTimeOut.Text, Integer) > 30 Then
                BigMessageBox.Show("Invalid photo timeout setting.  Timeout must be in the range of 0 to 30", "Error", MessageBoxButtons.OK)
                txtPhotoTimeOut.Focus()
                Return False
            End If

            'validate msg timeout
            If Not IsNumeric(txtMessageTimOut.Text) Then
                BigMessageBox.Show("Invalid Message timeout setting.  Timeout must be in the range of 0 to 30", "Error", MessageBoxButtons.OK)
                txtMessageTimOut.Focus()
                Return False
            End If
            'check if message timeout within range
            If CType(txtMessageTimOut.Text, Integer) < 0 Or CType(txtMessageTimOut.Text, Integer) > 30 Then
                BigMessageBox.Show("Invalid Message timeout setting.  Timeout must be in the range of 0 to 30", "Error", MessageBoxButtons.OK)
                txtMessageTimOut.Focus()
                Return False
            End If

            'validate being and end dates for display of work package
            If dtpEndDate.Value <= dtpBeginDate.Value Then
                BigMessageBox.Show("The end date must be later than the begin date", "Error", MessageBoxButtons.OK)
                dtpBeginDate.Focus()
                Return False
            End If

            Return True

        Catch ex As Exception
            ' Any unexpected error counts as failed validation.
            MsgBox(ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' update the config file
    ''' with each of the fenroza setting values
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveToIniFile()
        ' When EnableTranslations is False nothing is assigned and the file is not written,
        ' because the Finally is inside this If.
        If (EnableTranslations = True) Then
            Try


                With App.Configuration
                    'save the station id
                    App.Configuration.StationID = txtCartId.Text.Trim

                    'id type
                    If rbRFID.Checked Then
                        .EmployeeIDType = LanguageSection.RFID
                    End If
                    If rbBarCode.Checked Then
                        .EmployeeIDType = LanguageSection.BarCode
                    End If
                    If rbOCR.Checked Then
                        .EmployeeIDType = LanguageSection.OCR
                    End If


                    'station type
                    If rbFENROZAMonitor.Checked Then
                        .StationType = LanguageSection.MonitorStationType
                    Else
                        .StationType = LanguageSection.ToolCribStationType
                    End If

                    'demo mode
                    .DemoMode = chkDemoMode.Checked

                    'fullscreen
                    .FullScreen = chkFullScreen.Checked

                    'barcode scanner model
                    .BarCodeModel = txtBarCodeModel.Text

                    'save the reader data
                    SaveReaderSettings()

                    'sql config
                    .DBServerName = txtServerName.Text
                    .DBName = txtDatabaseName.Text
                    .DBUserID = txtUserID.Text
                    .DBPassWord = txtPassword.Text
                    ' The saved connection string is rebuilt from the text boxes, so it always
                    ' matches the four DB fields saved above.
                    .SQLConnectionString = m_DBControl.CreateConnectionString(txtServerName.Text, txtDatabaseName.Text, txtUserID.Text, txtPassword.Text)

                    'work
                    .UseWorkPackage = chkUseWorkPackages.Checked

                    'automated media capture 
                    'enabled flag
                    .UseCamera = chkUseCamera.Checked
                    'the source of a camera
                    .CameraName = txtCameraName.Text
                    'the location of where the images will be saved after downloaded from a camera
                    .CameraMediaStoragePath = txtCameraMediaPath.Text
                    'the location of where the video will be saved after downloaded from a camera
                    .CameraVideoStoragePath = txtCameraVideoPath.Text
                    'the root location of where the media data for the stationlogin/out media files will be saved 
                    .PCMediaStoragePath = txtPCMediaStoragePath.Text

                    'the log level
                    If cboLogLevel.SelectedIndex >= 0 Then
                        .LogLevel = cboLogLevel.SelectedItem.ToString.ToUpper

                        ' This runs only after .LogLevel holds the new value.
                        Globals.SetLoggingLevel()
                    End If

                    'the message timeout
                    .MessageTimeOutSeconds = CType(txtMessageTimOut.Text, Integer)
                    'the timeout for the photo confirm screen
                    .PhotoTimeOutSeconds = CType(txtPhotoTimeOut.Text, Integer)

                    'begin "work day" epoch
                    .BeginDate = dtpBeginDate.Value
                    'end "work day" epoch
                    .EndDate = dtpEndDate.Value

                    'enterprise logo file
                    .CompanyLogoPath = txtlogoFile.Text

                    'calibration report days b4 expire
                    .CalibrationChkDays = Convert.ToInt32(nudDaysB4Expire.Value)
                    .CalibrationRptEmailAddress = txtCalEmailAddress.Text.Trim

                    '=========== email notifications
                    'flag indicating if email notifcations are enabled
                    .Email_Enabled = chkEnableEmailNotifications.Checked
                    'name of the smtp server
                    .Email_SMTPServerName = txtSMTPServerName.Text.Trim
                    'from email address
                    .Email_FromAddress = txtFromAddress.Text.Trim
                    'to email address(es)
                    .Email_ToAddress = txtToAddress.Text.Trim
                    'subject of email
                    .Email_Subject = txtSubject.Text.Trim
                    'login user for email server
                    .Email_ServerUser = txtServerUser.Text.Trim
                    'email server login payword
                    .Email_ServerPW = txtServerPW.Text.Trim
                End With

                'enable -- disable email notification controls
                UpdateEmailSettingsStatus()

                'license activation key
                App.Configuration.ActivationKey = txtActivationCode.Text
                'license key
                App.Configuration.LicenseKey = txtLicenseKey.Text

                'check the type of reader and save the licens details
                If App.Configuration.ReaderType.ToUpper = "RG900" Then
                    App.Configuration.RG900LicenseKey = txtLicenseKey.Text
                Else
                    App.Configuration.ImpinjLicenseKey = txtLicenseKey.Text
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                'update ini file
                App.Configuration.Write()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' calls the email settings handler
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="q"></param>
    ''' <remarks></remarks>
    Private Sub EmailRadioButtonChanged(e As Object, q As EventArgs) Handles chkEnableEmailNotifications.CheckedChanged
        UpdateEmailSettingsStatus()
    End Sub

    ''' <summary>
    ''' send test email
    ''' </summary>
    ''' <param name="e"></param>
    ''' <param name="q"></param>
    ''' <remarks></remarks>
    Private Sub SendTestEmail(e As Object, q As EventArgs) Handles btnSendTestEmail.Click
        ' The button stays disabled while the send runs on the UI thread. This blocks repeat
        ' clicks until it returns.
        Cursor = Cursors.WaitCursor
        btnSendTestEmail.Enabled = False
        'send the test email
        VerifyOverriddenFields()
        btnSendTestEmail.Enabled = True
        Cursor = Cursors.Default
    End Sub
End Class
