' Plain data records for employees, tools, tool activity rows, user activity rows and marked
' items, filled either by XML deserialization (public fields and parameterless constructors) or
' from DataRow objects. ToolRecord's row constructor maps each recognized column to a field. It
' then builds LastUser and CurrentFENROZAMonitor as EmployeeRecords, which look themselves up
' through DBMgr, and asks DBMgr for the tool's photo paths by ToolId. ActivityRecord's row
' constructor also asks DBMgr for its ToolRecord, so loading a row can reach further into the
' database. Photos are serialized as byte arrays, and the Image properties convert to and from PNG
' bytes.
Imports System.IO

Imports System.ServiceModel

Imports GardeNix
Imports RenleTro

''' <summary>
''' Should have a child for each major well-known object.
''' Employee
''' Tool
''' Workgroup
''' Zone
'''   etc...
''' </summary>
''' <remarks></remarks>

Public Class EmployeeRecord

#Region "Properties"
  Public Enum EmployeeBadgeType
    RFID
    BARCODE
  End Enum

  Public EmployeeId As String

  Public LastName As String
  Public FirstName As String

  Public TagID As String
  ''' <summary>
  ''' Serialized form of the badge photo; BadgePhotoImage reads and writes through this array.
  ''' </summary>
  Public BadgePhotoBytes() As Byte

  ''' <summary>
  ''' XmlIgnore keeps the Image out of XML, so the photo travels only as BadgePhotoBytes.
  ''' </summary>
  <Xml.Serialization.XmlIgnore>
  Public Property BadgePhotoImage As Image
    Get
      ' Each read decodes a new Image from the bytes. Null bytes give Nothing, and bytes that fail
      ' to decode are logged as a warning and also give Nothing.
      Dim ImgOut As Image = Nothing

      Try
        If Me.BadgePhotoBytes IsNot Nothing Then
          ' The stream stays open because Image.FromStream needs its stream for as long as the
          ' image lives.
          Dim ms As New MemoryStream(Me.BadgePhotoBytes)
          ImgOut = Image.FromStream(ms)
        End If
      Catch ex As Exception
        Logger.AppLogger.LogMsgUncond(Logger.LogLevel.WARNING, Txt(448), ex.Message)
      End Try

      Return ImgOut
    End Get
    Set(value As Image)
      ' Nothing clears the bytes. Any other image is re-encoded as PNG, so a later read returns a
      ' new PNG-decoded copy rather than the instance that was set.
      m_BadgePhotoImage = value
      If value Is Nothing Then
        Me.BadgePhotoBytes = Nothing
      Else
        Using ms As New MemoryStream()
          value.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
          Me.BadgePhotoBytes = ms.ToArray()
        End Using
      End If
    End Set
  End Property
  Dim m_BadgePhotoImage As Image

#Disable Warning IDE0044 ' Add readonly modifier ' Set from XML
  Public MinutesInZone As Int32
#Enable Warning IDE0044 ' Add readonly modifier


  Public CurrentZone As String = ""
  Public CurrentWorkGroup As String = ""

#End Region
#Region "Methods"

  Public Sub New()

  End Sub

  ''' <summary>
  ''' SecLevel defaults to 0 when the caller does not pass it.
  ''' </summary>
  Public Sub New(EmployeeId As String, LastName As String, FirstName As String, TagID As String, Optional SecLevel As Int32 = 0)
    Me.EmployeeId = EmployeeId
    Me.LastName = LastName
    Me.FirstName = FirstName
    Me.TagID = TagID
    Me.EmployeeSecurity = SecLevel
  End Sub

  ''' <summary>
  ''' The employee with this ID as tblEmployees holds it; an ID not found there keeps only the ID.
  ''' </summary>
  Public Sub New(EmployeeId As String)
    Dim Found As EmployeeRecord = Nothing
    Me.EmployeeId = EmployeeId
    ' Only the names and security level are copied from the found record; TagID stays Nothing
    ' here.
    If DBMgr.LookupEmployeeById(EmployeeId, Found, False) Then
      Me.LastName = Found.LastName
      Me.FirstName = Found.FirstName
      Me.EmployeeSecurity = Found.EmployeeSecurity
    End If
  End Sub

  Public Sub New(ByVal oDR As DataRow)
    ' The row must hold Employee_ID, LastName, FirstName, TagID and EmployeeSecurity. CInt throws
    ' if EmployeeSecurity is DBNull or not numeric.
    Me.New(oDR.Item("Employee_ID").ToString, oDR.Item("LastName").ToString, oDR.Item("FirstName").ToString, oDR.Item("TagID").ToString, CInt(oDR.Item("EmployeeSecurity")))
  End Sub

#End Region
#Region "Calculated_Properties"

  ''' <summary>
  ''' First name, then Txt(524), then last name; ToString returns the same text.
  ''' </summary>
  Public ReadOnly Property FullName As String
    Get
      Return Me.FirstName & Txt(524) & Me.LastName
    End Get
  End Property

  ''' <summary>
  ''' Last name first, joined by Txt(530).
  ''' </summary>
  Public ReadOnly Property Name As String
    Get
      Return Me.LastName & Txt(530) & Me.FirstName
    End Get
  End Property

  ''' <summary>
  ''' Three elements in the fixed order ID, last name, first name.
  ''' </summary>
  Public ReadOnly Property Items As String()
    Get
      Dim str(2) As String
      str(0) = Me.EmployeeId
      str(1) = Me.LastName
      str(2) = Me.FirstName
      Return str
    End Get
  End Property

  Private m_EmployeeSecurity As Int32 = 0
  Public Property EmployeeSecurity As Int32
    Get
      Return Me.m_EmployeeSecurity
    End Get
    Set(value As Int32)
      Me.m_EmployeeSecurity = value
    End Set
  End Property
#End Region

  Public Overrides Function ToString() As String
    Return Me.FirstName & Txt(524) & Me.LastName
  End Function
End Class

''' <summary>
''' Tool or kit state, loaded either from a database row or from XML through its public fields.
''' </summary>
Public Class ToolRecord

#Region "Properties"
#Region "Enums"
  ''' <summary>
  ''' Checked_Out and Checked_In in ActivityRecord.ToolDispositions rely on CheckedOut being 0 and
  ''' CheckedIn being 1 here, so the first two members must keep their order.
  ''' </summary>
  Public Enum ToolStatusEnum
    CheckedOut
    CheckedIn
    Consumed
    ContaminatedNOTUSED
    LongTermStorage
    Removed
    Installed
    Lost
    UnKnown
    PolicyViolation
  End Enum

#End Region

  Public ToolId As String     'Is UTC NUmber
  Public TagID As String
  Public Description As String
  Public SerialNumber As String


#Disable Warning IDE0044 ' Add readonly modifier ' Set from xml
  Public ToolStatus As ToolStatusEnum
#Enable Warning IDE0044 ' Add readonly modifier

  'Set to true when Inspect by Service Center or Tech
#Disable Warning IDE0044 ' Add readonly modifier
  Public CurrentZone, CurrentWorkGroup As String

#Enable Warning IDE0044 ' Add readonly modifier

  Public LastUser As EmployeeRecord
  Public Quantity As Int32            'Some kits and some tools can be comprised of several items of the same type.
  Public QtyCheckedInOut As Int32
  Public LastSeenDateTime As Date
  Public Inspected As Boolean
  Public Lanyard As Boolean

  Public CatID, MFRName, MFRPart As String

  Public LastCalDate As Date    'Only valid for tools
  Public CalDueDate As Date

  Public UTCNumber As String 'Unique Tool Control Number

  Public InServiceDate As Date
  Public OutServiceDate As Date

  Public MaxComRating As String
  Public MaxComCategory As String

  Public SAMMId As String
  Public SAMMStatus As String '0=OK  1=attention  2=OOS

  Public ShelfLife As String

  'needed during check out of tool
  Public ExpectedReturnDate As Date = Now
  'Boolean, True = Out of particle spec.
  Public Contaminated As Boolean
  Public CurrentFENROZAMonitor As EmployeeRecord
  Public Remarks As String

  ''' <summary>
  ''' Relative paths that GetImage appends to PCMediaStoragePath; they are filled from DBMgr at the
  ''' end of a row load.
  ''' </summary>
  Public PhotoFilePaths As List(Of String)

  <Xml.Serialization.XmlIgnore>
  Public Property PhotoImage As Image
    Get
      Dim ImgOut As Image = Nothing

      Try
        If Me.PhotoBytes IsNot Nothing Then
          Dim ms As New MemoryStream(Me.PhotoBytes)
          ImgOut = Image.FromStream(ms)
        End If
      Catch ex As Exception
        Logger.AppLogger.LogMsgUncond(Logger.LogLevel.WARNING, Txt(448), ex.Message)
      End Try

      Return ImgOut
    End Get
    Set(value As Image)
      m_PhotoImage = value
      If value Is Nothing Then
        Me.PhotoBytes = Nothing
      Else
        Using ms As New MemoryStream()
          value.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
          Me.PhotoBytes = ms.ToArray()
        End Using
      End If
    End Set
  End Property
  Dim m_PhotoImage As Image

  ''' <summary>
  ''' Serialized form of the tool photo, read and written through PhotoImage.
  ''' </summary>
  Public PhotoBytes() As Byte

  Public DispoActivityRecs As List(Of ActivityRecord)

#End Region
#Region "Methods"

  Public Sub New()

  End Sub

  Public Sub New(ToolId As String, Description As String)
    Me.ToolId = ToolId
    Me.Description = Description
  End Sub

  Public Sub New(ByVal oDR As DataRow)
    ' Any exception inside the load is logged, and every field not yet set keeps its default.
    loadFromDataRow(oDR)
  End Sub

  Private Sub loadFromDataRow(ByVal oDataRow As DataRow)
    Const cnFuncRootName As String = "load"

    Try
      ' Each column name is upper-cased and matched against the Txt keys, so column order does not
      ' matter. Unmatched columns are ignored, and columns absent from the row leave their fields
      ' at their defaults.
      For Each DC As DataColumn In oDataRow.Table.Columns

        Select Case DC.ColumnName.ToUpper
          Case Txt(538)
            Me.UTCNumber = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(560)
            Me.Description = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(586)
            ' CType throws on empty or non-numeric text. With Quantity "" the catch below ends the
            ' load, so later columns, LastUser, the monitor and the photo paths are all skipped.
            Me.Quantity = CType(oDataRow.Item(DC.ColumnName).ToString & "", Int32)
          Case Txt(606)
            ' A value that is not a date falls back to the date converted from Txt(650).
            If IsDate(oDataRow(DC.ColumnName).ToString) Then
              Me.LastSeenDateTime = (oDataRow(DC.ColumnName).ToString & "")
            Else
              Me.LastSeenDateTime = Txt(650)
            End If
          Case Txt(674)
            Me.CurrentZone = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(700)
            Me.CurrentWorkGroup = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(736)
            Me.Inspected = Utilities.anythingToBoolean(oDataRow.Item(DC.ColumnName).ToString & "")
          Case Txt(758)
            Me.Lanyard = Utilities.anythingToBoolean(oDataRow.Item(DC.ColumnName).ToString & "")
          Case Txt(776)
            Me.Contaminated = Utilities.anythingToBoolean(oDataRow.Item(DC.ColumnName).ToString & "")
          Case Txt(804)
            ' The status text is upper-cased before matching. Any unrecognized text becomes
            ' UnKnown, so Lost, PolicyViolation and ContaminatedNOTUSED never come from this
            ' mapping.
            Select Case oDataRow.Item(DC.ColumnName).ToString.ToUpper
              Case Txt(820)
                Me.ToolStatus = ToolStatusEnum.Consumed
              Case Txt(840)
                Me.ToolStatus = ToolStatusEnum.CheckedIn
              Case Txt(862)
                Me.ToolStatus = ToolStatusEnum.CheckedOut
              Case Txt(886)
                Me.ToolStatus = ToolStatusEnum.Installed
              Case Txt(908)
                Me.ToolStatus = ToolStatusEnum.Removed
              Case Txt(926)
                Me.ToolStatus = ToolStatusEnum.LongTermStorage
              Case Else
                Me.ToolStatus = ToolStatusEnum.UnKnown
            End Select
          Case Txt(960)
            Me.ToolId = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(976)
            Me.TagID = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(990)
            Me.SerialNumber = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(1018)
            Me.CatID = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(1032)
            Me.MFRName = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(1050)
            Me.MFRPart = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(1068)
            ' An empty value and a non-date value both take the Txt(650) fallback; only parseable
            ' text is converted. The same pattern applies to the three date columns that follow.
            If oDataRow.Item(DC.ColumnName).ToString = "" Then Me.LastCalDate = Txt(650) Else If IsDate(oDataRow(DC.ColumnName).ToString) Then Me.LastCalDate = (oDataRow(DC.ColumnName).ToString & "") Else Me.LastCalDate = Txt(650)
          Case Txt(1094)
            If oDataRow.Item(DC.ColumnName).ToString = "" Then Me.CalDueDate = Txt(650) Else If IsDate(oDataRow(DC.ColumnName).ToString) Then Me.CalDueDate = (oDataRow(DC.ColumnName).ToString & "") Else Me.CalDueDate = Txt(650)
          Case Txt(1118)
            If oDataRow.Item(DC.ColumnName).ToString = "" Then Me.InServiceDate = Txt(650) Else If IsDate(oDataRow(DC.ColumnName).ToString) Then Me.InServiceDate = (oDataRow(DC.ColumnName).ToString & "") Else Me.InServiceDate = Txt(650)
          Case Txt(1148)
            If oDataRow.Item(DC.ColumnName).ToString = "" Then Me.OutServiceDate = Txt(650) Else If IsDate(oDataRow(DC.ColumnName).ToString) Then Me.OutServiceDate = (oDataRow(DC.ColumnName).ToString & "") Else Me.OutServiceDate = Txt(650)
          Case Txt(1180)
            Me.MaxComRating = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(1208)
            Me.MaxComCategory = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(1240)
            Me.SAMMId = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(1256)
            Me.SAMMStatus = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(1282)
            Me.ShelfLife = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(1304)
            Me.Remarks = oDataRow.Item(DC.ColumnName).ToString & ""
          Case Txt(1322)
            ' With no such column, ExpectedReturnDate keeps the Now captured when the object was
            ' constructed.
            If oDataRow.Item(DC.ColumnName).ToString = "" Then Me.ExpectedReturnDate = Txt(650) Else If IsDate(oDataRow(DC.ColumnName).ToString) Then Me.ExpectedReturnDate = (oDataRow(DC.ColumnName).ToString & "") Else Me.ExpectedReturnDate = Txt(650)
        End Select
      Next

      ' This column is read by name rather than through the loop, so a row without it throws and
      ' the catch skips the monitor and the photos. An empty value or Txt(1400) gives a
      ' placeholder whose four fields are all Txt(190), with no database lookup; any other value
      ' triggers an EmployeeRecord lookup by ID.
      If oDataRow.Item(Txt(1362)).ToString = "" Or oDataRow.Item(Txt(1362)).ToString.ToUpper = Txt(1400) Then
        Me.LastUser = New EmployeeRecord With {.FirstName = Txt(190), .LastName = Txt(190), .TagID = Txt(190), .EmployeeId = Txt(190)}
      Else
        Me.LastUser = New EmployeeRecord(oDataRow.Item(Txt(1362)).ToString)
      End If

      ' Same placeholder-or-lookup rule as LastUser, applied to the monitor column.
      If oDataRow.Item(Txt(1418)).ToString = "" Or oDataRow.Item(Txt(1418)).ToString.ToUpper = Txt(1400) Then
        Me.CurrentFENROZAMonitor = New EmployeeRecord With {.FirstName = Txt(190), .LastName = Txt(190), .TagID = Txt(190), .EmployeeId = Txt(190)}
      Else
        Me.CurrentFENROZAMonitor = New EmployeeRecord(oDataRow.Item(Txt(1418)).ToString)
      End If

      ' This must come after the loop, because ToolId is only set once its column has been
      ' matched.
      PhotoFilePaths = DBMgr.GetPhotosForTool(Me.ToolId)

    Catch ex As Exception
      Logger.AppLogger.LogMsg(Logger.LogLevel.ERROR, Txt(1460), ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' ImageNumber is a zero-based index into PhotoFilePaths, and the path is appended to
  ''' PCMediaStoragePath with no separator added. A bad index, a null list or a missing file is
  ''' logged, and the result is then Nothing, the default of an unassigned local.
  ''' </summary>
  Public Function GetImage(ImageNumber As Int32) As Image
    Dim ReturnIMG As Image
    Dim ms As MemoryStream = Nothing
    Dim imgForDB As Image = Nothing

    Try
      imgForDB = New Bitmap(App.Configuration.PCMediaStoragePath & Me.PhotoFilePaths(ImageNumber))
      ReturnIMG = imgForDB
    Catch ex As Exception
      Logger.AppLogger.LogMsgUncond(Logger.LogLevel.WARNING, Txt(1568) & ex.Message)
    End Try

    Return ReturnIMG
  End Function

#End Region
#Region "Calculated_Properties"

  ''' <summary>
  ''' Twelve slots. Several slots join two fields with no separator, e.g. CatID "A1" and MFRName
  ''' "B2" give "A1B2" in slot 3, and slot 5 is the last calibration date immediately followed by
  ''' the due date.
  ''' </summary>
  Public ReadOnly Property Items As String()
    Get
      Dim str(11) As String

      str(0) = Me.ToolId
      str(1) = Me.Description
      str(2) = Me.SerialNumber
      str(3) = Me.CatID & Me.MFRName
      str(4) = Me.MFRPart
      str(5) = Me.LastCalDate.ToShortDateString.ToString & Me.CalDueDate.ToShortDateString
      str(6) = Me.InServiceDate.ToShortDateString & Me.OutServiceDate.ToShortDateString
      str(7) = Me.MaxComRating
      str(8) = Me.MaxComCategory & Me.SAMMId
      str(9) = Me.SAMMStatus
      str(10) = Me.ShelfLife
      str(11) = Me.UTCNumber

      Return str
    End Get
  End Property
#End Region

  Public Overrides Function ToString() As String
    ' The Items values, joined by Txt(530) and wrapped between Txt(1616) and Txt(1624).
    Return Txt(1616) & String.Join(Txt(530), Me.Items) & Txt(1624)
  End Function
End Class

''' <summary>
''' One row of tblToolsUsage: a tool checked in, out or changed, or a disposition of part of its
''' quantity waiting to be written.
''' </summary>
Public Class ActivityRecord

  ''' <summary>
  ''' Values of tblToolsUsage.Disposition: InsertActivityRecord stores the tool status there, so
  ''' Checked_Out is 0 and Checked_In is 1 as in ToolRecord.ToolStatusEnum.
  ''' </summary>
  Public Enum ToolDispositions
    Checked_Out
    Checked_In
    Handtruck
    Cradle
    In_Hand
    Pick_to_cart
    Repair_Department
    Tool_Cage
    Kitting
    LTA
  End Enum

  Public EntryID As Int32
  Public ActionCode As String
  Public CartId As String     'StationID
  Public Zone, WorkGroup As String
  Public EmployeeId, FirstName, LastName As String
  Public Timestamp As Date
  Public ToolId, TagID, Remarks As String
  Public Disposition As Int32
  Public Inspected, Lanyard, Contaminated As Boolean
  Public Quantity As Int32
  Public DateIN, DateOut As Date
  Public MonitorID, MonitorNameFirst, MonitorNameLast As String
  ''' <summary>
  ''' Filled by a DBMgr lookup on ToolId whenever the record is built from a row.
  ''' </summary>
  Public ToolRec As ToolRecord

  Public Sub New()

  End Sub

  Public Sub New(ByVal oDR As DataRow)
    ' Every named column must exist. CInt on ID and CDate on Timestamp throw when the value is
    ' DBNull or unconvertible.
    Me.EntryID = CInt(oDR.Item("ID"))
    Me.ActionCode = oDR.Item("ActionCode").ToString
    Me.CartId = oDR.Item("StationID").ToString
    Me.Zone = oDR.Item("Zone").ToString
    Me.WorkGroup = oDR.Item("WorkGroup").ToString
    Me.EmployeeId = oDR.Item("EmployeeID").ToString
    Me.FirstName = oDR.Item("FirstName").ToString
    Me.LastName = oDR.Item("LastName").ToString
    Me.Timestamp = CDate(oDR.Item("Timestamp"))
    Me.ToolId = oDR.Item("ToolID").ToString
    Me.TagID = oDR.Item("TagID").ToString
    Me.Remarks = oDR.Item("Remarks").ToString
    ' Val keeps this tolerant: "" gives 0 and "3x" gives 3, where CInt alone would throw. Quantity
    ' below is read the same way.
    Me.Disposition = CInt(Val(oDR.Item("Disposition").ToString))
    Me.Inspected = Utilities.anythingToBoolean(oDR.Item("inspected"))
    Me.Lanyard = Utilities.anythingToBoolean(oDR.Item("Lanyard"))
    Me.Contaminated = Utilities.anythingToBoolean(oDR.Item("Contaminated"))
    Me.Quantity = CInt(Val(oDR.Item("Quantity").ToString))
    ' TimeIn and TimeOut are set only when they parse as dates; otherwise they keep the default
    ' Date value.
    If IsDate(oDR.Item("TimeIn")) Then Me.DateIN = CDate(oDR.Item("TimeIn"))
    If IsDate(oDR.Item("TimeOut")) Then Me.DateOut = CDate(oDR.Item("TimeOut"))
    Me.MonitorID = oDR.Item("FENROZAEmployeeID").ToString
    Me.MonitorNameFirst = oDR.Item("FENROZAFirstName").ToString
    Me.MonitorNameLast = oDR.Item("FENROZALastName").ToString
    ' One tool lookup runs per constructed record, so loading many rows costs one lookup each.
    Me.ToolRec = DBMgr.LookupToolByToolID(Me.ToolId)
  End Sub
End Class

''' <summary>
''' One row of tblUserActivity (an employee's IN, OUT, LOGIN or LOGOUT).
''' </summary>
Public Class UserActivityRecord
  Public ActionCode As String

  ''' <summary>
  ''' Only ActionCode is taken from the row; all other columns are ignored.
  ''' </summary>
  Public Sub New(ByVal oDR As DataRow)
    Me.ActionCode = oDR.Item("ActionCode").ToString
  End Sub
End Class

''' <summary>
''' One tool of the Mark Item As list, as the text tblTools holds.
''' </summary>
Public Class MarkItemList
  ''' <summary>
  ''' Plain text with no conversion; Status is kept as text rather than as a ToolStatusEnum value.
  ''' </summary>
  Public Description, TagId, ToolId, Status As String
End Class
