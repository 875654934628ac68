Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        Me.tcSetup = New System.Windows.Forms.TabControl
        Me.tpGeneral = New System.Windows.Forms.TabPage
        Me.txtBarCodeModel = New System.Windows.Forms.TextBox
        Me.lblBarCodeModel = New System.Windows.Forms.Label
        Me.gbSetupType = New System.Windows.Forms.GroupBox
        Me.rbFENROZAMonitor = New System.Windows.Forms.RadioButton
        Me.rbToolCrib = New System.Windows.Forms.RadioButton
        Me.chkFullScreen = New System.Windows.Forms.CheckBox
        Me.chkDemoMode = New System.Windows.Forms.CheckBox
        Me.gbIDType = New System.Windows.Forms.GroupBox
        Me.rbOCR = New System.Windows.Forms.RadioButton
        Me.rbBarCode = New System.Windows.Forms.RadioButton
        Me.rbRFID = New System.Windows.Forms.RadioButton
        Me.lblCartId = New System.Windows.Forms.Label
        Me.txtCartId = New System.Windows.Forms.TextBox
        Me.tpDatabase = New System.Windows.Forms.TabPage
        Me.chkUseWorkPackages = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.txtDatabaseName = New System.Windows.Forms.TextBox
        Me.txtServerName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnSQLTest = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtToolFileName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.txtToolFileLocation = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tpCameraSetup = New System.Windows.Forms.TabPage
        Me.txtCameraVideoPath = New System.Windows.Forms.TextBox
        Me.lblCameraVideoFiles = New System.Windows.Forms.Label
        Me.txtCameraMediaPath = New System.Windows.Forms.TextBox
        Me.lblCameraFilePath = New System.Windows.Forms.Label
        Me.txtCameraName = New System.Windows.Forms.TextBox
        Me.lblDeviceName = New System.Windows.Forms.Label
        Me.chkUseCamera = New System.Windows.Forms.CheckBox
        Me.lblPCStoragePath = New System.Windows.Forms.Label
        Me.btnBrowseForPhotoLocation = New System.Windows.Forms.Button
        Me.txtPCMediaStoragePath = New System.Windows.Forms.TextBox
        Me.btnVideoSource = New System.Windows.Forms.Button
        Me.tpEmail = New System.Windows.Forms.TabPage
        Me.txtServerPW = New System.Windows.Forms.TextBox
        Me.lblEmailPW = New System.Windows.Forms.Label
        Me.txtServerUser = New System.Windows.Forms.TextBox
        Me.lblEmailUser = New System.Windows.Forms.Label
        Me.btnSendTestEmail = New System.Windows.Forms.Button
        Me.chkEnableEmailNotifications = New System.Windows.Forms.CheckBox
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.lblSubject = New System.Windows.Forms.Label
        Me.txtToAddress = New System.Windows.Forms.TextBox
        Me.lblToAddress = New System.Windows.Forms.Label
        Me.txtFromAddress = New System.Windows.Forms.TextBox
        Me.lblFromAdrs = New System.Windows.Forms.Label
        Me.txtSMTPServerName = New System.Windows.Forms.TextBox
        Me.lblSMTPServerName = New System.Windows.Forms.Label
        Me.tpMisc = New System.Windows.Forms.TabPage
        Me.gbCalExpireRpt = New System.Windows.Forms.GroupBox
        Me.nudDaysB4Expire = New System.Windows.Forms.NumericUpDown
        Me.lblDayBeforeExpire = New System.Windows.Forms.Label
        Me.txtCalEmailAddress = New System.Windows.Forms.TextBox
        Me.lblCalRptSendTo = New System.Windows.Forms.Label
        Me.btnLogoSelection = New System.Windows.Forms.Button
        Me.txtlogoFile = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpBeginDate = New System.Windows.Forms.DateTimePicker
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboLogLevel = New System.Windows.Forms.ComboBox
        Me.lblLogLevel = New System.Windows.Forms.Label
        Me.txtPhotoTimeOut = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtMessageTimOut = New System.Windows.Forms.TextBox
        Me.lblMessage = New System.Windows.Forms.Label
        Me.tpActivation = New System.Windows.Forms.TabPage
        Me.lblValidLicense = New System.Windows.Forms.Label
        Me.btnCheckLicense = New System.Windows.Forms.Button
        Me.btnClearLicense = New System.Windows.Forms.Button
        Me.txtLicenseKey = New System.Windows.Forms.TextBox
        Me.txtActivationCode = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tpReadersUHF = New System.Windows.Forms.TabPage
        Me.gbRG900 = New System.Windows.Forms.GroupBox
        Me.lblReaderPower = New System.Windows.Forms.Label
        Me.nudPower = New System.Windows.Forms.NumericUpDown
        Me.txtRG900SN = New System.Windows.Forms.TextBox
        Me.lblRG900SN = New System.Windows.Forms.Label
        Me.chkUseUSB_UHF = New System.Windows.Forms.CheckBox
        Me.btnAutoConfig = New System.Windows.Forms.Button
        Me.cboComPort = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.gbImpinj = New System.Windows.Forms.GroupBox
        Me.lblAnt4Sens = New System.Windows.Forms.Label
        Me.chkAntenna4 = New System.Windows.Forms.CheckBox
        Me.cmbAnt4Sens = New System.Windows.Forms.ComboBox
        Me.cmbTx4Power = New System.Windows.Forms.ComboBox
        Me.lblAntenna4Pwr = New System.Windows.Forms.Label
        Me.lblAnt3Sens = New System.Windows.Forms.Label
        Me.chkAntenna3 = New System.Windows.Forms.CheckBox
        Me.cmbAnt3SEns = New System.Windows.Forms.ComboBox
        Me.cmbTx3Power = New System.Windows.Forms.ComboBox
        Me.lblAnt3Pwr = New System.Windows.Forms.Label
        Me.lblAnt2Sens = New System.Windows.Forms.Label
        Me.cmbAnt2Sens = New System.Windows.Forms.ComboBox
        Me.cmbTx2Power = New System.Windows.Forms.ComboBox
        Me.lblAnt2Pwr = New System.Windows.Forms.Label
        Me.chkAntenna2 = New System.Windows.Forms.CheckBox
        Me.cmbAnt1Sens = New System.Windows.Forms.ComboBox
        Me.cmbTx1Power = New System.Windows.Forms.ComboBox
        Me.lblAntenna1Sens = New System.Windows.Forms.Label
        Me.lblAntenna1Pwr = New System.Windows.Forms.Label
        Me.chkAntenna1 = New System.Windows.Forms.CheckBox
        Me.txtSetupIPAddress = New System.Windows.Forms.TextBox
        Me.lblImpjIPAddress = New System.Windows.Forms.Label
        Me.gbReaderType = New System.Windows.Forms.GroupBox
        Me.optImpinj = New System.Windows.Forms.RadioButton
        Me.optRG900 = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.tcSetup.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.gbSetupType.SuspendLayout()
        Me.gbIDType.SuspendLayout()
        Me.tpDatabase.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tpCameraSetup.SuspendLayout()
        Me.tpEmail.SuspendLayout()
        Me.tpMisc.SuspendLayout()
        Me.gbCalExpireRpt.SuspendLayout()
        CType(Me.nudDaysB4Expire, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpActivation.SuspendLayout()
        Me.tpReadersUHF.SuspendLayout()
        Me.gbRG900.SuspendLayout()
        CType(Me.nudPower, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbImpinj.SuspendLayout()
        Me.gbReaderType.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcSetup
        '
        Me.tcSetup.Controls.Add(Me.tpGeneral)
        Me.tcSetup.Controls.Add(Me.tpDatabase)
        Me.tcSetup.Controls.Add(Me.tpCameraSetup)
        Me.tcSetup.Controls.Add(Me.tpEmail)
        Me.tcSetup.Controls.Add(Me.tpMisc)
        Me.tcSetup.Controls.Add(Me.tpActivation)
        Me.tcSetup.Controls.Add(Me.tpReadersUHF)
        Me.tcSetup.Dock = System.Windows.Forms.DockStyle.Top
        Me.tcSetup.Location = New System.Drawing.Point(0, 0)
        Me.tcSetup.Name = My.MyStrings.L_52
        Me.tcSetup.SelectedIndex = 0
        Me.tcSetup.Size = New System.Drawing.Size(442, 273)
        Me.tcSetup.TabIndex = 0
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.txtBarCodeModel)
        Me.tpGeneral.Controls.Add(Me.lblBarCodeModel)
        Me.tpGeneral.Controls.Add(Me.gbSetupType)
        Me.tpGeneral.Controls.Add(Me.chkFullScreen)
        Me.tpGeneral.Controls.Add(Me.chkDemoMode)
        Me.tpGeneral.Controls.Add(Me.gbIDType)
        Me.tpGeneral.Controls.Add(Me.lblCartId)
        Me.tpGeneral.Controls.Add(Me.txtCartId)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tpGeneral.Name = My.MyStrings.L_53
        Me.tpGeneral.Size = New System.Drawing.Size(434, 247)
        Me.tpGeneral.TabIndex = 4
        Me.tpGeneral.Text = My.MyStrings.L_54
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'txtBarCodeModel
        '
        Me.txtBarCodeModel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBarCodeModel.Location = New System.Drawing.Point(114, 152)
        Me.txtBarCodeModel.Name = My.MyStrings.L_55
        Me.txtBarCodeModel.Size = New System.Drawing.Size(157, 20)
        Me.txtBarCodeModel.TabIndex = 13
        Me.txtBarCodeModel.Visible = False
        '
        'lblBarCodeModel
        '
        Me.lblBarCodeModel.AutoSize = True
        Me.lblBarCodeModel.Location = New System.Drawing.Point(19, 155)
        Me.lblBarCodeModel.Name = My.MyStrings.L_56
        Me.lblBarCodeModel.Size = New System.Drawing.Size(89, 13)
        Me.lblBarCodeModel.TabIndex = 12
        Me.lblBarCodeModel.Text = My.MyStrings.L_57
        Me.lblBarCodeModel.Visible = False
        '
        'gbSetupType
        '
        Me.gbSetupType.Controls.Add(Me.rbFENROZAMonitor)
        Me.gbSetupType.Controls.Add(Me.rbToolCrib)
        Me.gbSetupType.Location = New System.Drawing.Point(16, 86)
        Me.gbSetupType.Name = My.MyStrings.L_58
        Me.gbSetupType.Size = New System.Drawing.Size(174, 45)
        Me.gbSetupType.TabIndex = 11
        Me.gbSetupType.TabStop = False
        Me.gbSetupType.Text = My.MyStrings.L_59
        Me.TT.SetToolTip(Me.gbSetupType, My.MyStrings.L_60)
        '
        'rbFENROZAMonitor
        '
        Me.rbFENROZAMonitor.AutoSize = True
        Me.rbFENROZAMonitor.Checked = True
        Me.rbFENROZAMonitor.Location = New System.Drawing.Point(6, 17)
        Me.rbFENROZAMonitor.Name = My.MyStrings.L_61
        Me.rbFENROZAMonitor.Size = New System.Drawing.Size(85, 17)
        Me.rbFENROZAMonitor.TabIndex = 1
        Me.rbFENROZAMonitor.TabStop = True
        Me.rbFENROZAMonitor.Text = My.MyStrings.L_31
        Me.TT.SetToolTip(Me.rbFENROZAMonitor, My.MyStrings.L_62)
        Me.rbFENROZAMonitor.UseVisualStyleBackColor = True
        '
        'rbToolCrib
        '
        Me.rbToolCrib.AutoSize = True
        Me.rbToolCrib.Location = New System.Drawing.Point(103, 18)
        Me.rbToolCrib.Name = My.MyStrings.L_63
        Me.rbToolCrib.Size = New System.Drawing.Size(64, 17)
        Me.rbToolCrib.TabIndex = 0
        Me.rbToolCrib.Text = My.MyStrings.L_64
        Me.TT.SetToolTip(Me.rbToolCrib, My.MyStrings.L_65)
        Me.rbToolCrib.UseVisualStyleBackColor = True
        Me.rbToolCrib.Visible = False
        '
        'chkFullScreen
        '
        Me.chkFullScreen.AutoSize = True
        Me.chkFullScreen.Checked = True
        Me.chkFullScreen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFullScreen.Location = New System.Drawing.Point(13, 201)
        Me.chkFullScreen.Name = My.MyStrings.L_66
        Me.chkFullScreen.Size = New System.Drawing.Size(79, 17)
        Me.chkFullScreen.TabIndex = 10
        Me.chkFullScreen.Text = My.MyStrings.L_67
        Me.TT.SetToolTip(Me.chkFullScreen, My.MyStrings.L_68)
        Me.chkFullScreen.UseVisualStyleBackColor = True
        '
        'chkDemoMode
        '
        Me.chkDemoMode.AutoSize = True
        Me.chkDemoMode.Location = New System.Drawing.Point(99, 202)
        Me.chkDemoMode.Name = My.MyStrings.L_69
        Me.chkDemoMode.Size = New System.Drawing.Size(84, 17)
        Me.chkDemoMode.TabIndex = 9
        Me.chkDemoMode.Text = My.MyStrings.L_70
        Me.TT.SetToolTip(Me.chkDemoMode, My.MyStrings.L_71)
        Me.chkDemoMode.UseVisualStyleBackColor = True
        Me.chkDemoMode.Visible = False
        '
        'gbIDType
        '
        Me.gbIDType.Controls.Add(Me.rbOCR)
        Me.gbIDType.Controls.Add(Me.rbBarCode)
        Me.gbIDType.Controls.Add(Me.rbRFID)
        Me.gbIDType.Location = New System.Drawing.Point(16, 46)
        Me.gbIDType.Name = My.MyStrings.L_72
        Me.gbIDType.Size = New System.Drawing.Size(337, 34)
        Me.gbIDType.TabIndex = 4
        Me.gbIDType.TabStop = False
        Me.gbIDType.Text = My.MyStrings.L_73
        Me.TT.SetToolTip(Me.gbIDType, My.MyStrings.L_74)
        Me.gbIDType.Visible = False
        '
        'rbOCR
        '
        Me.rbOCR.AutoSize = True
        Me.rbOCR.Location = New System.Drawing.Point(273, 11)
        Me.rbOCR.Name = My.MyStrings.L_75
        Me.rbOCR.Size = New System.Drawing.Size(48, 17)
        Me.rbOCR.TabIndex = 2
        Me.rbOCR.TabStop = True
        Me.rbOCR.Text = My.MyStrings.L_76
        Me.rbOCR.UseVisualStyleBackColor = True
        Me.rbOCR.Visible = False
        '
        'rbBarCode
        '
        Me.rbBarCode.AutoSize = True
        Me.rbBarCode.Location = New System.Drawing.Point(176, 11)
        Me.rbBarCode.Name = My.MyStrings.L_77
        Me.rbBarCode.Size = New System.Drawing.Size(65, 17)
        Me.rbBarCode.TabIndex = 1
        Me.rbBarCode.Text = My.MyStrings.L_78
        Me.rbBarCode.UseVisualStyleBackColor = True
        '
        'rbRFID
        '
        Me.rbRFID.AutoSize = True
        Me.rbRFID.Checked = True
        Me.rbRFID.Location = New System.Drawing.Point(106, 11)
        Me.rbRFID.Name = My.MyStrings.L_79
        Me.rbRFID.Size = New System.Drawing.Size(50, 17)
        Me.rbRFID.TabIndex = 0
        Me.rbRFID.TabStop = True
        Me.rbRFID.Text = My.MyStrings.L_80
        Me.rbRFID.UseVisualStyleBackColor = True
        '
        'lblCartId
        '
        Me.lblCartId.AutoSize = True
        Me.lblCartId.Location = New System.Drawing.Point(13, 12)
        Me.lblCartId.Name = My.MyStrings.L_81
        Me.lblCartId.Size = New System.Drawing.Size(63, 13)
        Me.lblCartId.TabIndex = 2
        Me.lblCartId.Text = My.MyStrings.L_82
        '
        'txtCartId
        '
        Me.txtCartId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCartId.Location = New System.Drawing.Point(81, 10)
        Me.txtCartId.Name = My.MyStrings.L_83
        Me.txtCartId.Size = New System.Drawing.Size(302, 20)
        Me.txtCartId.TabIndex = 3
        '
        'tpDatabase
        '
        Me.tpDatabase.Controls.Add(Me.chkUseWorkPackages)
        Me.tpDatabase.Controls.Add(Me.GroupBox3)
        Me.tpDatabase.Controls.Add(Me.GroupBox2)
        Me.tpDatabase.Location = New System.Drawing.Point(4, 22)
        Me.tpDatabase.Name = My.MyStrings.L_84
        Me.tpDatabase.Size = New System.Drawing.Size(434, 247)
        Me.tpDatabase.TabIndex = 2
        Me.tpDatabase.Text = My.MyStrings.L_85
        Me.tpDatabase.UseVisualStyleBackColor = True
        '
        'chkUseWorkPackages
        '
        Me.chkUseWorkPackages.AutoSize = True
        Me.chkUseWorkPackages.Location = New System.Drawing.Point(12, 212)
        Me.chkUseWorkPackages.Name = My.MyStrings.L_86
        Me.chkUseWorkPackages.Size = New System.Drawing.Size(125, 17)
        Me.chkUseWorkPackages.TabIndex = 14
        Me.chkUseWorkPackages.Text = My.MyStrings.L_87
        Me.TT.SetToolTip(Me.chkUseWorkPackages, My.MyStrings.L_88)
        Me.chkUseWorkPackages.UseVisualStyleBackColor = True
        Me.chkUseWorkPackages.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtPassword)
        Me.GroupBox3.Controls.Add(Me.txtUserID)
        Me.GroupBox3.Controls.Add(Me.txtDatabaseName)
        Me.GroupBox3.Controls.Add(Me.txtServerName)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.btnSQLTest)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 10)
        Me.GroupBox3.Name = My.MyStrings.L_89
        Me.GroupBox3.Size = New System.Drawing.Size(353, 98)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = My.MyStrings.L_90
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(181, 70)
        Me.txtPassword.Name = My.MyStrings.L_91
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(108, 20)
        Me.txtPassword.TabIndex = 14
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(181, 31)
        Me.txtUserID.Name = My.MyStrings.L_92
        Me.txtUserID.Size = New System.Drawing.Size(108, 20)
        Me.txtUserID.TabIndex = 13
        '
        'txtDatabaseName
        '
        Me.txtDatabaseName.Location = New System.Drawing.Point(12, 70)
        Me.txtDatabaseName.Name = My.MyStrings.L_93
        Me.txtDatabaseName.Size = New System.Drawing.Size(139, 20)
        Me.txtDatabaseName.TabIndex = 12
        '
        'txtServerName
        '
        Me.txtServerName.Location = New System.Drawing.Point(12, 31)
        Me.txtServerName.Name = My.MyStrings.L_94
        Me.txtServerName.Size = New System.Drawing.Size(139, 20)
        Me.txtServerName.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(178, 54)
        Me.Label7.Name = My.MyStrings.L_95
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = My.MyStrings.L_96
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(178, 16)
        Me.Label6.Name = My.MyStrings.L_97
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = My.MyStrings.L_98
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 54)
        Me.Label5.Name = My.MyStrings.L_99
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = My.MyStrings.L_100
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 16)
        Me.Label4.Name = My.MyStrings.L_101
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = My.MyStrings.L_102
        '
        'btnSQLTest
        '
        Me.btnSQLTest.Location = New System.Drawing.Point(303, 31)
        Me.btnSQLTest.Name = My.MyStrings.L_103
        Me.btnSQLTest.Size = New System.Drawing.Size(44, 59)
        Me.btnSQLTest.TabIndex = 6
        Me.btnSQLTest.Text = My.MyStrings.L_104
        Me.btnSQLTest.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtToolFileName)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.btnBrowse)
        Me.GroupBox2.Controls.Add(Me.txtToolFileLocation)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(8, 114)
        Me.GroupBox2.Name = My.MyStrings.L_105
        Me.GroupBox2.Size = New System.Drawing.Size(359, 86)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = My.MyStrings.L_106
        Me.GroupBox2.Visible = False
        '
        'txtToolFileName
        '
        Me.txtToolFileName.Location = New System.Drawing.Point(186, 60)
        Me.txtToolFileName.Name = My.MyStrings.L_107
        Me.txtToolFileName.Size = New System.Drawing.Size(158, 20)
        Me.txtToolFileName.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 63)
        Me.Label3.Name = My.MyStrings.L_108
        Me.Label3.Size = New System.Drawing.Size(177, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = My.MyStrings.L_109
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(271, 27)
        Me.btnBrowse.Name = My.MyStrings.L_110
        Me.btnBrowse.Size = New System.Drawing.Size(40, 27)
        Me.btnBrowse.TabIndex = 14
        Me.btnBrowse.Text = My.MyStrings.L_111
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtToolFileLocation
        '
        Me.txtToolFileLocation.Location = New System.Drawing.Point(6, 34)
        Me.txtToolFileLocation.Name = My.MyStrings.L_112
        Me.txtToolFileLocation.Size = New System.Drawing.Size(259, 20)
        Me.txtToolFileLocation.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 15)
        Me.Label2.Name = My.MyStrings.L_113
        Me.Label2.Size = New System.Drawing.Size(210, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = My.MyStrings.L_114
        '
        'tpCameraSetup
        '
        Me.tpCameraSetup.Controls.Add(Me.txtCameraVideoPath)
        Me.tpCameraSetup.Controls.Add(Me.lblCameraVideoFiles)
        Me.tpCameraSetup.Controls.Add(Me.txtCameraMediaPath)
        Me.tpCameraSetup.Controls.Add(Me.lblCameraFilePath)
        Me.tpCameraSetup.Controls.Add(Me.txtCameraName)
        Me.tpCameraSetup.Controls.Add(Me.lblDeviceName)
        Me.tpCameraSetup.Controls.Add(Me.chkUseCamera)
        Me.tpCameraSetup.Controls.Add(Me.lblPCStoragePath)
        Me.tpCameraSetup.Controls.Add(Me.btnBrowseForPhotoLocation)
        Me.tpCameraSetup.Controls.Add(Me.txtPCMediaStoragePath)
        Me.tpCameraSetup.Controls.Add(Me.btnVideoSource)
        Me.tpCameraSetup.Location = New System.Drawing.Point(4, 22)
        Me.tpCameraSetup.Name = My.MyStrings.L_115
        Me.tpCameraSetup.Size = New System.Drawing.Size(434, 247)
        Me.tpCameraSetup.TabIndex = 3
        Me.tpCameraSetup.Text = My.MyStrings.L_116
        Me.tpCameraSetup.UseVisualStyleBackColor = True
        '
        'txtCameraVideoPath
        '
        Me.txtCameraVideoPath.Location = New System.Drawing.Point(13, 141)
        Me.txtCameraVideoPath.Name = My.MyStrings.L_117
        Me.txtCameraVideoPath.Size = New System.Drawing.Size(317, 20)
        Me.txtCameraVideoPath.TabIndex = 21
        '
        'lblCameraVideoFiles
        '
        Me.lblCameraVideoFiles.AutoSize = True
        Me.lblCameraVideoFiles.Location = New System.Drawing.Point(10, 125)
        Me.lblCameraVideoFiles.Name = My.MyStrings.L_118
        Me.lblCameraVideoFiles.Size = New System.Drawing.Size(277, 13)
        Me.lblCameraVideoFiles.TabIndex = 20
        Me.lblCameraVideoFiles.Text = My.MyStrings.L_119
        '
        'txtCameraMediaPath
        '
        Me.txtCameraMediaPath.Location = New System.Drawing.Point(13, 90)
        Me.txtCameraMediaPath.Name = My.MyStrings.L_120
        Me.txtCameraMediaPath.Size = New System.Drawing.Size(317, 20)
        Me.txtCameraMediaPath.TabIndex = 19
        '
        'lblCameraFilePath
        '
        Me.lblCameraFilePath.AutoSize = True
        Me.lblCameraFilePath.Location = New System.Drawing.Point(10, 74)
        Me.lblCameraFilePath.Name = My.MyStrings.L_121
        Me.lblCameraFilePath.Size = New System.Drawing.Size(278, 13)
        Me.lblCameraFilePath.TabIndex = 18
        Me.lblCameraFilePath.Text = My.MyStrings.L_122
        '
        'txtCameraName
        '
        Me.txtCameraName.Location = New System.Drawing.Point(88, 42)
        Me.txtCameraName.Name = My.MyStrings.L_123
        Me.txtCameraName.Size = New System.Drawing.Size(294, 20)
        Me.txtCameraName.TabIndex = 17
        Me.txtCameraName.Visible = False
        '
        'lblDeviceName
        '
        Me.lblDeviceName.AutoSize = True
        Me.lblDeviceName.Location = New System.Drawing.Point(10, 45)
        Me.lblDeviceName.Name = My.MyStrings.L_124
        Me.lblDeviceName.Size = New System.Drawing.Size(72, 13)
        Me.lblDeviceName.TabIndex = 16
        Me.lblDeviceName.Text = My.MyStrings.L_125
        Me.lblDeviceName.Visible = False
        '
        'chkUseCamera
        '
        Me.chkUseCamera.AutoSize = True
        Me.chkUseCamera.Checked = True
        Me.chkUseCamera.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseCamera.Location = New System.Drawing.Point(13, 15)
        Me.chkUseCamera.Name = My.MyStrings.L_126
        Me.chkUseCamera.Size = New System.Drawing.Size(84, 17)
        Me.chkUseCamera.TabIndex = 15
        Me.chkUseCamera.Text = My.MyStrings.L_127
        Me.chkUseCamera.UseVisualStyleBackColor = True
        '
        'lblPCStoragePath
        '
        Me.lblPCStoragePath.AutoSize = True
        Me.lblPCStoragePath.Location = New System.Drawing.Point(10, 181)
        Me.lblPCStoragePath.Name = My.MyStrings.L_128
        Me.lblPCStoragePath.Size = New System.Drawing.Size(254, 13)
        Me.lblPCStoragePath.TabIndex = 13
        Me.lblPCStoragePath.Text = My.MyStrings.L_129
        '
        'btnBrowseForPhotoLocation
        '
        Me.btnBrowseForPhotoLocation.Location = New System.Drawing.Point(346, 196)
        Me.btnBrowseForPhotoLocation.Name = My.MyStrings.L_130
        Me.btnBrowseForPhotoLocation.Size = New System.Drawing.Size(36, 20)
        Me.btnBrowseForPhotoLocation.TabIndex = 12
        Me.btnBrowseForPhotoLocation.Text = My.MyStrings.L_111
        Me.btnBrowseForPhotoLocation.UseVisualStyleBackColor = True
        '
        'txtPCMediaStoragePath
        '
        Me.txtPCMediaStoragePath.Location = New System.Drawing.Point(13, 197)
        Me.txtPCMediaStoragePath.Name = My.MyStrings.L_131
        Me.txtPCMediaStoragePath.Size = New System.Drawing.Size(317, 20)
        Me.txtPCMediaStoragePath.TabIndex = 11
        '
        'btnVideoSource
        '
        Me.btnVideoSource.Location = New System.Drawing.Point(363, 221)
        Me.btnVideoSource.Name = My.MyStrings.L_132
        Me.btnVideoSource.Size = New System.Drawing.Size(68, 23)
        Me.btnVideoSource.TabIndex = 2
        Me.btnVideoSource.Text = My.MyStrings.L_133
        Me.btnVideoSource.UseVisualStyleBackColor = True
        Me.btnVideoSource.Visible = False
        '
        'tpEmail
        '
        Me.tpEmail.Controls.Add(Me.txtServerPW)
        Me.tpEmail.Controls.Add(Me.lblEmailPW)
        Me.tpEmail.Controls.Add(Me.txtServerUser)
        Me.tpEmail.Controls.Add(Me.lblEmailUser)
        Me.tpEmail.Controls.Add(Me.btnSendTestEmail)
        Me.tpEmail.Controls.Add(Me.chkEnableEmailNotifications)
        Me.tpEmail.Controls.Add(Me.txtSubject)
        Me.tpEmail.Controls.Add(Me.lblSubject)
        Me.tpEmail.Controls.Add(Me.txtToAddress)
        Me.tpEmail.Controls.Add(Me.lblToAddress)
        Me.tpEmail.Controls.Add(Me.txtFromAddress)
        Me.tpEmail.Controls.Add(Me.lblFromAdrs)
        Me.tpEmail.Controls.Add(Me.txtSMTPServerName)
        Me.tpEmail.Controls.Add(Me.lblSMTPServerName)
        Me.tpEmail.Location = New System.Drawing.Point(4, 22)
        Me.tpEmail.Name = My.MyStrings.L_134
        Me.tpEmail.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEmail.Size = New System.Drawing.Size(434, 247)
        Me.tpEmail.TabIndex = 8
        Me.tpEmail.Text = My.MyStrings.L_135
        Me.tpEmail.UseVisualStyleBackColor = True
        '
        'txtServerPW
        '
        Me.txtServerPW.Enabled = False
        Me.txtServerPW.Location = New System.Drawing.Point(318, 54)
        Me.txtServerPW.Name = My.MyStrings.L_136
        Me.txtServerPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtServerPW.Size = New System.Drawing.Size(82, 20)
        Me.txtServerPW.TabIndex = 35
        '
        'lblEmailPW
        '
        Me.lblEmailPW.AutoSize = True
        Me.lblEmailPW.Enabled = False
        Me.lblEmailPW.Location = New System.Drawing.Point(200, 57)
        Me.lblEmailPW.Name = My.MyStrings.L_137
        Me.lblEmailPW.Size = New System.Drawing.Size(112, 13)
        Me.lblEmailPW.TabIndex = 34
        Me.lblEmailPW.Text = My.MyStrings.L_138
        '
        'txtServerUser
        '
        Me.txtServerUser.Enabled = False
        Me.txtServerUser.Location = New System.Drawing.Point(101, 54)
        Me.txtServerUser.Name = My.MyStrings.L_139
        Me.txtServerUser.Size = New System.Drawing.Size(82, 20)
        Me.txtServerUser.TabIndex = 33
        '
        'lblEmailUser
        '
        Me.lblEmailUser.AutoSize = True
        Me.lblEmailUser.Enabled = False
        Me.lblEmailUser.Location = New System.Drawing.Point(8, 57)
        Me.lblEmailUser.Name = My.MyStrings.L_140
        Me.lblEmailUser.Size = New System.Drawing.Size(94, 13)
        Me.lblEmailUser.TabIndex = 32
        Me.lblEmailUser.Text = My.MyStrings.L_141
        '
        'btnSendTestEmail
        '
        Me.btnSendTestEmail.Location = New System.Drawing.Point(239, 208)
        Me.btnSendTestEmail.Name = My.MyStrings.L_142
        Me.btnSendTestEmail.Size = New System.Drawing.Size(107, 23)
        Me.btnSendTestEmail.TabIndex = 31
        Me.btnSendTestEmail.Text = My.MyStrings.L_143
        Me.btnSendTestEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendTestEmail.UseVisualStyleBackColor = True
        '
        'chkEnableEmailNotifications
        '
        Me.chkEnableEmailNotifications.AutoSize = True
        Me.chkEnableEmailNotifications.Location = New System.Drawing.Point(30, 214)
        Me.chkEnableEmailNotifications.Name = My.MyStrings.L_144
        Me.chkEnableEmailNotifications.Size = New System.Drawing.Size(151, 17)
        Me.chkEnableEmailNotifications.TabIndex = 30
        Me.chkEnableEmailNotifications.Text = My.MyStrings.L_145
        Me.chkEnableEmailNotifications.UseVisualStyleBackColor = True
        '
        'txtSubject
        '
        Me.txtSubject.Enabled = False
        Me.txtSubject.Location = New System.Drawing.Point(11, 181)
        Me.txtSubject.Name = My.MyStrings.L_146
        Me.txtSubject.Size = New System.Drawing.Size(316, 20)
        Me.txtSubject.TabIndex = 29
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.Enabled = False
        Me.lblSubject.Location = New System.Drawing.Point(8, 165)
        Me.lblSubject.Name = My.MyStrings.L_147
        Me.lblSubject.Size = New System.Drawing.Size(46, 13)
        Me.lblSubject.TabIndex = 28
        Me.lblSubject.Text = My.MyStrings.L_148
        '
        'txtToAddress
        '
        Me.txtToAddress.Enabled = False
        Me.txtToAddress.Location = New System.Drawing.Point(11, 142)
        Me.txtToAddress.Name = My.MyStrings.L_149
        Me.txtToAddress.Size = New System.Drawing.Size(316, 20)
        Me.txtToAddress.TabIndex = 27
        '
        'lblToAddress
        '
        Me.lblToAddress.AutoSize = True
        Me.lblToAddress.Enabled = False
        Me.lblToAddress.Location = New System.Drawing.Point(8, 126)
        Me.lblToAddress.Name = My.MyStrings.L_150
        Me.lblToAddress.Size = New System.Drawing.Size(64, 13)
        Me.lblToAddress.TabIndex = 26
        Me.lblToAddress.Text = My.MyStrings.L_151
        '
        'txtFromAddress
        '
        Me.txtFromAddress.Enabled = False
        Me.txtFromAddress.Location = New System.Drawing.Point(11, 103)
        Me.txtFromAddress.Name = My.MyStrings.L_152
        Me.txtFromAddress.Size = New System.Drawing.Size(316, 20)
        Me.txtFromAddress.TabIndex = 25
        '
        'lblFromAdrs
        '
        Me.lblFromAdrs.AutoSize = True
        Me.lblFromAdrs.Enabled = False
        Me.lblFromAdrs.Location = New System.Drawing.Point(8, 87)
        Me.lblFromAdrs.Name = My.MyStrings.L_153
        Me.lblFromAdrs.Size = New System.Drawing.Size(74, 13)
        Me.lblFromAdrs.TabIndex = 24
        Me.lblFromAdrs.Text = My.MyStrings.L_154
        '
        'txtSMTPServerName
        '
        Me.txtSMTPServerName.Enabled = False
        Me.txtSMTPServerName.Location = New System.Drawing.Point(11, 28)
        Me.txtSMTPServerName.Name = My.MyStrings.L_155
        Me.txtSMTPServerName.Size = New System.Drawing.Size(316, 20)
        Me.txtSMTPServerName.TabIndex = 23
        '
        'lblSMTPServerName
        '
        Me.lblSMTPServerName.AutoSize = True
        Me.lblSMTPServerName.Enabled = False
        Me.lblSMTPServerName.Location = New System.Drawing.Point(8, 12)
        Me.lblSMTPServerName.Name = My.MyStrings.L_156
        Me.lblSMTPServerName.Size = New System.Drawing.Size(102, 13)
        Me.lblSMTPServerName.TabIndex = 22
        Me.lblSMTPServerName.Text = My.MyStrings.L_157
        '
        'tpMisc
        '
        Me.tpMisc.Controls.Add(Me.gbCalExpireRpt)
        Me.tpMisc.Controls.Add(Me.btnLogoSelection)
        Me.tpMisc.Controls.Add(Me.txtlogoFile)
        Me.tpMisc.Controls.Add(Me.Label21)
        Me.tpMisc.Controls.Add(Me.dtpEndDate)
        Me.tpMisc.Controls.Add(Me.dtpBeginDate)
        Me.tpMisc.Controls.Add(Me.Label12)
        Me.tpMisc.Controls.Add(Me.Label11)
        Me.tpMisc.Controls.Add(Me.cboLogLevel)
        Me.tpMisc.Controls.Add(Me.lblLogLevel)
        Me.tpMisc.Controls.Add(Me.txtPhotoTimeOut)
        Me.tpMisc.Controls.Add(Me.Label13)
        Me.tpMisc.Controls.Add(Me.txtMessageTimOut)
        Me.tpMisc.Controls.Add(Me.lblMessage)
        Me.tpMisc.Location = New System.Drawing.Point(4, 22)
        Me.tpMisc.Name = My.MyStrings.L_158
        Me.tpMisc.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMisc.Size = New System.Drawing.Size(434, 247)
        Me.tpMisc.TabIndex = 7
        Me.tpMisc.Text = My.MyStrings.L_159
        Me.tpMisc.UseVisualStyleBackColor = True
        '
        'gbCalExpireRpt
        '
        Me.gbCalExpireRpt.Controls.Add(Me.nudDaysB4Expire)
        Me.gbCalExpireRpt.Controls.Add(Me.lblDayBeforeExpire)
        Me.gbCalExpireRpt.Controls.Add(Me.txtCalEmailAddress)
        Me.gbCalExpireRpt.Controls.Add(Me.lblCalRptSendTo)
        Me.gbCalExpireRpt.Location = New System.Drawing.Point(8, 159)
        Me.gbCalExpireRpt.Name = My.MyStrings.L_160
        Me.gbCalExpireRpt.Size = New System.Drawing.Size(418, 82)
        Me.gbCalExpireRpt.TabIndex = 31
        Me.gbCalExpireRpt.TabStop = False
        Me.gbCalExpireRpt.Text = My.MyStrings.L_161
        '
        'nudDaysB4Expire
        '
        Me.nudDaysB4Expire.Location = New System.Drawing.Point(151, 54)
        Me.nudDaysB4Expire.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDaysB4Expire.Name = My.MyStrings.L_162
        Me.nudDaysB4Expire.Size = New System.Drawing.Size(64, 20)
        Me.nudDaysB4Expire.TabIndex = 14
        Me.nudDaysB4Expire.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDayBeforeExpire
        '
        Me.lblDayBeforeExpire.AutoSize = True
        Me.lblDayBeforeExpire.Location = New System.Drawing.Point(19, 56)
        Me.lblDayBeforeExpire.Name = My.MyStrings.L_163
        Me.lblDayBeforeExpire.Size = New System.Drawing.Size(114, 13)
        Me.lblDayBeforeExpire.TabIndex = 13
        Me.lblDayBeforeExpire.Text = My.MyStrings.L_164
        '
        'txtCalEmailAddress
        '
        Me.txtCalEmailAddress.Location = New System.Drawing.Point(109, 24)
        Me.txtCalEmailAddress.Name = My.MyStrings.L_165
        Me.txtCalEmailAddress.Size = New System.Drawing.Size(262, 20)
        Me.txtCalEmailAddress.TabIndex = 12
        '
        'lblCalRptSendTo
        '
        Me.lblCalRptSendTo.AutoSize = True
        Me.lblCalRptSendTo.Location = New System.Drawing.Point(19, 27)
        Me.lblCalRptSendTo.Name = My.MyStrings.L_166
        Me.lblCalRptSendTo.Size = New System.Drawing.Size(84, 13)
        Me.lblCalRptSendTo.TabIndex = 11
        Me.lblCalRptSendTo.Text = My.MyStrings.L_167
        '
        'btnLogoSelection
        '
        Me.btnLogoSelection.Location = New System.Drawing.Point(343, 99)
        Me.btnLogoSelection.Name = My.MyStrings.L_168
        Me.btnLogoSelection.Size = New System.Drawing.Size(36, 20)
        Me.btnLogoSelection.TabIndex = 30
        Me.btnLogoSelection.Text = My.MyStrings.L_111
        Me.btnLogoSelection.UseVisualStyleBackColor = True
        Me.btnLogoSelection.Visible = False
        '
        'txtlogoFile
        '
        Me.txtlogoFile.Location = New System.Drawing.Point(20, 100)
        Me.txtlogoFile.Name = My.MyStrings.L_169
        Me.txtlogoFile.Size = New System.Drawing.Size(317, 20)
        Me.txtlogoFile.TabIndex = 29
        Me.txtlogoFile.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(17, 84)
        Me.Label21.Name = My.MyStrings.L_170
        Me.Label21.Size = New System.Drawing.Size(140, 13)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = My.MyStrings.L_171
        Me.Label21.Visible = False
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.Location = New System.Drawing.Point(293, 129)
        Me.dtpEndDate.Name = My.MyStrings.L_172
        Me.dtpEndDate.Size = New System.Drawing.Size(86, 20)
        Me.dtpEndDate.TabIndex = 27
        Me.TT.SetToolTip(Me.dtpEndDate, My.MyStrings.L_173)
        '
        'dtpBeginDate
        '
        Me.dtpBeginDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpBeginDate.Location = New System.Drawing.Point(85, 129)
        Me.dtpBeginDate.Name = My.MyStrings.L_174
        Me.dtpBeginDate.Size = New System.Drawing.Size(86, 20)
        Me.dtpBeginDate.TabIndex = 26
        Me.TT.SetToolTip(Me.dtpBeginDate, My.MyStrings.L_175)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(227, 135)
        Me.Label12.Name = My.MyStrings.L_176
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = My.MyStrings.L_177
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(19, 135)
        Me.Label11.Name = My.MyStrings.L_178
        Me.Label11.Size = New System.Drawing.Size(60, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = My.MyStrings.L_179
        '
        'cboLogLevel
        '
        Me.cboLogLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLogLevel.FormattingEnabled = True
        Me.cboLogLevel.Items.AddRange(New Object() {My.MyStrings.L_180, My.MyStrings.L_181, My.MyStrings.L_182, My.MyStrings.L_183, My.MyStrings.L_184, My.MyStrings.L_185})
        Me.cboLogLevel.Location = New System.Drawing.Point(129, 50)
        Me.cboLogLevel.Name = My.MyStrings.L_186
        Me.cboLogLevel.Size = New System.Drawing.Size(121, 21)
        Me.cboLogLevel.TabIndex = 23
        '
        'lblLogLevel
        '
        Me.lblLogLevel.AutoSize = True
        Me.lblLogLevel.Location = New System.Drawing.Point(17, 53)
        Me.lblLogLevel.Name = My.MyStrings.L_187
        Me.lblLogLevel.Size = New System.Drawing.Size(74, 13)
        Me.lblLogLevel.TabIndex = 22
        Me.lblLogLevel.Text = My.MyStrings.L_188
        '
        'txtPhotoTimeOut
        '
        Me.txtPhotoTimeOut.Location = New System.Drawing.Point(339, 15)
        Me.txtPhotoTimeOut.Name = My.MyStrings.L_189
        Me.txtPhotoTimeOut.Size = New System.Drawing.Size(47, 20)
        Me.txtPhotoTimeOut.TabIndex = 13
        Me.txtPhotoTimeOut.Text = My.MyStrings.L_190
        Me.txtPhotoTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TT.SetToolTip(Me.txtPhotoTimeOut, My.MyStrings.L_191)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(227, 18)
        Me.Label13.Name = My.MyStrings.L_192
        Me.Label13.Size = New System.Drawing.Size(81, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = My.MyStrings.L_193
        '
        'txtMessageTimOut
        '
        Me.txtMessageTimOut.Location = New System.Drawing.Point(129, 15)
        Me.txtMessageTimOut.Name = My.MyStrings.L_194
        Me.txtMessageTimOut.Size = New System.Drawing.Size(47, 20)
        Me.txtMessageTimOut.TabIndex = 11
        Me.txtMessageTimOut.Text = My.MyStrings.L_195
        Me.txtMessageTimOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TT.SetToolTip(Me.txtMessageTimOut, My.MyStrings.L_196)
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(17, 18)
        Me.lblMessage.Name = My.MyStrings.L_197
        Me.lblMessage.Size = New System.Drawing.Size(96, 13)
        Me.lblMessage.TabIndex = 10
        Me.lblMessage.Text = My.MyStrings.L_198
        '
        'tpActivation
        '
        Me.tpActivation.Controls.Add(Me.lblValidLicense)
        Me.tpActivation.Controls.Add(Me.btnCheckLicense)
        Me.tpActivation.Controls.Add(Me.btnClearLicense)
        Me.tpActivation.Controls.Add(Me.txtLicenseKey)
        Me.tpActivation.Controls.Add(Me.txtActivationCode)
        Me.tpActivation.Controls.Add(Me.Label10)
        Me.tpActivation.Location = New System.Drawing.Point(4, 22)
        Me.tpActivation.Name = My.MyStrings.L_199
        Me.tpActivation.Size = New System.Drawing.Size(434, 247)
        Me.tpActivation.TabIndex = 5
        Me.tpActivation.Text = My.MyStrings.L_200
        Me.tpActivation.UseVisualStyleBackColor = True
        '
        'lblValidLicense
        '
        Me.lblValidLicense.AutoSize = True
        Me.lblValidLicense.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidLicense.Location = New System.Drawing.Point(176, 216)
        Me.lblValidLicense.Name = My.MyStrings.L_201
        Me.lblValidLicense.Size = New System.Drawing.Size(35, 20)
        Me.lblValidLicense.TabIndex = 20
        Me.lblValidLicense.Text = My.MyStrings.L_202
        Me.lblValidLicense.Visible = False
        '
        'btnCheckLicense
        '
        Me.btnCheckLicense.Location = New System.Drawing.Point(160, 11)
        Me.btnCheckLicense.Name = My.MyStrings.L_203
        Me.btnCheckLicense.Size = New System.Drawing.Size(98, 23)
        Me.btnCheckLicense.TabIndex = 19
        Me.btnCheckLicense.Text = My.MyStrings.L_204
        Me.btnCheckLicense.UseVisualStyleBackColor = True
        Me.btnCheckLicense.Visible = False
        '
        'btnClearLicense
        '
        Me.btnClearLicense.Location = New System.Drawing.Point(315, 106)
        Me.btnClearLicense.Name = My.MyStrings.L_205
        Me.btnClearLicense.Size = New System.Drawing.Size(98, 23)
        Me.btnClearLicense.TabIndex = 18
        Me.btnClearLicense.Text = My.MyStrings.L_206
        Me.btnClearLicense.UseVisualStyleBackColor = True
        Me.btnClearLicense.Visible = False
        '
        'txtLicenseKey
        '
        Me.txtLicenseKey.Location = New System.Drawing.Point(21, 135)
        Me.txtLicenseKey.Multiline = True
        Me.txtLicenseKey.Name = My.MyStrings.L_207
        Me.txtLicenseKey.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLicenseKey.Size = New System.Drawing.Size(392, 73)
        Me.txtLicenseKey.TabIndex = 17
        Me.txtLicenseKey.Visible = False
        '
        'txtActivationCode
        '
        Me.txtActivationCode.Location = New System.Drawing.Point(21, 75)
        Me.txtActivationCode.Name = My.MyStrings.L_208
        Me.txtActivationCode.Size = New System.Drawing.Size(392, 20)
        Me.txtActivationCode.TabIndex = 16
        Me.txtActivationCode.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(157, 50)
        Me.Label10.Name = My.MyStrings.L_209
        Me.Label10.Size = New System.Drawing.Size(107, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = My.MyStrings.L_210
        Me.Label10.Visible = False
        '
        'tpReadersUHF
        '
        Me.tpReadersUHF.Controls.Add(Me.gbRG900)
        Me.tpReadersUHF.Controls.Add(Me.gbImpinj)
        Me.tpReadersUHF.Controls.Add(Me.gbReaderType)
        Me.tpReadersUHF.Location = New System.Drawing.Point(4, 22)
        Me.tpReadersUHF.Name = My.MyStrings.L_211
        Me.tpReadersUHF.Size = New System.Drawing.Size(434, 247)
        Me.tpReadersUHF.TabIndex = 6
        Me.tpReadersUHF.Text = My.MyStrings.L_212
        Me.tpReadersUHF.UseVisualStyleBackColor = True
        '
        'gbRG900
        '
        Me.gbRG900.Controls.Add(Me.lblReaderPower)
        Me.gbRG900.Controls.Add(Me.nudPower)
        Me.gbRG900.Controls.Add(Me.txtRG900SN)
        Me.gbRG900.Controls.Add(Me.lblRG900SN)
        Me.gbRG900.Controls.Add(Me.chkUseUSB_UHF)
        Me.gbRG900.Controls.Add(Me.btnAutoConfig)
        Me.gbRG900.Controls.Add(Me.cboComPort)
        Me.gbRG900.Controls.Add(Me.Label22)
        Me.gbRG900.Location = New System.Drawing.Point(40, 55)
        Me.gbRG900.Name = My.MyStrings.L_213
        Me.gbRG900.Size = New System.Drawing.Size(359, 111)
        Me.gbRG900.TabIndex = 13
        Me.gbRG900.TabStop = False
        Me.gbRG900.Text = My.MyStrings.L_214
        Me.gbRG900.Visible = False
        '
        'lblReaderPower
        '
        Me.lblReaderPower.AutoSize = True
        Me.lblReaderPower.Location = New System.Drawing.Point(53, 44)
        Me.lblReaderPower.Name = My.MyStrings.L_215
        Me.lblReaderPower.Size = New System.Drawing.Size(75, 13)
        Me.lblReaderPower.TabIndex = 7
        Me.lblReaderPower.Text = My.MyStrings.L_216
        '
        'nudPower
        '
        Me.nudPower.DecimalPlaces = 1
        Me.nudPower.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudPower.Location = New System.Drawing.Point(134, 42)
        Me.nudPower.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.nudPower.Minimum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudPower.Name = My.MyStrings.L_217
        Me.nudPower.Size = New System.Drawing.Size(49, 20)
        Me.nudPower.TabIndex = 6
        Me.nudPower.Value = New Decimal(New Integer() {19, 0, 0, 0})
        '
        'txtRG900SN
        '
        Me.txtRG900SN.Location = New System.Drawing.Point(135, 19)
        Me.txtRG900SN.Name = My.MyStrings.L_218
        Me.txtRG900SN.Size = New System.Drawing.Size(166, 20)
        Me.txtRG900SN.TabIndex = 5
        '
        'lblRG900SN
        '
        Me.lblRG900SN.AutoSize = True
        Me.lblRG900SN.Location = New System.Drawing.Point(19, 22)
        Me.lblRG900SN.Name = My.MyStrings.L_219
        Me.lblRG900SN.Size = New System.Drawing.Size(110, 13)
        Me.lblRG900SN.TabIndex = 4
        Me.lblRG900SN.Text = My.MyStrings.L_220
        '
        'chkUseUSB_UHF
        '
        Me.chkUseUSB_UHF.AutoSize = True
        Me.chkUseUSB_UHF.Location = New System.Drawing.Point(270, 45)
        Me.chkUseUSB_UHF.Name = My.MyStrings.L_221
        Me.chkUseUSB_UHF.Size = New System.Drawing.Size(70, 17)
        Me.chkUseUSB_UHF.TabIndex = 3
        Me.chkUseUSB_UHF.Text = My.MyStrings.L_222
        Me.chkUseUSB_UHF.UseVisualStyleBackColor = True
        Me.chkUseUSB_UHF.Visible = False
        '
        'btnAutoConfig
        '
        Me.btnAutoConfig.Location = New System.Drawing.Point(220, 72)
        Me.btnAutoConfig.Name = My.MyStrings.L_223
        Me.btnAutoConfig.Size = New System.Drawing.Size(81, 21)
        Me.btnAutoConfig.TabIndex = 2
        Me.btnAutoConfig.Text = My.MyStrings.L_224
        Me.btnAutoConfig.UseVisualStyleBackColor = True
        Me.btnAutoConfig.Visible = False
        '
        'cboComPort
        '
        Me.cboComPort.FormattingEnabled = True
        Me.cboComPort.Items.AddRange(New Object() {My.MyStrings.L_225, My.MyStrings.L_226, My.MyStrings.L_227, My.MyStrings.L_228, My.MyStrings.L_229, My.MyStrings.L_230, My.MyStrings.L_231, My.MyStrings.L_232, My.MyStrings.L_233})
        Me.cboComPort.Location = New System.Drawing.Point(87, 72)
        Me.cboComPort.Name = My.MyStrings.L_234
        Me.cboComPort.Size = New System.Drawing.Size(116, 21)
        Me.cboComPort.TabIndex = 1
        Me.cboComPort.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(31, 75)
        Me.Label22.Name = My.MyStrings.L_235
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = My.MyStrings.L_236
        Me.Label22.Visible = False
        '
        'gbImpinj
        '
        Me.gbImpinj.Controls.Add(Me.lblAnt4Sens)
        Me.gbImpinj.Controls.Add(Me.chkAntenna4)
        Me.gbImpinj.Controls.Add(Me.cmbAnt4Sens)
        Me.gbImpinj.Controls.Add(Me.cmbTx4Power)
        Me.gbImpinj.Controls.Add(Me.lblAntenna4Pwr)
        Me.gbImpinj.Controls.Add(Me.lblAnt3Sens)
        Me.gbImpinj.Controls.Add(Me.chkAntenna3)
        Me.gbImpinj.Controls.Add(Me.cmbAnt3SEns)
        Me.gbImpinj.Controls.Add(Me.cmbTx3Power)
        Me.gbImpinj.Controls.Add(Me.lblAnt3Pwr)
        Me.gbImpinj.Controls.Add(Me.lblAnt2Sens)
        Me.gbImpinj.Controls.Add(Me.cmbAnt2Sens)
        Me.gbImpinj.Controls.Add(Me.cmbTx2Power)
        Me.gbImpinj.Controls.Add(Me.lblAnt2Pwr)
        Me.gbImpinj.Controls.Add(Me.chkAntenna2)
        Me.gbImpinj.Controls.Add(Me.cmbAnt1Sens)
        Me.gbImpinj.Controls.Add(Me.cmbTx1Power)
        Me.gbImpinj.Controls.Add(Me.lblAntenna1Sens)
        Me.gbImpinj.Controls.Add(Me.lblAntenna1Pwr)
        Me.gbImpinj.Controls.Add(Me.chkAntenna1)
        Me.gbImpinj.Controls.Add(Me.txtSetupIPAddress)
        Me.gbImpinj.Controls.Add(Me.lblImpjIPAddress)
        Me.gbImpinj.Location = New System.Drawing.Point(3, 69)
        Me.gbImpinj.Name = My.MyStrings.L_237
        Me.gbImpinj.Size = New System.Drawing.Size(396, 175)
        Me.gbImpinj.TabIndex = 12
        Me.gbImpinj.TabStop = False
        Me.gbImpinj.Text = My.MyStrings.L_238
        Me.gbImpinj.Visible = False
        '
        'lblAnt4Sens
        '
        Me.lblAnt4Sens.AutoSize = True
        Me.lblAnt4Sens.Location = New System.Drawing.Point(295, 132)
        Me.lblAnt4Sens.Name = My.MyStrings.L_239
        Me.lblAnt4Sens.Size = New System.Drawing.Size(82, 13)
        Me.lblAnt4Sens.TabIndex = 57
        Me.lblAnt4Sens.Text = My.MyStrings.L_240
        '
        'chkAntenna4
        '
        Me.chkAntenna4.AutoSize = True
        Me.chkAntenna4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAntenna4.Location = New System.Drawing.Point(207, 112)
        Me.chkAntenna4.Name = My.MyStrings.L_241
        Me.chkAntenna4.Size = New System.Drawing.Size(84, 17)
        Me.chkAntenna4.TabIndex = 53
        Me.chkAntenna4.Text = My.MyStrings.L_242
        Me.chkAntenna4.UseVisualStyleBackColor = True
        '
        'cmbAnt4Sens
        '
        Me.cmbAnt4Sens.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnt4Sens.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAnt4Sens.FormattingEnabled = True
        Me.cmbAnt4Sens.Location = New System.Drawing.Point(294, 148)
        Me.cmbAnt4Sens.Name = My.MyStrings.L_243
        Me.cmbAnt4Sens.Size = New System.Drawing.Size(88, 21)
        Me.cmbAnt4Sens.TabIndex = 56
        '
        'cmbTx4Power
        '
        Me.cmbTx4Power.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTx4Power.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTx4Power.FormattingEnabled = True
        Me.cmbTx4Power.Location = New System.Drawing.Point(203, 148)
        Me.cmbTx4Power.Name = My.MyStrings.L_244
        Me.cmbTx4Power.Size = New System.Drawing.Size(88, 21)
        Me.cmbTx4Power.TabIndex = 54
        '
        'lblAntenna4Pwr
        '
        Me.lblAntenna4Pwr.AutoSize = True
        Me.lblAntenna4Pwr.Location = New System.Drawing.Point(200, 132)
        Me.lblAntenna4Pwr.Name = My.MyStrings.L_245
        Me.lblAntenna4Pwr.Size = New System.Drawing.Size(94, 13)
        Me.lblAntenna4Pwr.TabIndex = 55
        Me.lblAntenna4Pwr.Text = My.MyStrings.L_246
        '
        'lblAnt3Sens
        '
        Me.lblAnt3Sens.AutoSize = True
        Me.lblAnt3Sens.Location = New System.Drawing.Point(106, 132)
        Me.lblAnt3Sens.Name = My.MyStrings.L_247
        Me.lblAnt3Sens.Size = New System.Drawing.Size(82, 13)
        Me.lblAnt3Sens.TabIndex = 52
        Me.lblAnt3Sens.Text = My.MyStrings.L_248
        '
        'chkAntenna3
        '
        Me.chkAntenna3.AutoSize = True
        Me.chkAntenna3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAntenna3.Location = New System.Drawing.Point(5, 112)
        Me.chkAntenna3.Name = My.MyStrings.L_249
        Me.chkAntenna3.Size = New System.Drawing.Size(84, 17)
        Me.chkAntenna3.TabIndex = 48
        Me.chkAntenna3.Text = My.MyStrings.L_250
        Me.chkAntenna3.UseVisualStyleBackColor = True
        '
        'cmbAnt3SEns
        '
        Me.cmbAnt3SEns.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnt3SEns.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAnt3SEns.FormattingEnabled = True
        Me.cmbAnt3SEns.Location = New System.Drawing.Point(100, 148)
        Me.cmbAnt3SEns.Name = My.MyStrings.L_251
        Me.cmbAnt3SEns.Size = New System.Drawing.Size(88, 21)
        Me.cmbAnt3SEns.TabIndex = 51
        '
        'cmbTx3Power
        '
        Me.cmbTx3Power.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTx3Power.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTx3Power.FormattingEnabled = True
        Me.cmbTx3Power.Location = New System.Drawing.Point(5, 148)
        Me.cmbTx3Power.Name = My.MyStrings.L_252
        Me.cmbTx3Power.Size = New System.Drawing.Size(88, 21)
        Me.cmbTx3Power.TabIndex = 49
        '
        'lblAnt3Pwr
        '
        Me.lblAnt3Pwr.AutoSize = True
        Me.lblAnt3Pwr.Location = New System.Drawing.Point(2, 132)
        Me.lblAnt3Pwr.Name = My.MyStrings.L_253
        Me.lblAnt3Pwr.Size = New System.Drawing.Size(94, 13)
        Me.lblAnt3Pwr.TabIndex = 50
        Me.lblAnt3Pwr.Text = My.MyStrings.L_254
        '
        'lblAnt2Sens
        '
        Me.lblAnt2Sens.AutoSize = True
        Me.lblAnt2Sens.Location = New System.Drawing.Point(306, 69)
        Me.lblAnt2Sens.Name = My.MyStrings.L_255
        Me.lblAnt2Sens.Size = New System.Drawing.Size(82, 13)
        Me.lblAnt2Sens.TabIndex = 47
        Me.lblAnt2Sens.Text = My.MyStrings.L_256
        '
        'cmbAnt2Sens
        '
        Me.cmbAnt2Sens.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnt2Sens.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAnt2Sens.FormattingEnabled = True
        Me.cmbAnt2Sens.Location = New System.Drawing.Point(300, 85)
        Me.cmbAnt2Sens.Name = My.MyStrings.L_257
        Me.cmbAnt2Sens.Size = New System.Drawing.Size(88, 21)
        Me.cmbAnt2Sens.TabIndex = 46
        '
        'cmbTx2Power
        '
        Me.cmbTx2Power.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTx2Power.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTx2Power.FormattingEnabled = True
        Me.cmbTx2Power.Location = New System.Drawing.Point(203, 85)
        Me.cmbTx2Power.Name = My.MyStrings.L_258
        Me.cmbTx2Power.Size = New System.Drawing.Size(88, 21)
        Me.cmbTx2Power.TabIndex = 44
        '
        'lblAnt2Pwr
        '
        Me.lblAnt2Pwr.AutoSize = True
        Me.lblAnt2Pwr.Location = New System.Drawing.Point(206, 69)
        Me.lblAnt2Pwr.Name = My.MyStrings.L_259
        Me.lblAnt2Pwr.Size = New System.Drawing.Size(94, 13)
        Me.lblAnt2Pwr.TabIndex = 45
        Me.lblAnt2Pwr.Text = My.MyStrings.L_260
        '
        'chkAntenna2
        '
        Me.chkAntenna2.AutoSize = True
        Me.chkAntenna2.BackColor = System.Drawing.SystemColors.Control
        Me.chkAntenna2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAntenna2.Location = New System.Drawing.Point(203, 49)
        Me.chkAntenna2.Name = My.MyStrings.L_261
        Me.chkAntenna2.Size = New System.Drawing.Size(84, 17)
        Me.chkAntenna2.TabIndex = 7
        Me.chkAntenna2.Text = My.MyStrings.L_262
        Me.chkAntenna2.UseVisualStyleBackColor = False
        '
        'cmbAnt1Sens
        '
        Me.cmbAnt1Sens.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnt1Sens.FormattingEnabled = True
        Me.cmbAnt1Sens.Location = New System.Drawing.Point(105, 85)
        Me.cmbAnt1Sens.Name = My.MyStrings.L_263
        Me.cmbAnt1Sens.Size = New System.Drawing.Size(79, 21)
        Me.cmbAnt1Sens.TabIndex = 6
        '
        'cmbTx1Power
        '
        Me.cmbTx1Power.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTx1Power.FormattingEnabled = True
        Me.cmbTx1Power.Location = New System.Drawing.Point(5, 85)
        Me.cmbTx1Power.Name = My.MyStrings.L_264
        Me.cmbTx1Power.Size = New System.Drawing.Size(91, 21)
        Me.cmbTx1Power.TabIndex = 5
        '
        'lblAntenna1Sens
        '
        Me.lblAntenna1Sens.AutoSize = True
        Me.lblAntenna1Sens.Location = New System.Drawing.Point(102, 69)
        Me.lblAntenna1Sens.Name = My.MyStrings.L_265
        Me.lblAntenna1Sens.Size = New System.Drawing.Size(82, 13)
        Me.lblAntenna1Sens.TabIndex = 4
        Me.lblAntenna1Sens.Text = My.MyStrings.L_266
        '
        'lblAntenna1Pwr
        '
        Me.lblAntenna1Pwr.AutoSize = True
        Me.lblAntenna1Pwr.Location = New System.Drawing.Point(2, 69)
        Me.lblAntenna1Pwr.Name = My.MyStrings.L_267
        Me.lblAntenna1Pwr.Size = New System.Drawing.Size(94, 13)
        Me.lblAntenna1Pwr.TabIndex = 3
        Me.lblAntenna1Pwr.Text = My.MyStrings.L_268
        '
        'chkAntenna1
        '
        Me.chkAntenna1.AutoSize = True
        Me.chkAntenna1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAntenna1.Location = New System.Drawing.Point(5, 49)
        Me.chkAntenna1.Name = My.MyStrings.L_269
        Me.chkAntenna1.Size = New System.Drawing.Size(84, 17)
        Me.chkAntenna1.TabIndex = 2
        Me.chkAntenna1.Text = My.MyStrings.L_270
        Me.chkAntenna1.UseVisualStyleBackColor = True
        '
        'txtSetupIPAddress
        '
        Me.txtSetupIPAddress.Location = New System.Drawing.Point(118, 19)
        Me.txtSetupIPAddress.Name = My.MyStrings.L_271
        Me.txtSetupIPAddress.Size = New System.Drawing.Size(106, 20)
        Me.txtSetupIPAddress.TabIndex = 1
        Me.txtSetupIPAddress.Text = My.MyStrings.L_272
        '
        'lblImpjIPAddress
        '
        Me.lblImpjIPAddress.AutoSize = True
        Me.lblImpjIPAddress.Location = New System.Drawing.Point(16, 22)
        Me.lblImpjIPAddress.Name = My.MyStrings.L_273
        Me.lblImpjIPAddress.Size = New System.Drawing.Size(96, 13)
        Me.lblImpjIPAddress.TabIndex = 0
        Me.lblImpjIPAddress.Text = My.MyStrings.L_274
        '
        'gbReaderType
        '
        Me.gbReaderType.Controls.Add(Me.optImpinj)
        Me.gbReaderType.Controls.Add(Me.optRG900)
        Me.gbReaderType.Location = New System.Drawing.Point(3, 3)
        Me.gbReaderType.Name = My.MyStrings.L_275
        Me.gbReaderType.Size = New System.Drawing.Size(396, 37)
        Me.gbReaderType.TabIndex = 11
        Me.gbReaderType.TabStop = False
        Me.gbReaderType.Text = My.MyStrings.L_276
        Me.gbReaderType.Visible = False
        '
        'optImpinj
        '
        Me.optImpinj.AutoSize = True
        Me.optImpinj.Location = New System.Drawing.Point(185, 14)
        Me.optImpinj.Name = My.MyStrings.L_277
        Me.optImpinj.Size = New System.Drawing.Size(105, 17)
        Me.optImpinj.TabIndex = 1
        Me.optImpinj.Text = My.MyStrings.L_278
        Me.optImpinj.UseVisualStyleBackColor = True
        '
        'optRG900
        '
        Me.optRG900.AutoSize = True
        Me.optRG900.Checked = True
        Me.optRG900.Location = New System.Drawing.Point(85, 14)
        Me.optRG900.Name = My.MyStrings.L_279
        Me.optRG900.Size = New System.Drawing.Size(59, 17)
        Me.optRG900.TabIndex = 0
        Me.optRG900.TabStop = True
        Me.optRG900.Text = My.MyStrings.L_280
        Me.optRG900.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(163, 287)
        Me.btnCancel.Name = My.MyStrings.L_281
        Me.btnCancel.Size = New System.Drawing.Size(98, 22)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = My.MyStrings.L_282
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(34, 287)
        Me.btnOK.Name = My.MyStrings.L_283
        Me.btnOK.Size = New System.Drawing.Size(98, 22)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = My.MyStrings.L_284
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ofd
        '
        Me.ofd.FileName = My.MyStrings.L_285
        '
        'frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 327)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tcSetup)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = My.MyStrings.L_286
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = My.MyStrings.L_287
        Me.tcSetup.ResumeLayout(False)
        Me.tpGeneral.ResumeLayout(False)
        Me.tpGeneral.PerformLayout()
        Me.gbSetupType.ResumeLayout(False)
        Me.gbSetupType.PerformLayout()
        Me.gbIDType.ResumeLayout(False)
        Me.gbIDType.PerformLayout()
        Me.tpDatabase.ResumeLayout(False)
        Me.tpDatabase.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tpCameraSetup.ResumeLayout(False)
        Me.tpCameraSetup.PerformLayout()
        Me.tpEmail.ResumeLayout(False)
        Me.tpEmail.PerformLayout()
        Me.tpMisc.ResumeLayout(False)
        Me.tpMisc.PerformLayout()
        Me.gbCalExpireRpt.ResumeLayout(False)
        Me.gbCalExpireRpt.PerformLayout()
        CType(Me.nudDaysB4Expire, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpActivation.ResumeLayout(False)
        Me.tpActivation.PerformLayout()
        Me.tpReadersUHF.ResumeLayout(False)
        Me.gbRG900.ResumeLayout(False)
        Me.gbRG900.PerformLayout()
        CType(Me.nudPower, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpinj.ResumeLayout(False)
        Me.gbImpinj.PerformLayout()
        Me.gbReaderType.ResumeLayout(False)
        Me.gbReaderType.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
