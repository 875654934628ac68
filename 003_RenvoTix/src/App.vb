Imports Westwind.Utilities.Configuration

''' <summary>
''' The program's settings (App.Configuration, kept in the program's .config file by Westwind's
''' AppConfiguration and saved with Write) and its assembly information.
''' </summary>
Public Class App
    ''' <summary>
    ''' Holds the settings in one shared AppConfig, created and initialized the first time any
    ''' shared member of App is used (reading Title included) and reused after that. Info and Title
    ''' pass the assembly information of My.Application through. Code that changes a setting changes
    ''' this one object, so every form sees the new value before Write saves it.
    ''' </summary>
    Public Shared Configuration As AppConfig = LoadConfiguration()

    Public Shared ReadOnly Property Info As ApplicationServices.AssemblyInfo
        Get
            Return My.Application.Info
        End Get
    End Property

    ''' <summary>
    ''' The assembly's title, as My.Application.Info reports it.
    ''' </summary>
    Public Shared ReadOnly Property Title As String
        Get
            Return Info.Title
        End Get
    End Property

    ''' <summary>
    ''' Initialize loads the stored values into the new object. If it throws, App's shared
    ''' initializer fails and every later use of App raises TypeInitializationException.
    ''' </summary>
    Private Shared Function LoadConfiguration() As AppConfig
        Dim config As New AppConfig()
        config.Initialize()
        Return config
    End Function
End Class

''' <summary>
''' Every setting the program reads. The defaults let a new station start against the database
''' server on this machine; frmSetup edits and writes them.
''' </summary>
Public Class AppConfig
    Inherits AppConfiguration

    ' Station
    Public Property StationID As String = ""
    ''' <summary>
    ''' Has no initializer, so it is Nothing until a value is stored, unlike the strings around it
    ''' that start empty.
    ''' </summary>
    Public Property StationType As String
    Public Property EmployeeIDType As String = "BARCODE"
    Public Property FullScreen As Boolean
    Public Property DemoMode As Boolean
    Public Property UseWorkPackage As Boolean
    Public Property LastZone As String = ""
    Public Property LastWorkGroup As String = ""
    Public Property CompanyLogoPath As String = ""
    ''' <summary>
    ''' Held as text, not as the logger's LogLevel enum.
    ''' </summary>
    Public Property LogLevel As String = "WARN"
    Public Property MessageTimeOutSeconds As Integer = 5
    Public Property PhotoTimeOutSeconds As Integer = 5
    Public Property SettingsUpgraded As Boolean
    Public Property ActivationKey As String = ""
    Public Property LicenseKey As String = ""

    ' Database
    Public Property DBServerName As String = "localhost"
    Public Property DBName As String = "ToolsDatabase"
    Public Property DBUserID As String = "sa"
    Public Property DBPassWord As String = ""
    Public Property SQLConnectionString As String = ""
    Public Property BackUpLocation As String = ""
    Public Property ToolFilePath As String = ""
    Public Property ToolFileName As String = ""

    ' Reports and calibration
    Public Property BeginDate As Date = Today.AddMonths(-1)
    ''' <summary>
    ''' The date defaults are taken when an AppConfig is built, not when read: BeginDate is a month
    ''' before that day and EndDate is the day after it.
    ''' </summary>
    Public Property EndDate As Date = Today.AddDays(1)
    Public Property CalibrationChkDays As Integer = 3
    ''' <summary>
    ''' Has no initializer, so it holds Date's default (Date.MinValue) until set.
    ''' </summary>
    Public Property LastCalibrationExpireChk As Date
    Public Property CalibrationRptEmailAddress As String = ""

    ' Camera and media
    Public Property UseCamera As Boolean
    Public Property CameraName As String = ""
    Public Property CameraMediaStoragePath As String = ""
    Public Property CameraVideoStoragePath As String = ""
    ''' <summary>
    ''' The Media folder under the program's folder, ending in a separator so a file name can be
    ''' appended by plain concatenation.
    ''' </summary>
    Public Property PCMediaStoragePath As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Media") & IO.Path.DirectorySeparatorChar
    Public Property DeviceName As String = ""
    Public Property PDFolder As String = ""
    Public Property DesktopFolder As String = ""

    ' E-mail
    Public Property Email_Enabled As Boolean
    Public Property Email_SMTPServerName As String = "localhost"
    Public Property Email_FromAddress As String = ""
    Public Property Email_ToAddress As String = ""
    Public Property Email_Subject As String = ""
    Public Property Email_ServerUser As String = ""
    Public Property Email_ServerPW As String = ""

    ' Readers
    Public Property ReaderType As String = "RG900"
    Public Property ComPort As String = ""
    Public Property RG900SerialNumber As String = ""
    Public Property RG900LicenseKey As String = ""
    Public Property ReaderAddress As String = ""
    Public Property ImpinjLicenseKey As String = ""
    Public Property BarCodeModel As String = ""
    Public Property Antenna1Power As Double = 19 ' the RG900 power box (9 to 31) opens at 19
    ''' <summary>
    ''' Antennas 2 to 4 start at power 0, and all four enabled flags and sensitivities start False
    ''' and 0, so no antenna is enabled until set up.
    ''' </summary>
    Public Property Antenna2Power As Double
    Public Property Antenna3Power As Double
    Public Property Antenna4Power As Double
    Public Property Ant1Enabled As Boolean
    Public Property Ant2Enabled As Boolean
    Public Property Ant3Enabled As Boolean
    Public Property Ant4Enabled As Boolean
    Public Property Ant1Sensitivity As Integer
    Public Property Ant2Sensitivity As Integer
    Public Property Ant3Sensitivity As Integer
    Public Property Ant4Sensitivity As Integer
End Class
