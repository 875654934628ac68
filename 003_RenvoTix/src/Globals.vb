Imports System.Text
Imports System.Security
Imports System.Security.Cryptography
Imports RenleTro.Logger

Public Module Globals

    Public Enum SecurityLevel
        Associate = 0
        FENROZA_Monitor = 1
        Administrator = 2
    End Enum

    Public Enum AppState
        EmployeeBadge
        CheckIn
        CheckOut
        InitializeTags
        DecommissionTags
        IDLE
        EditTool
    End Enum

    Public IsReadOnly As Boolean

    Public CurrentState As AppState
    Public CurrentWorkGroup As String
    ''' <summary>
    ''' Stays empty until a zone is confirmed in frmZoneSelect.
    ''' </summary>
    Public CurrentZone As String = ""
    Public CartID As String
    Public DBMgr As DBControl

    ''' <summary>
    ''' These lists must be loaded before forms that iterate them, such as frmZoneSelect.
    ''' </summary>
    Public AllZones As List(Of String)
    Public AllWorkGroups As List(Of String)
    Public AllRemarks As List(Of String)

    Public CurrentUsers As List(Of EmployeeRecord)
    Public CurrentUserCheckingInOut As EmployeeRecord
    Public DispositionActivityRecs As List(Of ActivityRecord)

    Public Enum StationTypeEnum
        RENVOTIX
        TOOLCRIB
    End Enum
    Public StationType As StationTypeEnum

    ''' <summary>
    ''' Station types as App.Configuration.StationType holds them, compared upper-cased.
    ''' </summary>
    Public Class StationTypeValues
        Public Const FabricationAndTestStation As String = "FABRICATIONANDTESTSTATION"
    End Class

    ''' <summary>
    ''' tblToolsUsage.ActionCode of a tool checked in, checked out or changed: one character, as
    ''' InsertActivityRecord writes it.
    ''' </summary>
    ''' <summary>
    ''' Work groups with a fixed role: the tool crib's own group, the group a crib hands tools out
    ''' to (the tab a crib adds) and the backshop, which checks in no tools.
    ''' </summary>
    Public Const CRIBNAME As String = "TOOLCRIB"
    Public Const DEFAULT_WORKGROUP As String = "UNLIMITED"
    Public Const BACKSHOPNAME As String = "BACKSHOP"
    ''' <summary>
    ''' Tag prefix of items entered without an RFID tag: their tag is the ID MakeToolID builds.
    ''' </summary>
    Public Const SPECIALITEM_BADGES As String = "FMENOID-"

    Public Const CHAR_ACTION_CODE_IN As Char = "I"c
    Public Const CHAR_ACTION_CODE_OUT As Char = "O"c
    Public Const CHAR_ACTION_CODE_UPDATE As Char = "U"c

    Public Const NO_DB_CONN_MSG As String = "Unable to connect to the database. Open Settings to check the connection?"
    Public Const NO_DB_CONN_MSG_TITLE As String = "No Database Connection"
    ''' <summary>
    ''' Held in frmReadBadge's badge box when an entry failed; the form submits it as it loads.
    ''' </summary>
    Public Const ENTRY_FAILED_APPIDVAL As String = "ENTRY_FAILED"

    Public WithEvents ReadBadge As frmReadBadge

    Public ToolTypes As AutoCompleteStringCollection
    Public acChkInOutDesc As AutoCompleteStringCollection

    Public MessageTimeOut As Integer
    Public PhotoTimeOut As Integer
    ''' <summary>
    ''' Read once when the module is first used; later configuration changes are not seen here.
    ''' </summary>
    Public UseCamera As Boolean = App.Configuration.UseCamera

    Public mHasSafetyEquipment As Boolean = False

    Public TrialVersion As Boolean = True
    Public TrialExpire As Date = #1/31/2015#
    Private mCryptoLicense As LogicNP.CryptoLicensing.CryptoLicense
    Public mLicenseCode As String 'Used on logon

    ''' <summary>
    ''' Generates a 16-byte Message Digest (MD5) hash using a string as
    ''' source data.
    ''' </summary>
    ''' <param name="source">Source string to be hashed.</param>
    ''' <returns>Resultant hash string formatted as lower-case
    ''' hexadecimal characters.</returns>
    Public Function GenerateMD5Hash _
      (ByVal source As String) As String

        Try
            Dim MD5 As New MD5CryptoServiceProvider

            ' Get source data as array of bytes
            Dim data As Byte() =
              Encoding.UTF8.GetBytes(source)

            ' Compute hash value based on source data
            Dim md5Data As Byte() = MD5.ComputeHash(data)

            ' Convert hash value to character string
            Dim hash As String = ""
            Dim temp As String = ""
            ' MD5 yields 16 bytes, so the result is always 32 lowercase hex characters.
            hash = ByteArrayToString(md5Data)

            Return hash

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Function ByteArrayToString(
      ByVal arrInput() As Byte) As String

        ' Each byte becomes two hex characters, e.g. 255 becomes "ff", so capacity is exactly
        ' twice the input.
        Dim builder As New StringBuilder(arrInput.Length * 2)

        For intIndex As Integer = 0 To arrInput.Length - 1
            builder.Append(arrInput(intIndex).ToString("x2"))
        Next intIndex

        Return builder.ToString.ToLower
    End Function

    Public Sub SetLoggingLevel()
        Dim lvl As LogLevel = LogLevel.Info

        ' Matched case-insensitively; any unlisted value falls back to Info.
        Select Case App.Configuration.LogLevel.ToUpper
            Case "ALL" : lvl = LogLevel.All
            Case "DEBUG" : lvl = LogLevel.Debug
            Case "INFO" : lvl = LogLevel.Info
            Case "WARN" : lvl = LogLevel.Warn
            Case "ERROR" : lvl = LogLevel.Error
            Case "FATAL" : lvl = LogLevel.Fatal
            Case Else : lvl = LogLevel.Info
        End Select

        ' Clearing first keeps repeated calls from adding a second file logger.
        AppLogger.Clear()
        AppLogger.Add(New FileLogger(lvl))
    End Sub

    ''' <summary>
    ''' Errors while opening or showing the viewer are swallowed; the call blocks until the 1200 by
    ''' 750 window is closed.
    ''' </summary>
    Public Sub ShowLargeView(ByVal pMediaFile As String, ByVal pMediaType As String)
        Try
            Dim larger As frmMediaViewLarge = Nothing

            larger = New frmMediaViewLarge
            larger.MediaType = pMediaType
            larger.MediaFile = pMediaFile
            larger.Width = 1200
            larger.Height = 750
            larger.StartPosition = FormStartPosition.CenterScreen
            larger.ShowDialog()
            larger.Dispose()

        Catch ex As Exception
            'Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Takes the stored integer; anything outside the listed dispositions returns "Unknown".
    ''' </summary>
    Public Function ToolEnumerationToString(ByVal pDisposition As Integer) As String
        Dim strDisposition As String = ""

        Try
            Select Case pDisposition
                Case ActivityRecord.ToolDispositions.Checked_In
                    strDisposition = "Checked In"
                Case ActivityRecord.ToolDispositions.Checked_Out
                    strDisposition = ("Checked Out")
                Case ActivityRecord.ToolDispositions.Handtruck
                    strDisposition = ("Handtruck")
                Case ActivityRecord.ToolDispositions.Cradle
                    strDisposition = ("Placed in cradle")
                Case ActivityRecord.ToolDispositions.In_Hand
                    strDisposition = ("In Hand")
                Case ActivityRecord.ToolDispositions.Pick_to_cart
                    strDisposition = ("Pick to cart")
                Case ActivityRecord.ToolDispositions.Repair_Department
                    strDisposition = ("Repair Department")
                Case ActivityRecord.ToolDispositions.Tool_Cage
                    strDisposition = ("Tool Cage")
                Case ActivityRecord.ToolDispositions.Kitting
                    strDisposition = ("Kitting")
                Case ActivityRecord.ToolDispositions.LTA
                    strDisposition = ("LTA")
                Case Else
                    strDisposition = "Unknown"
            End Select

        Catch ex As Exception
            'DO NOTHING
        End Try

        Return strDisposition
    End Function
End Module
