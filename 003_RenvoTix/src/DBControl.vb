Imports GardeNix
Imports RenleTro
Imports RenleTro.Logger

Public Class DBControl
    ''' <summary>
    ''' Every method that builds SQL as text runs it through this object; it is bound once, in the
    ''' constructor, to the connection string the instance was created with.
    ''' </summary>
    Private m_da As DataAccess
    ''' <summary>
    ''' Scratch DataSet shared by most query methods. Each call overwrites it with its own result,
    ''' so it holds only the last query's rows, and overlapping calls on one instance would replace
    ''' each other's data.
    ''' </summary>
    Private m_ds As DataSet
    ''' <summary>
    ''' Cache of the last IsConnected answer; it is returned unchanged only when m_da is Nothing.
    ''' </summary>
    Private m_IsConnected As Boolean
    ''' <summary>
    ''' Kept for IsConnected and for the methods that open their own SqlConnection with parameters
    ''' instead of going through m_da.
    ''' </summary>
    Private m_ConnectionString As String
    Private Const UNSERVICEABLE As Integer = 2  ' the disposition "Recommended for Unserviceability" (frmEditToolRecord)
    Private Const c_NO_MAS As String = "NO_MAS" ' no zone or work group yet

    ''' <summary>
    ''' Reads the connection string from App.Configuration and hands it to the other constructor, so
    ''' both paths set m_ConnectionString and m_da the same way.
    ''' </summary>
    Public Sub New()
        Me.New(App.Configuration.SQLConnectionString)
    End Sub

    Public Sub New(ByVal ConnectionString As String)
        m_ConnectionString = ConnectionString
        ' The database type is fixed to SQL Server, which matches the T-SQL (TOP, BACKUP DATABASE)
        ' used throughout the class.
        m_da = New DataAccess(DataAccess.enumDBType.SqlServer, ConnectionString)
    End Sub

    ''' <summary>
    ''' Joins the four parts, as given, into a SQL Server connection string that logs in with a user
    ''' id and password. With server S, database D and user U it yields "Data Source=S;Initial
    ''' Catalog=D;Persist Security Info=True;User ID=U;Password=" followed by PW.
    ''' </summary>
    Public Function CreateConnectionString(ByVal ServerName As String, ByVal DB As String, ByVal UID As String, ByVal PW As String) As String
        Dim RetVal As String
        RetVal = "Data Source=" & ServerName & ";Initial Catalog=" & DB & ";Persist Security Info=True;User ID=" & UID & ";Password=" & PW
        Return RetVal
    End Function

    Public ReadOnly Property IsConnected() As Boolean
        Get
            ' Asks the data-access layer on every read instead of trusting the cached flag, so the
            ' answer reflects the connection's current state; the field is refreshed as a side
            ' effect.
            If (m_da IsNot Nothing) Then
                m_IsConnected = m_da.IsConnected(m_ConnectionString)
            End If
            Return m_IsConnected
        End Get
    End Property

    ''' <summary>
    ''' Writes one tblUserActivity row for the employee and action, taking zone and work group from
    ''' Globals rather than from the record. Returns True only when exactly one row was inserted.
    ''' </summary>
    Public Function InsertUserLogin(ByVal empRec As EmployeeRecord, ByVal ActionCode As String) As Boolean
        Dim strSQL As String = ""
        Try
            ' Name, zone and work group become Null when Nothing, while the employee id becomes an
            ' empty string; StringToInsertValue cuts each to 50 characters. The timestamp is Now
            ' in the machine's default date text, and the action code is quote-doubled by SqlText.
            strSQL = "Insert into tblUserActivity (UserName, UserID, Zone, WorkGroup, Timestamp, ActionCode) Values(" _
                         & StringToInsertValue(empRec.FullName, 50, True) _
                         & "," & StringToInsertValue(empRec.EmployeeId, 50, False) _
                         & "," & StringToInsertValue(Globals.CurrentZone, 50, True) _
                         & "," & StringToInsertValue(Globals.CurrentWorkGroup, 50, True) _
                         & ",'" & Now _
                         & "','" & SqlText(ActionCode) _
                         & "')"
            If m_da.ExecuteNonQuery(strSQL) = 1 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Logs the full error text unconditionally, then rethrows it inside a new Exception
            ' whose message names this method. New StackFrame() with no arguments describes the
            ' current method's own frame, so GetMethod().Name yields InsertUserLogin. The original
            ' error stays reachable as InnerException; the same pattern recurs below.
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns the newest tblUserActivity row for the user whose ActionCode starts with the same
    ''' letter as pActionCode, or Nothing when there is none.
    ''' </summary>
    Public Function GetLastEmployeeUserActivity(ByVal pActionCode As String, ByVal pUserId As String) As UserActivityRecord
        Dim strSQL As String = ""
        Dim LastAction As String = ""
        Dim UserActivityRec As UserActivityRecord = Nothing
        Try
            ' Only the first character is kept, so "IN" becomes the LIKE pattern "I%" and matches
            ' any code beginning with I. An empty pActionCode makes Substring throw, which lands
            ' in the Catch and is rethrown.
            LastAction = pActionCode.Substring(0, 1)
            LastAction &= "%"
            ' TOP 1 with TimeStamp DESC picks the latest matching row; rows with equal timestamps
            ' have no further ordering.
            strSQL = "Select top 1 * from tblUserActivity where UserID='" & SqlText(pUserId) & "' and ActionCode like '" & SqlText(LastAction) & "' order by TimeStamp DESC"
            m_ds = m_da.ExecuteQuery(strSQL)
            If m_ds.Tables(0).Rows.Count > 0 Then
                UserActivityRec = New UserActivityRecord(m_ds.Tables(0).Rows.Item(0))
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
        Return UserActivityRec
    End Function

    ''' <summary>
    ''' The employee's latest IN or OUT row of tblUserActivity (Nothing when there is none): the
    ''' row check-in and check-out read to tell whether the employee is in the zone.
    ''' </summary>
    Public Function GetLastEmployeeInOutActivity(ByVal pUserId As String) As UserActivityRecord
        Try
            ' Opens its own connection rather than using m_da, and the user id travels as a
            ' parameter, so no SqlText doubling is applied. ID DESC breaks ties between rows with
            ' the same TimeStamp in favour of the higher ID. The Using block disposes the adapter,
            ' command and connection on every exit, including the early Return.
            Using con As New SqlClient.SqlConnection(m_ConnectionString), cmd As New SqlClient.SqlCommand("Select top 1 * from tblUserActivity where UserID = @UserID and ActionCode in ('IN', 'OUT') order by TimeStamp DESC, ID DESC", con), da As New SqlClient.SqlDataAdapter(cmd)
                Dim dt As New DataTable
                cmd.Parameters.AddWithValue("@UserID", pUserId)
                ' Fill opens and closes the connection itself and returns the number of rows
                ' added, so zero rows falls through to Return Nothing.
                If da.Fill(dt) > 0 Then Return New UserActivityRecord(dt.Rows(0))
            End Using
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in GetLastEmployeeInOutActivity()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in GetLastEmployeeInOutActivity()", ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Lists tools whose ToolStatus is 16 and whose CurrentZone equals Zone; an empty list means
    ''' none matched.
    ''' </summary>
    Public Function GetConsumedItemsForZone(Zone As String) As List(Of ToolRecord)
        Dim strSQL As String = ""
        Dim ds As DataSet = Nothing
        Dim retval As New List(Of ToolRecord)
        Try
            strSQL = "Select * from tblTools where ToolStatus=16 and CurrentZone='" & SqlText(Zone) & "'"
            ds = m_da.ExecuteQuery(strSQL)
            For Each dro As DataRow In ds.Tables(0).Rows
                retval.Add(New ToolRecord(dro))
            Next
            Return retval
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Fills a typed tblToolsLeftInZone table through the generated adapter's
    ''' FillByZoneBetweenDates, whose parameter order is start, end, zone.
    ''' </summary>
    Public Function ToolsLeftInZone(pZone As String, pStartDate As DateTime, pEndDate As DateTime) As ToolTracDataSet.tblToolsLeftInZoneDataTable
        Dim retval As New ToolTracDataSet.tblToolsLeftInZoneDataTable
        Dim ta As New ToolTracDataSetTableAdapters.taToolsLeftInZone
        ' The adapter uses App.Configuration.SQLConnectionString, not m_ConnectionString, so an
        ' instance built with another string still reads the configured database here. There is no
        ' Try, so adapter errors reach the caller unwrapped.
        ta.Connection.ConnectionString = App.Configuration.SQLConnectionString
        ta.FillByZoneBetweenDates(retval, pStartDate, pEndDate, pZone)
        Return retval
    End Function

    ''' <summary>
    ''' Fills table ControlLogData of pDataSet with the activity (view ControlLogList) of one zone
    ''' and work order (work group) between two times, for rptControlLog.
    ''' </summary>
    Public Function GetControlLogData(ByVal pZone As String, ByVal pWorkGroup As String, ByVal pBeginDate As DateTime, ByVal pEndDate As DateTime, ByVal pDataSet As ToolTracDataSet, ByRef pMessage As String) As Boolean
        Try
            ' Both date bounds are inclusive. The values are passed as typed parameters, so the
            ' DateTime arguments keep their time of day instead of being turned into culture text.
            Using con As New SqlClient.SqlConnection(m_ConnectionString), cmd As New SqlClient.SqlCommand("Select * from ControlLogList where Zones = @Zone and WorkOrder = @WorkOrder and TimeStamp >= @BeginDate and TimeStamp <= @EndDate order by TimeStamp", con), da As New SqlClient.SqlDataAdapter(cmd)
                cmd.Parameters.AddWithValue("@Zone", pZone)
                cmd.Parameters.AddWithValue("@WorkOrder", pWorkGroup)
                cmd.Parameters.AddWithValue("@BeginDate", pBeginDate)
                cmd.Parameters.AddWithValue("@EndDate", pEndDate)
                ' Fill creates ControlLogData in pDataSet if it is absent and adds rows to it.
                ' pMessage is written only when nothing came back and otherwise keeps the caller's
                ' value. The method still returns True for zero rows, so callers tell "empty" from
                ' "failed" by pMessage.
                If da.Fill(pDataSet, "ControlLogData") = 0 Then pMessage = "No activity for this zone and work order in that time."
            End Using
            Return True
        Catch ex As Exception
            ' On failure the exception text goes back through pMessage and the method returns
            ' False instead of throwing, unlike most methods here.
            pMessage = ex.Message
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in GetControlLogData()", GardeNix.Utilities.getFullErrorMessage(ex))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Finds the first tblTools row with this TagID, or Nothing when none matches or the query
    ''' fails; a failure is only logged.
    ''' </summary>
    Public Function LookUpToolByTagID(ByVal TagID As String) As ToolRecord
        Dim strSQL As String
        Dim ds As DataSet = Nothing
        Dim retval As ToolRecord = Nothing
        strSQL = "Select * from tblTools where TagID='" & SqlText(TagID) & "'"

        Try
            ds = m_da.ExecuteQuery(strSQL)
            If ds.Tables(0).Rows.Count > 0 Then
                retval = New ToolRecord(ds.Tables(0).Rows.Item(0))
            End If
            Return retval

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "exception '{0}'", ex.Message)
            ' Exit Function returns the function's own return variable, which the Finally below
            ' sets to retval; retval is still Nothing when the query itself threw.
            Exit Function
        Finally
            If ds IsNot Nothing Then
                ds = Nothing
            End If
            ' On the normal path Return has already fixed the result to retval, so this assignment
            ' only matters after the Exit Function above.
            LookUpToolByTagID = retval
        End Try

    End Function

    ''' <summary>
    ''' Same lookup as LookUpToolByTagID, keyed on ToolID. When the query throws, the Catch only
    ''' logs and the function ends without a Return, so the caller gets Nothing, just as for a
    ''' missing tool.
    ''' </summary>
    Public Function LookupToolByToolID(ToolID As String) As ToolRecord
        Dim strSQL As String
        Dim ds As DataSet = Nothing

        Try

            strSQL = "Select * from tblTools where ToolID='" & SqlText(ToolID) & "'"
            ds = m_da.ExecuteQuery(strSQL)
            If ds.Tables(0).Rows.Count > 0 Then
                Dim TR As New ToolRecord(ds.Tables(0).Rows.Item(0))
                Return TR
            Else
                Return Nothing
            End If
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "exception '{0}'", ex.Message)
        Finally
            If ds IsNot Nothing Then
                ds = Nothing

            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes every tblRemarks row whose text equals Remark exactly. Returns True only when
    ''' exactly one row was removed; if two identical remarks existed, both are deleted and the
    ''' result is False.
    ''' </summary>
    Public Function DeleteRemark(ByVal Remark As String) As Boolean
        Dim strSQL As String
        Try
            strSQL = "Delete from tblRemarks where Remark='" & SqlText(Remark) & "'"
            If m_da.ExecuteNonQuery(strSQL) = 1 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try

    End Function

    ''' <summary>
    ''' Builds full file paths from tblPhotos for one tool, in the order the server returns them. On
    ''' an error the Catch logs and the function ends without a Return, which gives Nothing rather
    ''' than an empty list.
    ''' </summary>
    Public Function GetPhotosForTool(ByVal ToolID As String) As List(Of String)
        Dim strSQl As String = ""
        Dim Retval As New List(Of String)
        Dim FullPath As String = ""
        Try
            strSQl = "Select * from tblPhotos where ToolID='" & SqlText(ToolID) & "'"
            m_ds = m_da.ExecuteQuery(strSQl)
            For Each dro As DataRow In m_ds.Tables(0).Rows
                FullPath = dro.Item("Path").ToString
                ' A backslash is added only when Path lacks one. Path "D:\Photos" with File
                ' "t1.jpg" gives "D:\Photos\t1.jpg", and Path "D:\Photos\" gives the same result
                ' without a doubled separator.
                If FullPath.EndsWith("\") Then
                    FullPath &= dro.Item("File").ToString
                Else
                    FullPath &= "\" & dro.Item("File").ToString
                End If
                Retval.Add(FullPath)
            Next
            Return Retval

        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Error in GetPhotosForTool for ToolID " & ToolID, GardeNix.Utilities.getFullErrorMessage(ex))
        End Try

    End Function

    ''' <summary>
    ''' Stores a photo reference by splitting FilePath into directory and file name, which
    ''' GetPhotosForTool joins again. Any error is logged and gives False.
    ''' </summary>
    Public Function InsertPhotoForTool(ByVal ToolID As String, ByVal FilePath As String) As Boolean
        Dim strSQL As String = ""
        Dim FileName As String = ""
        Dim NewPath As String = ""
        Try
            FileName = IO.Path.GetFileName(FilePath)
            ' Removing the file name leaves the directory with its trailing backslash, so
            ' "D:\Photos\t1.jpg" is stored as Path "D:\Photos\" and File "t1.jpg".
            NewPath = FilePath.Replace(FileName, "")
            strSQL = "Insert into tblPhotos (ToolID, Path, File) Values(" _
                & "'" & SqlText(ToolID) & "'," _
                & "'" & SqlText(NewPath) & "'," _
                & "'" & SqlText(FileName) & "')"
            Return m_da.ExecuteNonQuery(strSQL) = 1

        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Error in InsertPhotoForTool with ToolID " & ToolID, GardeNix.Utilities.getFullErrorMessage(ex))
        End Try

    End Function

    ''' <summary>
    ''' Deletes by file name alone, across all tools; True only when exactly one row matched.
    ''' </summary>
    Public Function DeletePhoto(ByVal FileName As String) As Boolean
        Dim strSQL As String = "Delete from tblPhotos where File='" & SqlText(FileName) & "'"
        Try
            Return m_da.ExecuteNonQuery(strSQL) = 1
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Zonelist is replaced with a fresh list before querying, so even on failure the caller gets
    ''' an empty list, never its old one. Returns True once the rows have been walked, and False
    ''' when the query or the loop fails.
    ''' </summary>
    Public Function GetZones(ByRef Zonelist As List(Of String)) As Boolean
        Dim sql As String
        Zonelist = New List(Of String)
        Try
            sql = String.Format("select * from tblZones order by Zone")
            m_ds = m_da.ExecuteQuery(sql)
            Try
                For Each dro As DataRow In m_ds.Tables(0).Rows
                    Try
                        ' A row whose Zone cannot be added is logged and skipped, and the rest of
                        ' the list is kept.
                        Zonelist.Add(dro.Item("Zone"))
                    Catch ex As Exception
                        AppLogger.LogMsg(Logger.LogLevel.Error, "Error in GetZones {0}", ex.Message)
                    End Try
                Next
                Return True
            Catch ex As Exception
                AppLogger.LogMsg(Logger.LogLevel.Error, "Error in GetZones {0}", ex.Message)
            Finally
            End Try
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "Error in GetZones {0}", ex.Message)

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns every remark in the order the server gives them (there is no ORDER BY); a DBNull
    ''' remark becomes an empty string through ToString.
    ''' </summary>
    Public Function GetAllRemarks() As List(Of String)
        Dim retval As New List(Of String)
        Dim rmk As String
        Dim StrSQL As String
        Try
            StrSQL = "Select * from tblRemarks"
            m_ds = m_da.ExecuteQuery(StrSQL)
            For Each dro As DataRow In m_ds.Tables(0).Rows
                rmk = dro.Item("Remark").ToString
                retval.Add(rmk)
            Next
            Return retval
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Remark is cut to 250 characters; because AllowNulls is False, a Nothing remark is stored as
    ''' an empty string, not Null.
    ''' </summary>
    Public Function InsertRemark(ByVal Remark As String) As Boolean
        Dim strSQL As String = ""
        Try
            strSQL = "Insert into tblRemarks (Remark) Values(" & StringToInsertValue(Remark, 250, False) & ")"
            If m_da.ExecuteNonQuery(strSQL) = 1 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try

    End Function

    ''' <summary>
    ''' Deletes the employee with this exact id. Unlike most deletes here, an exception is logged
    ''' and turned into False rather than rethrown.
    ''' </summary>
    Public Function DeleteEmployeeById(ByVal EmployeeeId As String) As Boolean
        Try
            Dim strSQL As String = String.Format("Delete from tblEmployees where Employee_ID='{0}'", SqlText(EmployeeeId))
            Return m_da.ExecuteNonQuery(strSQL) = 1
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Turns a string into a SQL literal for concatenated statements: cut to MaxLength, then
    ''' wrapped in single quotes. With MaxLength 6, "Hammer drill" becomes 'Hammer'. Nothing becomes
    ''' the keyword Null when AllowNulls is True and '' otherwise; an empty string always becomes
    ''' '', never Null.
    ''' </summary>
    Public Function StringToInsertValue(ByVal StrVal As String, ByVal MaxLength As Integer, ByVal AllowNulls As Boolean) As String
        Dim RetVal As String = "Null"
        Try
            If StrVal IsNot Nothing Then
                If StrVal.Length > MaxLength Then
                    StrVal = StrVal.Substring(0, MaxLength)
                End If
                If InStr(StrVal, "'") > 0 Then
                    StrVal = Replace(StrVal, "'", "Null")
                End If
                RetVal = "'" & StrVal & "'"
            Else
                If AllowNulls Then
                    RetVal = "Null"
                Else
                    RetVal = "''"
                End If
            End If
            Return RetVal
        Catch ex As Exception
            Return StrVal
        End Try

    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal: O'Neil becomes
    ''' O''Neil. Nothing is returned as Nothing, which VB's &amp; operator treats as an empty
    ''' string, so it lands in the SQL as ''.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        If Value Is Nothing Then Return Value
        Return Value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Integers need no quoting, so the decimal text is inserted as it is.
    ''' </summary>
    Public Function IntegerToInsertValue(ByVal IntVal As Integer) As String

        Return IntVal.ToString

    End Function

    ''' <summary>
    ''' Char.MinValue stands for "no value": it becomes Null or '' depending on AllowNulls, while
    ''' any other character is wrapped in quotes.
    ''' </summary>
    Public Function CharToInsertValue(ByVal CharVal As Char, ByVal AllowNulls As Boolean) As String
        Dim RetVal As String = "Null"
        If CharVal <> Char.MinValue Then
            RetVal = "'" & CharVal & "'"
        Else
            If AllowNulls Then
                RetVal = "Null"
            Else
                RetVal = "''"
            End If
        End If
        Return RetVal
    End Function

    ''' <summary>
    ''' Quotes a DateTime using DateFmt. In a .NET custom format, "/" is replaced by the current
    ''' culture's date separator and HH is the 24-hour clock, so the text depends on the machine's
    ''' culture settings.
    ''' </summary>
    Public Function DateToInsertValue(ByVal DateVal As DateTime, Optional DateFmt As String = "MM/dd/yyy HH:mm:ss") As String

        Return "'" & DateVal.ToString(DateFmt) & "'"

    End Function

    ''' <summary>
    ''' Adds one work group name, cut to 50 characters; Nothing is stored as an empty string. True
    ''' only when one row was inserted.
    ''' </summary>
    Public Function InsertWorkGroup(ByVal WorkGroup As String) As Boolean
        Try
            Dim strSQL As String = String.Format("Insert into tblWorkGroups (WorkGroup) Values({0})", StringToInsertValue(WorkGroup, 50, False))
            Return m_da.ExecuteNonQuery(strSQL) = 1
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "Exception in {0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    Public Function GetAllEmployeeIDs() As List(Of String)
        ' Gets a list of all employeeIDs in the employee table
        Dim Emplst As New List(Of String)
        Dim strSQL As String
        strSQL = "Select * from tblEmployees"
        Try
            m_ds = m_da.ExecuteQuery(strSQL)

            ' There is no ORDER BY, so ids come in server order; a DBNull id becomes an empty
            ' string.
            For Each dro As DataRow In m_ds.Tables(0).Rows
                Emplst.Add(dro.Item("Employee_ID").ToString)
            Next
            Return Emplst
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "Exception in {0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' The summed window runs from App.Configuration.BeginDate to EndDate, both reduced to
    ''' short-date text. pZone is copied unchecked into CurrentZone and is a single space when
    ''' omitted.
    ''' </summary>
    Public Function GetWorkerTimeInZone(ByVal empID As String, Optional ByVal pZone As String = " ") As EmployeeRecord

        ' Gets all the time 'Checked In' to the 'Zone' List for User
        ' Creates and returns a employee record with timeinzone data
        Dim strSQL As String = ""
        Dim TotalMinutes As Integer = 0
        Dim CheckInTime As TimeSpan = New TimeSpan
        Dim BeginTime As DateTime = DateTime.MinValue
        Dim EndTime As DateTime = DateTime.MinValue
        Dim CurrWorkGroup As String = ""

        ' Get all timeentries for user
        strSQL = "Select * from tblUserActivity where UserID='" & SqlText(empID) & "' and TimeStamp >= '" & App.Configuration.BeginDate.ToShortDateString _
        & "' and TimeStamp <= '" & App.Configuration.EndDate.ToShortDateString & "' order by Timestamp"

        Try
            ' Rows arrive in timestamp order, and the pairing below depends on it: each IN opens a
            ' span and the next OUT closes it.
            m_ds = m_da.ExecuteQuery(strSQL)
            For Each dro As DataRow In m_ds.Tables(0).Rows
                ' An IN always restarts the span, so a second IN before any OUT discards the
                ' first: IN 10:00, IN 10:15, OUT 11:00 counts 45 minutes.
                If dro.Item("ActionCode").ToString = "IN" Then ' calculate time - get begin time stamp
                    ' The cell goes through ToString and back to DateTime, so the stamp is parsed
                    ' with the current culture.
                    BeginTime = dro.Item("TimeStamp").ToString
                    EndTime = DateTime.MinValue
                Else
                    If dro.Item("ActionCode").ToString = "OUT" Then
                        EndTime = dro.Item("TimeStamp").ToString
                    End If
                End If

                ' Both ends set means a complete span: IN 08:00 and OUT 09:30 add 90 minutes. An
                ' OUT with no open IN sets only EndTime and adds nothing, and the next IN clears
                ' it.
                If BeginTime <> DateTime.MinValue And EndTime <> DateTime.MinValue Then
                    CheckInTime = EndTime.Subtract(BeginTime)
                    ' TotalMinutes is fractional; adding it to the Integer total rounds the sum to
                    ' a whole number at each step.
                    TotalMinutes += CheckInTime.TotalMinutes
                    EndTime = DateTime.MinValue
                    BeginTime = DateTime.MinValue
                    CheckInTime = New TimeSpan
                End If
                ' Ends up holding the work group of the last row read, whatever its action code;
                ' it stays empty when there were no rows.
                CurrWorkGroup = dro.Item("WorkGroup").ToString
            Next
            Dim TimeInZone As New EmployeeRecord(empID)
            TimeInZone.MinutesInZone = TotalMinutes
            TimeInZone.CurrentWorkGroup = CurrWorkGroup
            TimeInZone.CurrentZone = pZone
            Return TimeInZone

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "Exception in {0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try

    End Function

    ''' <summary>
    ''' Turns one user's activity rows into session rows: each IN followed by an OUT gives one
    ''' UserTimeInZone row with TimeIn, TimeOut and TotalMinutes. A session still open at the end is
    ''' dropped.
    ''' </summary>
    Public Function TimeInZone(pUserID As String) As ToolTracDataSet.UserTimeInZoneDataTable
        Dim retval As New ToolTracDataSet.UserTimeInZoneDataTable
        Dim ds As New ToolTracDataSet.UserActivityDataTable
        Dim TimeInRec As ToolTracDataSet.UserTimeInZoneRow = Nothing
        Dim uaTA As New ToolTracDataSetTableAdapters.UserActivityTableAdapter
        Try
            'get place in
            uaTA.Connection.ConnectionString = App.Configuration.SQLConnectionString
            uaTA.FillByUserID(ds, pUserID)
            ' Pairing follows the order in which FillByUserID returns the rows; they are not
            ' sorted again here.
            For Each TimeRec As ToolTracDataSet.UserActivityRow In ds
                ' A detached row is created on demand and reused until its session is complete;
                ' rows that are neither IN nor OUT leave it untouched.
                If TimeInRec Is Nothing Then TimeInRec = retval.NewUserTimeInZoneRow
                ' A later IN overwrites the user, time, zone and work group of an unfinished
                ' session; a null zone or work group is stored as an empty string.
                If TimeRec.ActionCode = "IN" Then
                    TimeInRec.UserID = TimeRec.UserID
                    TimeInRec.UserName = TimeRec.UserName
                    TimeInRec.TimeIn = TimeRec.TimeStamp
                    If Not TimeRec.IsZoneNull Then
                        TimeInRec.Zone = TimeRec.Zone
                    Else
                        TimeInRec.Zone = ""
                    End If
                    If Not TimeRec.IsWorkGroupNull Then
                        TimeInRec.WorkGroup = TimeRec.WorkGroup
                    Else
                        TimeInRec.WorkGroup = ""
                    End If
                End If
                ' An OUT counts only after an IN, so an OUT at the start of the list is ignored.
                If Not TimeInRec.IsTimeInNull AndAlso TimeRec.ActionCode = "OUT" Then
                    TimeInRec.TimeOut = TimeRec.TimeStamp
                End If
                If Not TimeInRec.IsTimeInNull AndAlso Not TimeInRec.IsTimeOutNull Then
                    ' For example, IN 08:00 and OUT 08:45 give 45 minutes.
                    Dim x As TimeSpan = TimeInRec.TimeOut.Subtract(TimeInRec.TimeIn)
                    TimeInRec.TotalMinutes = x.TotalMinutes
                    TimeInRec.EndEdit()
                    ' The finished row joins the table, AcceptChanges marks it unchanged, and the
                    ' reference is cleared so the next row starts a new session.
                    retval.AddUserTimeInZoneRow(TimeInRec)
                    retval.AcceptChanges()
                    TimeInRec = Nothing
                End If
            Next

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "Exception in {0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)

        End Try
        Return retval

    End Function

    ''' <summary>
    ''' Adds up session minutes for every employee, grouped by work group and zone, and returns one
    ''' row per distinct pair with the user fields blank.
    ''' </summary>
    Public Function TimeInWorkGroup() As ToolTracDataSet.UserTimeInZoneDataTable
        Dim retval As New ToolTracDataSet.UserTimeInZoneDataTable
        Dim OneTimeInZone As New ToolTracDataSet.UserTimeInZoneDataTable
        Dim Rows() As ToolTracDataSet.UserTimeInZoneRow
        Dim LastWorkGroup As String
        Dim TimeInRec As ToolTracDataSet.UserTimeInZoneRow
        Dim TotInZone As Integer = 0
        Dim LastZone As String
        Dim ShiftRetVal As New ToolTracDataSet.UserTimeInZoneDataTable
        ' c_NO_MAS marks that no row has been seen yet, so the first row cannot trigger the
        ' banking step below.
        LastZone = c_NO_MAS
        LastWorkGroup = c_NO_MAS ' anything NO_MAS 
        Dim lstEmp As New List(Of String)

        Try
            ' Runs TimeInZone for each id from GetAllEmployeeIDs and copies every session into one
            ' combined table.
            lstEmp = GetAllEmployeeIDs()
            For Each EmpID As String In lstEmp
                OneTimeInZone = TimeInZone(EmpID)
                For Each otiz As ToolTracDataSet.UserTimeInZoneRow In OneTimeInZone
                    retval.ImportRow(otiz)
                Next
            Next
            retval.AcceptChanges()

            ' Sorting by WorkGroup then Zone puts all sessions of one pair next to each other, and
            ' the single pass below relies on that.
            Rows = retval.Select("", "WorkGroup, Zone")
            TimeInRec = ShiftRetVal.NewUserTimeInZoneRow
            For Each TimeInZoneRow As ToolTracDataSet.UserTimeInZoneRow In Rows
                ' And binds tighter than Or, so this reads "work group changed" Or "zone changed",
                ' each ignored while its last value is still c_NO_MAS. Sessions (A,Z1,30),
                ' (A,Z1,15), (A,Z2,20), (B,Z1,10) are banked as A/Z1 45, A/Z2 20 and B/Z1 10.
                If LastWorkGroup <> c_NO_MAS And TimeInZoneRow.WorkGroup <> LastWorkGroup Or LastZone <> c_NO_MAS And TimeInZoneRow.Zone <> LastZone Then 'zone changing, bank minutes in zone
                    TimeInRec.TotalMinutes = TotInZone
                    TimeInRec.EndEdit()
                    ShiftRetVal.AddUserTimeInZoneRow(TimeInRec)
                    ShiftRetVal.AcceptChanges()
                    TimeInRec = Nothing
                    TimeInRec = ShiftRetVal.NewUserTimeInZoneRow
                    TotInZone = 0
                End If
                TimeInRec.UserName = ""
                TimeInRec.UserID = ""
                TimeInRec.Zone = TimeInZoneRow.Zone
                TimeInRec.WorkGroup = TimeInZoneRow.WorkGroup
                TotInZone += TimeInZoneRow.TotalMinutes
                LastWorkGroup = TimeInZoneRow.WorkGroup
                LastZone = TimeInZoneRow.Zone
            Next
            ' Banks the last group after the loop. With no sessions at all, this still adds one
            ' row holding 0 minutes and no zone or work group.
            TimeInRec.TotalMinutes = TotInZone
            TimeInRec.EndEdit()
            ShiftRetVal.AddUserTimeInZoneRow(TimeInRec)
            ShiftRetVal.AcceptChanges()

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "Exception in {0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)

        End Try

        Return ShiftRetVal

    End Function

    ''' <summary>
    ''' Deletes a work group by name and returns True only when exactly one row was removed. Errors,
    ''' including a Nothing name failing at Contains, are logged and give False.
    ''' </summary>
    Public Function DeleteWorkGroup(ByVal WorkGroup As String) As Boolean
        Try
            If WorkGroup.Contains("'") Then
                WorkGroup = WorkGroup.Replace("'", "Null")
            End If
            Dim strSQL As String = String.Format("Delete from tblWorkGroups where WorkGroup={0}", StringToInsertValue(WorkGroup, 50, False))
            Return m_da.ExecuteNonQuery(strSQL) = 1

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "Exception in {0}", ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same shape as GetZones: the list is replaced first, rows that cannot be added are logged and
    ''' skipped, and False means the query or the loop failed.
    ''' </summary>
    Public Function GetWorkGroups(ByRef WorkGrouplist As List(Of String)) As Boolean
        Dim sql As String
        WorkGrouplist = New List(Of String)
        Try
            sql = String.Format("select * from tblWorkgroups order by WorkGroup")
            m_ds = m_da.ExecuteQuery(sql)
            Try
                For Each dro As DataRow In m_ds.Tables(0).Rows
                    Try
                        WorkGrouplist.Add(dro.Item("WorkGroup"))
                    Catch ex As Exception
                        AppLogger.LogMsg(Logger.LogLevel.Error, "Error in GetWorkGroups {0}", ex.Message)
                    End Try
                Next
                Return True
            Catch ex As Exception
                AppLogger.LogMsg(Logger.LogLevel.Error, "Error in GetWorkGroups {0}", ex.Message)
            Finally
            End Try
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "Error in GetWorkGroups {0}", ex.Message)

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Zone names are cut to 20 characters here, and Nothing becomes an empty string. Errors are
    ''' logged and give False.
    ''' </summary>
    Public Function InsertZone(ByVal Zone As String) As Boolean
        Try
            Dim strSQL As String = String.Format("Insert into tblZones (Zone) Values({0})", StringToInsertValue(Zone, 20, False))
            Return m_da.ExecuteNonQuery(strSQL) = 1

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "Exception in {0}", ex.Message)
            Return False
        End Try

    End Function

    Public Function DeleteZone(ByVal Zone As String) As Boolean
        Try
            ' AllowNulls is True, so a Nothing zone produces "Zone=Null", which matches no row in
            ' SQL, and the result is False.
            Dim strSQL As String = String.Format("Delete from tblZones where Zone={0}", StringToInsertValue(Zone, 50, True))
            Return m_da.ExecuteNonQuery(strSQL) = 1

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "Exception in {0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns tools in the zone with ToolStatus 512 or 16 that were seen on or after the day of
    ''' the configured BeginDate. The finished SQL is logged at Info level before it runs.
    ''' </summary>
    Public Function GetAllItemsCheckedOutOfZone(Zone As String) As List(Of ToolRecord)
        Dim Retval As New List(Of ToolRecord)
        Dim strSQL As String = ""
        Try
            If Zone.Contains("'") Then
                Zone = Zone.Replace("'", "Null")
            End If

            strSQL = "Select * from tblTools where CurrentZone='" & Zone & "' and LastSeenDateTime >= '" & App.Configuration.BeginDate.ToShortDateString & "' and (ToolStatus=512 or ToolStatus = 16)"
            AppLogger.LogMsg(Logger.LogLevel.Info, "GetAllItemsCheckedOutOfZone - strSQL = " & strSQL)
            m_ds = m_da.ExecuteQuery(strSQL)
            For Each dro As DataRow In m_ds.Tables(0).Rows

                Retval.Add(New ToolRecord(dro))

            Next

            Return Retval

        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns all tools whose CurrentZone matches, with no date or status filter. Its log line
    ''' carries the text GetAllItemsCheckedOutOfZone, so a log search for that name also finds this
    ''' method's queries.
    ''' </summary>
    Public Function GetAllItemsForZone(zone As String) As List(Of ToolRecord)
        Dim Retval As New List(Of ToolRecord)
        Dim strSQL As String = ""
        Try
            If zone.Contains("'") Then
                zone = zone.Replace("'", "Null")
            End If
            strSQL = "Select * from tblTools where CurrentZone='" & zone & "'"
            AppLogger.LogMsg(Logger.LogLevel.Info, "GetAllItemsCheckedOutOfZone - strSQL = " & strSQL)
            m_ds = m_da.ExecuteQuery(strSQL)
            For Each dro As DataRow In m_ds.Tables(0).Rows
                Retval.Add(New ToolRecord(dro))
            Next
            Return Retval

        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Like GetAllItemsCheckedOutOfZone but with no status filter; ToolIDs '1' and '9999' and
    ''' ToolTypeID 'RECEPTACLE' are left out.
    ''' </summary>
    Public Function GetAllItemsInZone(ByVal Zone As String) As List(Of ToolRecord)
        Dim Retval As New List(Of ToolRecord)
        Dim strSQL As String = ""
        Try
            If Zone.Contains("'") Then
                Zone = Zone.Replace("'", "Null")
            End If

            strSQL = "Select * from tblTools where CurrentZone='" & Zone & "' and LastSeenDateTime >= '" & App.Configuration.BeginDate.ToShortDateString & "' and ToolID <> '1' and ToolID <> '9999' and ToolTypeID <> 'RECEPTACLE'"
            AppLogger.LogMsg(Logger.LogLevel.Info, "GetAllItemsCheckedOutOfZone - strSQL = " & strSQL)
            m_ds = m_da.ExecuteQuery(strSQL)
            For Each dro As DataRow In m_ds.Tables(0).Rows

                Retval.Add(New ToolRecord(dro))

            Next

            Return Retval

        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Lists tools whose CalDueDate is strictly before ExpireTime's calendar day. The time of day
    ''' is dropped, so a tool due on that very day is not included.
    ''' </summary>
    Public Function GetToolsWithExpiredCalibration(ExpireTime As DateTime) As List(Of ToolRecord)
        Dim RetVal As New List(Of ToolRecord)
        Dim strSQL As String = ""
        Dim strQueryDate As String = ""
        Try
            ' Built as year-month-day with month and day unpadded, so single-digit months and days
            ' appear as one digit.
            strQueryDate = "'" & ExpireTime.Year.ToString & "-" & ExpireTime.Month.ToString & "-" & ExpireTime.Day & "'"
            strSQL = "Select * from tblTools where CalDueDate < " & strQueryDate
            AppLogger.LogMsg(Logger.LogLevel.Info, "GetToolsWithExpiredCalibration - strSQL = " & strSQL)
            m_ds = m_da.ExecuteQuery(strSQL)
            For Each dro As DataRow In m_ds.Tables(0).Rows
                RetVal.Add(New ToolRecord(dro))
            Next
            Return RetVal
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads COUNT(*) through executeScalar as text and converts it only when IsNumeric accepts it.
    ''' </summary>
    Public Function GetEmployeeCount() As Integer
        Dim SQL As String = ""
        Dim RetVal As String = ""
        Try
            SQL = "Select count(*) from tblEmployees"
            RetVal = m_da.executeScalar(SQL)
            If IsNumeric(RetVal) Then
                Return CInt(RetVal)
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds a record by hand from four columns of the first employee with this TagID; TagID is
    ''' taken from the argument, not read back. Returns Nothing when no row matches.
    ''' </summary>
    Public Function LookUpEmployeeByTagID(ByVal TID As String) As EmployeeRecord
        Dim strSQL As String = ""
        Dim EmpRec As EmployeeRecord = Nothing
        Try
            strSQL = "Select * from tblEmployees where TagID='" & SqlText(TID) & "'"
            m_ds = m_da.ExecuteQuery(strSQL)
            If m_ds.Tables(0).Rows.Count > 0 Then
                EmpRec = New EmployeeRecord
                EmpRec.TagID = TID
                EmpRec.EmployeeId = m_ds.Tables(0).Rows.Item(0).Item("Employee_ID").ToString
                EmpRec.FirstName = m_ds.Tables(0).Rows.Item(0).Item("FirstName").ToString
                EmpRec.LastName = m_ds.Tables(0).Rows.Item(0).Item("LastName").ToString
                ' CType to Integer throws when EmployeeSecurity is DBNull, and the Catch below
                ' passes that exception on to the caller.
                EmpRec.EmployeeSecurity = CType(m_ds.Tables(0).Rows.Item(0).Item("EmployeeSecurity"), Integer)
            End If
            Return EmpRec
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Sets EmployeeRec and returns True when exactly one row matches. With no match and
    ''' CreateNewIfNotFound set, it asks the user through dialogs and inserts a new employee.
    ''' Several matches, a refusal, a cancel or an error all return False.
    ''' </summary>
    Public Function LookupEmployeeById(EmployeeId As String, ByRef EmployeeRec As EmployeeRecord, CreateNewIfNotFound As Boolean) As Boolean
        Dim strSQL As String
        ' Cleared first, so every False path that exits before a record is built hands back
        ' Nothing.
        EmployeeRec = Nothing

        Try
            strSQL = String.Format("Select * from tblEmployees where Employee_ID='{0}'", SqlText(EmployeeId))
            m_ds = m_da.ExecuteQuery(strSQL)
            Select Case m_ds.Tables(0).Rows.Count
                Case 1
                    EmployeeRec = New EmployeeRecord
                    EmployeeRec.EmployeeId = EmployeeId
                    EmployeeRec.LastName = m_ds.Tables(0).Rows.Item(0).Item("LastName").ToString
                    EmployeeRec.FirstName = m_ds.Tables(0).Rows.Item(0).Item("FirstName").ToString
                    EmployeeRec.EmployeeSecurity = CType(m_ds.Tables(0).Rows.Item(0).Item("EmployeeSecurity"), Integer)
                    Return True
                Case 0
                    Try
                        If CreateNewIfNotFound Then

                            ' Answering No ends the lookup with False and no record.
                            If MsgBox("Employee Not Found In Database!" & vbCrLf & "Create a new Employee?", MsgBoxStyle.YesNo, "Employee Not In Database") = MsgBoxResult.No Then Return False
                            If EmployeeRec Is Nothing Then
                                EmployeeRec = New EmployeeRecord
                            End If
                            EmployeeRec.EmployeeId = EmployeeId
                            EmployeeRec.FirstName = InputBox("Enter First Name", "Enter First Name")
                            ' InputBox returns an empty string on Cancel, so an empty first name
                            ' aborts the creation.
                            If EmployeeRec.FirstName = "" Then
                                EmployeeRec = Nothing
                                Return False
                            End If
                            ' The test comes first, so the prompt repeats while LastName is blank.
                            ' An empty reply or Cancel aborts with Nothing, while a reply of only
                            ' spaces shows a warning and asks again.
                            Do Until Trim(EmployeeRec.LastName) <> ""
                                EmployeeRec.LastName = InputBox("Enter Last Name", "Enter Last Name", "")
                                If EmployeeRec.LastName = "" Then
                                    EmployeeRec = Nothing
                                    Return False
                                End If
                                If EmployeeRec.LastName.Trim = "" Then
                                    MsgBox("LastName Cannot Be Blank!", MsgBoxStyle.OkOnly)
                                End If
                            Loop
                            If EmployeeRec IsNot Nothing Then
                                ' New employees start at security level 0. True is returned once
                                ' the record is built, and the Boolean from InsertEmployee does
                                ' not change it.
                                EmployeeRec.EmployeeSecurity = 0
                                Call InsertEmployee(EmployeeRec)
                                Return True
                            End If
                        End If

                    Catch ex As Exception
                        ' Errors during creation are shown to the user rather than logged; the
                        ' method then returns False.
                        MsgBox("Error Creating new Employee - " & ex.Message)
                    End Try
            End Select
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "LookupEmployeeById exception {0}", GardeNix.Utilities.getFullErrorMessage(ex))
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns the description of the matching tool with the oldest LastSeenDateTime, or an empty
    ''' string when there is none or the query fails.
    ''' </summary>
    Public Function GetToolDescription(pToolID As String) As String
        'Looks up a tool by ToolID and returns the Description

        Dim Retval As String = String.Empty

        Try

            Dim SQL As String = String.Empty
            Dim FinalSQL As String = String.Empty

            SQL = "SELECT Top 1 Description FROM tblTools WHERE ToolID = {0} Order By LastSeenDateTime ASC"
            ' StringToInsertValue quotes the id and turns Nothing into '', so a Nothing id looks
            ' up ToolID ''.
            FinalSQL = String.Format(SQL, StringToInsertValue(pToolID, 50, False))

            m_ds = m_da.ExecuteQuery(FinalSQL)

            If m_ds IsNot Nothing AndAlso m_ds.Tables(0) IsNot Nothing AndAlso m_ds.Tables(0).Rows.Count > 0 Then
                Retval = m_ds.Tables(0).Rows(0).Item("Description").ToString & ""
            End If

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Off, "Exception in GetToolDescription() for ToolID {0} - {1}", "Error probably caused by multiple rows returned when expecting only 1. Try using TOP 1 clause and ORDER BY date asc", ex.ToString)
        End Try

        Return Retval

    End Function

    ''' <summary>
    ''' Fills an autocomplete list with every tool description, duplicates included. On an error the
    ''' function ends without a Return and yields Nothing.
    ''' </summary>
    Public Function GetAllToolDescriptions() As AutoCompleteStringCollection
        Dim strSQL As String = ""
        Dim Retval As New AutoCompleteStringCollection
        Dim tmp As String = ""
        Try
            strSQL = "Select Description from tblTools"
            m_ds = m_da.ExecuteQuery(strSQL)
            For Each dro As DataRow In m_ds.Tables(0).Rows
                tmp = dro.Item("Description").ToString
                If tmp.StartsWith("#") Then 'removes ordering indicators that happen to be in the DB
                    tmp = tmp.Substring(1)
                End If
                ' Trailing spaces are trimmed so that the suggestions match what users type.
                tmp = tmp.TrimEnd()
                Retval.Add(tmp)
            Next
            Return Retval
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, GardeNix.Utilities.getFullErrorMessage(ex))
        End Try
    End Function

    ''' <summary>
    ''' Returns tools whose WorkGroup and Zone columns match and that were seen on or after
    ''' BeginDate. Each one gets the remark of its latest IN activity from GetCheckedInRemark.
    ''' </summary>
    Public Function GetItemsCheckedInByZoneAndWorkGroup(WG As String, Zone As String, BeginDate As String) As List(Of ToolRecord)
        Dim RetVal As New List(Of ToolRecord)
        Dim strSQL As String = ""
        Dim Rec As ToolRecord = Nothing
        Try
            If WG.Contains("'") Then
                WG = WG.Replace("'", "Null")
            End If
            If Zone.Contains("'") Then
                Zone = Zone.Replace("'", "Null")
            End If
            ' BeginDate is pasted in as text, so its format must be one that SQL Server can
            ' convert to compare with LastSeenDateTime.
            strSQL = "Select * from tblTools where WorkGroup='" & WG & "' and Zone='" & Zone & "' and LastSeenDateTime >= '" & SqlText(BeginDate) & "'"
            m_ds = m_da.ExecuteQuery(strSQL)
            ' For Each took the old row collection when it began, so GetCheckedInRemark replacing
            ' m_ds inside the loop does not disturb this iteration.
            For Each dro As DataRow In m_ds.Tables(0).Rows
                Rec = New ToolRecord(dro)
                Rec.Remarks = GetCheckedInRemark(Rec)
                RetVal.Add(Rec)
            Next
            Return RetVal

        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Inserts an employee unless one with the same id exists; in that case it returns True without
    ''' writing anything.
    ''' </summary>
    Public Function InsertEmployee(ByVal EmployeeRec As EmployeeRecord) As Boolean
        Dim strSQL As String
        Dim strEMP As String
        Try
            strEMP = "Select * from tblEmployees where Employee_ID='" & SqlText(EmployeeRec.EmployeeId) & "'"
            ' executeScalar returns the first column of the first row, so this check works only
            ' while Employee_ID is the first column of tblEmployees; no row means no match.
            If m_da.executeScalar(strEMP) = EmployeeRec.EmployeeId Then
                Return True
            End If
            ' Ids and tag ids are cut to 250 characters and names to 50; Nothing values become
            ' empty strings, never Null.
            strSQL = String.Format("Insert into tblEmployees (Employee_ID, LastName, FirstName, TagID, EmployeeSecurity) Values({0},{1},{2},{3},{4})",
                                   StringToInsertValue(EmployeeRec.EmployeeId, 250, False),
                                   StringToInsertValue(EmployeeRec.LastName, 50, False),
                                   StringToInsertValue(EmployeeRec.FirstName, 50, False),
                                   StringToInsertValue(EmployeeRec.TagID, 250, False),
                                   IntegerToInsertValue(EmployeeRec.EmployeeSecurity))
            Return m_da.ExecuteNonQuery(strSQL) = 1
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Rewrites an existing employee row, found by the same first-column check as InsertEmployee.
    ''' Returns False when no match exists or on an error, which is only logged.
    ''' </summary>
    Public Function UpdateEmployee(ByVal EmployeeRec As EmployeeRecord) As Boolean
        Dim strSQL As String
        Dim strEmp As String
        Try
            strEmp = "Select * from tblEmployees where Employee_ID='" & SqlText(EmployeeRec.EmployeeId) & "'"
            If m_da.executeScalar(strEmp) = EmployeeRec.EmployeeId Then  'match found
                ' Employee_ID is written back to its own value, and Remarks is always set to Null
                ' because the value passed is Nothing with AllowNulls True.
                strSQL = String.Format("Update tblEmployees set Employee_ID={0}, LastName={1}, FirstName={2}, TagID={3}, Remarks={4}, EmployeeSecurity={5} where Employee_ID={0}",
                                                   StringToInsertValue(EmployeeRec.EmployeeId, 250, False),
                                                   StringToInsertValue(EmployeeRec.LastName, 50, False),
                                                   StringToInsertValue(EmployeeRec.FirstName, 50, False),
                                                   StringToInsertValue(EmployeeRec.TagID, 250, False),
                                                   StringToInsertValue(Nothing, 1000, True),
                                                   IntegerToInsertValue(EmployeeRec.EmployeeSecurity))
                Return m_da.ExecuteNonQuery(strSQL) = 1
            End If

        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
        End Try
        Return False
    End Function

    Public Function GetNextSequenceNumber() As Integer

    End Function

    ''' <summary>
    ''' Appends one tblToolsUsage row from an ActivityRecord. ActionInOrOut is compared without
    ''' regard to case, so "in" and "IN" both give the IN code, and any value other than IN or OUT
    ''' is recorded with the update code.
    ''' </summary>
    Public Function InsertActivityRecord(ByVal AR As ActivityRecord, ByVal ActionInOrOut As String) As Boolean
        Dim action As Char
        Dim TimeOut As DateTime
        Dim TimeIn As DateTime
        Dim strLanyard As String
        Dim strInspected As String
        Dim strSQL As String = ""
        Dim strCtm As String
        Dim ARList As List(Of ActivityRecord)

        If ActionInOrOut.ToUpper = "IN" Then
            action = CHAR_ACTION_CODE_IN
            TimeIn = AR.DateIN
            ' The IN row carries a fixed placeholder date for TimeOut.
            TimeOut = #1/1/1900#
        ElseIf ActionInOrOut.ToUpper = "OUT" Then
            action = CHAR_ACTION_CODE_OUT
            ' The third argument is GetActivityLogsByTool's Disposition filter, not a row count,
            ' so only IN rows with Disposition 1 qualify, and the first one returned supplies
            ' TimeIn. The tool id for this lookup comes from AR.ToolRec.
            ARList = GetActivityLogsByTool(AR.ToolRec.ToolId, CHAR_ACTION_CODE_IN, 1)
            If ARList IsNot Nothing AndAlso ARList.Count > 0 Then
                TimeIn = ARList.Item(0).DateIN
            Else
                ' When no earlier IN is found, or the lookup returned Nothing, a different fixed
                ' placeholder date is used.
                TimeIn = #1/1/1901#
            End If
            TimeOut = AR.DateOut
        Else
            action = CHAR_ACTION_CODE_UPDATE
            TimeIn = AR.DateIN
            TimeOut = AR.DateOut
        End If
        If AR.Inspected Then
            strInspected = "1"
        Else
            strInspected = "0"
        End If
        If AR.Lanyard Then
            strLanyard = "1"
        Else
            strLanyard = "0"
        End If
        ' Contaminated is sent as '1' or as SQL Null, never as 0, which fits GetContaminatedTools'
        ' test for '1'.
        If AR.Contaminated Then
            strCtm = "'1'"
        Else
            strCtm = "Null"
        End If
        Try
            ' The column list and the value list must stay in step. Disposition, Quantity and the
            ' flags go in unquoted; TimeIn and TimeOut use DateTime.ToString in the current
            ' culture; Timestamp is Now through DateToInsertValue. The work group comes from
            ' AR.ToolRec rather than from AR.
            strSQL = "Insert into tblToolsUsage (ActionCode, StationID, Zone, EmployeeID, FirstName, LastName, WorkGroup, Timestamp, ToolID, TagID, Remarks, Disposition, inspected, Lanyard, Quantity, TimeIn, TimeOut, Contaminated, FENROZAEmployeeID, FENROZAFirstName, FENROZALastName) Values(" _
                & StringToInsertValue(action, 1, False) _
                & "," & StringToInsertValue(App.Configuration.StationID, 20, False) _
                & "," & StringToInsertValue(AR.Zone, 20, False) _
                & "," & StringToInsertValue(AR.EmployeeId, 50, True) _
                & "," & StringToInsertValue(AR.FirstName, 50, True) _
                & "," & StringToInsertValue(AR.LastName, 50, True) _
                & "," & StringToInsertValue(AR.ToolRec.CurrentWorkGroup, 20, True) _
                & "," & DateToInsertValue(Now) _
                & "," & StringToInsertValue(AR.ToolId, 50, True) _
                & "," & StringToInsertValue(AR.TagID, 128, True) _
                & "," & StringToInsertValue(AR.Remarks, 250, True) _
                & "," & AR.Disposition _
                & "," & strInspected _
                & "," & strLanyard _
                & "," & AR.Quantity.ToString _
                & ",'" & TimeIn.ToString _
                & "','" & TimeOut.ToString _
                & "'," & strCtm _
                & "," & StringToInsertValue(AR.MonitorID, 50, True) _
                & "," & StringToInsertValue(AR.MonitorNameFirst, 50, True) _
                & "," & StringToInsertValue(AR.MonitorNameLast, 50, True) _
                & ")"
            Return m_da.ExecuteNonQuery(strSQL) = 1
        Catch ex As Exception
            ' Errors are logged and give False; nothing is rethrown.
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Error in InsertActivityRecord(AR) {0}", GardeNix.Utilities.getFullErrorMessage(ex))
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same insert as the ActivityRecord overload, read from a ToolRecord: the user comes from
    ''' LastUser, the monitor fields from CurrentFENROZAMonitor, and Disposition holds the numeric
    ''' ToolStatus. If either of those two properties is Nothing, building the statement throws, the
    ''' error is logged, and False is returned.
    ''' </summary>
    Public Function InsertActivityRecord(ByVal TR As ToolRecord, ByVal ActionInOrOut As String, Optional ByVal DispoRecs As Boolean = False) As Boolean
        Dim action As Char
        Dim strSQL As String = ""
        Dim TimeOut As DateTime
        Dim TimeIn As DateTime
        Dim strLanyard As String
        Dim strInspected As String
        Dim strContaminated As String
        Dim ARList As List(Of ActivityRecord)
        Dim tmpQty As Integer = 0

        If ActionInOrOut.ToUpper = "IN" Then
            action = CHAR_ACTION_CODE_IN
            TimeIn = TR.LastSeenDateTime ' calculated in previous record query
            TimeOut = #1/1/1900#
            ' For an IN the whole quantity counts as moved, and this value is written into TR's
            ' QtyCheckedInOut before the insert.
            TR.QtyCheckedInOut = TR.Quantity
        ElseIf ActionInOrOut.ToUpper = "OUT" Then
            action = CHAR_ACTION_CODE_OUT
            ' As in the other overload, the 1 here is the Disposition filter, not a limit.
            ARList = GetActivityLogsByTool(TR.ToolId, CHAR_ACTION_CODE_IN, 1)
            If ARList IsNot Nothing AndAlso ARList.Count > 0 Then
                TimeIn = ARList.Item(0).DateIN
            Else
                TimeIn = #1/1/1901#
            End If
            TimeOut = TR.LastSeenDateTime
        Else
            action = CHAR_ACTION_CODE_UPDATE
            TimeIn = TR.LastSeenDateTime
            TimeOut = TR.LastSeenDateTime
        End If
        If TR.Inspected Then
            strInspected = "1"
        Else
            strInspected = "0"
        End If
        If TR.Lanyard Then
            strLanyard = "1"
        Else
            strLanyard = "0"
        End If
        If TR.Contaminated Then
            strContaminated = "'1'"
        Else
            strContaminated = "Null"
        End If
        ' Consumed tools log their full Quantity, and every other status logs QtyCheckedInOut; for
        ' example, 3 taken from a stock of 10 logs 3.
        If TR.ToolStatus = ToolRecord.ToolStatusEnum.Consumed Then
            tmpQty = TR.Quantity
        Else
            tmpQty = TR.QtyCheckedInOut
        End If
        Try
            strSQL = "Insert into tblToolsUsage (ActionCode, StationID, Zone, EmployeeID, FirstName, LastName, WorkGroup, Timestamp, ToolID, TagID, Remarks, Disposition, inspected, Lanyard, Quantity, TimeIn, TimeOut, Contaminated, FENROZAEmployeeID, FENROZAFirstName, FENROZALastName) Values(" _
            & StringToInsertValue(action, 1, False) _
            & "," & StringToInsertValue(App.Configuration.StationID, 20, False) _
            & "," & StringToInsertValue(TR.CurrentZone, 20, False) _
            & "," & StringToInsertValue(TR.LastUser.EmployeeId, 50, True) _
            & "," & StringToInsertValue(TR.LastUser.FirstName, 50, True) _
            & "," & StringToInsertValue(TR.LastUser.LastName, 50, True) _
            & "," & StringToInsertValue(TR.CurrentWorkGroup, 20, True) _
            & "," & DateToInsertValue(Now) _
            & "," & StringToInsertValue(TR.ToolId, 50, True) _
            & "," & StringToInsertValue(TR.TagID, 128, True) _
            & "," & StringToInsertValue(TR.Remarks, 250, True) _
            & "," & CInt(TR.ToolStatus) _
            & "," & strInspected _
            & "," & strLanyard _
            & "," & CStr(tmpQty) _
            & ",'" & TimeIn.ToString _
            & "','" & TimeOut.ToString _
            & "'," & strContaminated _
            & "," & StringToInsertValue(TR.CurrentFENROZAMonitor.EmployeeId, 50, True) _
            & "," & StringToInsertValue(TR.CurrentFENROZAMonitor.FirstName, 50, True) _
            & "," & StringToInsertValue(TR.CurrentFENROZAMonitor.LastName, 50, True) _
            & ")"
            Return m_da.ExecuteNonQuery(strSQL) = 1

        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Error in InsertActivityRecord(TR) {0}", GardeNix.Utilities.getFullErrorMessage(ex))
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Writes TR.Quantity to every tblTools row with this ToolID; True when at least one row
    ''' changed.
    ''' </summary>
    Public Function UpdateRecordQuantity(ByVal TR As ToolRecord) As Boolean
        Dim strSQL As String = ""
        Try
            strSQL = "Update tblTools set Quantity= " & TR.Quantity & " where ToolID='" & SqlText(TR.ToolId) & "'"
            If m_da.ExecuteNonQuery(strSQL) > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try

    End Function

    ''' <summary>
    ''' Only the first tblTools row for ToolID is examined. Its ToolStatus text is compared,
    ''' ignoring case, with the enum name CheckedIn, which is the form UpdateTool and InsertTool
    ''' write.
    ''' </summary>
    Public Function IsToolCheckedInToZone(ToolID As String, ByRef CurrentZone As String) As Boolean
        'checks return value of true and Zone set = tool found checked into zone
        'chesk return value of false = tool not checked into zone, may not exist, may be checked out,  may be checke in not to zone
        'check return value of false with last returned value of Zone = "" = tool does not exist
        'check return value of false with last returned value of Zone not = "" = tool exists and is checked out

        Dim strSQL As String = ""
        Try
            strSQL = "Select * from tblTools where ToolID='" & SqlText(ToolID) & "'"
            m_ds = m_da.ExecuteQuery(strSQL)
            ' CurrentZone is written only on the True path. On False, and when no row exists, it
            ' keeps the caller's value, so a caller that reads a blank zone as "no tool" must
            ' blank it first. With no rows the loop never runs and the function ends giving False.
            For Each dro As DataRow In m_ds.Tables(0).Rows
                If dro.Item("ToolStatus").ToString.ToUpper = ToolRecord.ToolStatusEnum.CheckedIn.ToString.ToUpper Then
                    CurrentZone = dro.Item("CurrentZone").ToString
                    Return True
                Else
                    Return False
                End If
            Next


        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try

    End Function

    ''' <summary>
    ''' Inserts one tblCatID row from a tool record, with the dates as short-date text and TimeStamp
    ''' as Now's default text. True when any row was inserted; errors are wrapped and rethrown
    ''' without logging.
    ''' </summary>
    Public Function LoadCatIDTable(ByVal ToolRec As ToolRecord) As Boolean
        Dim Data(15) As String
        Dim strSQL As String
        Try
            Data(0) = StringToInsertValue(ToolRec.Description, 50, True)
            Data(1) = StringToInsertValue(ToolRec.UTCNumber, 50, False)
            Data(2) = StringToInsertValue(ToolRec.CatID, 50, True)   ' catid
            Data(3) = StringToInsertValue(ToolRec.MFRName, 50, True)
            Data(4) = StringToInsertValue(ToolRec.MFRPart, 50, True)  ' part #
            Data(5) = StringToInsertValue(ToolRec.LastCalDate.ToShortDateString, 50, True)
            Data(6) = StringToInsertValue(ToolRec.CalDueDate.ToShortDateString, 50, True)
            Data(7) = StringToInsertValue(ToolRec.InServiceDate.ToShortDateString, 50, True)
            Data(8) = StringToInsertValue(ToolRec.OutServiceDate.ToShortDateString, 50, True)
            Data(9) = StringToInsertValue(ToolRec.MaxComRating, 50, True)
            Data(10) = StringToInsertValue(ToolRec.MaxComCategory, 50, True)
            Data(11) = StringToInsertValue(ToolRec.SAMMId, 50, True)
            Data(12) = StringToInsertValue(ToolRec.SAMMStatus, 50, True)
            Data(13) = StringToInsertValue(ToolRec.ShelfLife, 50, True)
            Data(14) = StringToInsertValue(Now.ToString, 50, True)
            Data(15) = StringToInsertValue(ToolRec.SerialNumber, 50, True)

            ' Data is a String() passed to String.Format's Object() parameter array, so {0}
            ' through {15} map to Data(0) through Data(15) in column order. Adding a column needs
            ' both a new slot and a new placeholder.
            strSQL = String.Format("Insert into tblCatID (Description, UTCNumber, CatID, MFRName, MFRPart, LastCalDate, CalDueDate, InServiceDate," _
                & "OutServiceDate, MaxComRating, MaxComCategory, SAMMId, SAMMStatus, ShelfLife, TimeStamp, SerialNumber) Values(" _
                & "{0},{1},{2},{3},{4},{5},{6},{7},{8},{9},{10},{11},{12},{13},{14},{15})", Data)
            Return m_da.ExecuteNonQuery(strSQL) <> 0

        Catch ex As Exception
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try

    End Function

    Public Function CatIDLastUpdated() As DateTime
    End Function

    ''' <summary>
    ''' Selects usage rows whose Disposition starts with R, or that are OUT rows, or that are IN
    ''' rows whose Disposition is not the UNSERVICEABLE value, limited to inspectionTS on or after
    ''' the configured BeginDate.
    ''' </summary>
    Public Function GetFENROZAExceptions() As List(Of ActivityRecord)
        Dim retval As New List(Of ActivityRecord)
        Dim StrSQL As String = ""
        Try
            ' The three alternatives are bracketed together, so the inspectionTS bound applies to
            ' each of them; BeginDate goes in as its full default date text.
            StrSQL = "Select * from tblToolsUsage where (Disposition like 'R%' or ActionCode = '" & CHAR_ACTION_CODE_OUT & "' or (ActionCode = '" & CHAR_ACTION_CODE_IN & "' and Disposition <> '" & UNSERVICEABLE & "')) and inspectionTS >= '" & App.Configuration.BeginDate & "'"
            m_ds = m_da.ExecuteQuery(StrSQL)
            For Each dro As DataRow In m_ds.Tables(0).Rows
                retval.Add(New ActivityRecord(dro))
            Next

        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
        Return retval
    End Function

    ''' <summary>
    ''' Returns every tool seen on or after BeginDate, newest first; BeginDate is passed as text.
    ''' </summary>
    Public Function GetAllTools(BeginDate As String) As List(Of ToolRecord)
        Dim retval As New List(Of ToolRecord)
        Dim strSQL As String = ""
        Try
            strSQL = "Select * from tblTools where LastSeenDateTime >= '" & SqlText(BeginDate) & "' order by LastSeenDateTime DESC"
            m_ds = m_da.ExecuteQuery(strSQL)
            For Each dro As DataRow In m_ds.Tables(0).Rows
                retval.Add(New ToolRecord(dro))
            Next
            Return retval
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try

    End Function

    ''' <summary>
    ''' Same rows as GetAllTools, reduced to the four fields a MarkItemList holds.
    ''' </summary>
    Public Function GetMarkItemTools(BeginDate As String) As List(Of MarkItemList)
        Dim retval As New List(Of MarkItemList)
        Dim strSQL As String = ""
        Try
            strSQL = "Select * from tblTools where LastSeenDateTime >= '" & SqlText(BeginDate) & "' order by LastSeenDateTime DESC"
            m_ds = m_da.ExecuteQuery(strSQL)
            For Each dro As DataRow In m_ds.Tables(0).Rows
                Dim tmpRec As New MarkItemList
                ' Concatenating "" turns a DBNull field into an empty string instead of failing;
                ' Status receives ToolStatus as text.
                tmpRec.Description = dro.Item("Description") & ""
                tmpRec.TagId = dro.Item("TagID") & ""
                tmpRec.ToolId = dro.Item("ToolID") & ""
                tmpRec.Status = dro.Item("ToolStatus") & ""
                retval.Add(tmpRec)
                tmpRec = Nothing
            Next
            Return retval
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Error retrieving MarkItemTools.", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Error retrieving MarkItemTools.", ex)
        End Try

    End Function

    ''' <summary>
    ''' Returns usage rows for one tool, filtered by Disposition (1 unless given) and, when
    ''' pActionCode is not empty, by action code. The order is the server's, since there is no ORDER
    ''' BY. An error is logged and gives Nothing, so callers must check for Nothing, as
    ''' InsertActivityRecord does.
    ''' </summary>
    Public Function GetActivityLogsByTool(pToolId As String, Optional ByVal pActionCode As String = "", Optional ByVal pDisposition As Integer = 1) As List(Of ActivityRecord)
        Dim retval As New List(Of ActivityRecord)
        Dim strSQL As String = ""
        Try
            If pActionCode <> "" Then
                strSQL = "Select * from tblToolsUsage where ToolID='" & SqlText(pToolId) & "'and ActionCode= '" & SqlText(pActionCode) & "' and Disposition=" & pDisposition.ToString
            Else
                strSQL = "Select * from tblToolsUsage where ToolID='" & SqlText(pToolId) & "' and Disposition=" & pDisposition.ToString
            End If
            m_ds = m_da.ExecuteQuery(strSQL)
            For Each dro As DataRow In m_ds.Tables(0).Rows
                retval.Add(New ActivityRecord(dro))
            Next
            Return retval
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns every usage row with a non-null Remarks. No return type is declared, so the list
    ''' comes back typed as Object; an error gives Nothing.
    ''' </summary>
    Public Function GetActivityLogsWithRemarks()
        Dim retval As New List(Of ActivityRecord)
        Dim strSQL As String = ""
        Try
            strSQL = "Select * from tblToolsUsage where Remarks is not null"
            m_ds = m_da.ExecuteQuery(strSQL)
            For Each dro As DataRow In m_ds.Tables(0).Rows
                retval.Add(New ActivityRecord(dro))
            Next
            Return retval
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Error in GetActivityLogsWithRemarks {0}", GardeNix.Utilities.getFullErrorMessage(ex))
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns name unchanged when it exactly matches one of the enum's member names, case
    ''' included, and String.Empty otherwise: "CheckedIn" gives "CheckedIn", while "checkedin" gives
    ''' "".
    ''' </summary>
    Public Shared Function GetEnumStringValue(ByVal _enum As Type, ByVal name As String) As String
        Dim names() As String = [Enum].GetNames(_enum)
        Dim values() As Integer = CType([Enum].GetValues(_enum), Integer())

        Dim retVal As String = String.Empty

        For i As Integer = 0 To names.Length - 1
            If names(i) = name Then
                retVal = names(i)
                Exit For
            End If
        Next
        Return retVal
    End Function


    ''' <summary>
    ''' Returns tools with ToolStatus 512 assigned to this EmployeeID; the list is created only
    ''' after the query has returned a DataSet.
    ''' </summary>
    Public Function GetItemsCheckedInByEmployee(ByVal EmployeeID As String) As List(Of ToolRecord)
        Dim strSQL As String = Nothing
        Dim retval As List(Of ToolRecord) = Nothing
        Try
            strSQL = "Select * from tblTools where ToolStatus=512 and EmployeeID='" & SqlText(EmployeeID) & "'"
            m_ds = m_da.ExecuteQuery(strSQL)
            If m_ds IsNot Nothing Then
                retval = New List(Of ToolRecord)
            End If
            For Each dro As DataRow In m_ds.Tables(0).Rows
                retval.Add(New ToolRecord(dro))
            Next
            Return retval
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Same as GetItemsCheckedInByEmployee, but for ToolStatus 1024.
    ''' </summary>
    Public Function GetItemsCheckedOutByEmployee(ByVal EmployeeID As String) As List(Of ToolRecord)
        Dim strSQL As String = Nothing
        Dim retval As List(Of ToolRecord) = Nothing
        Try
            strSQL = "Select * from tblTools where ToolStatus=1024 and EmployeeID='" & SqlText(EmployeeID) & "'"
            m_ds = m_da.ExecuteQuery(strSQL)
            If m_ds IsNot Nothing Then
                retval = New List(Of ToolRecord)
            End If
            For Each dro As DataRow In m_ds.Tables(0).Rows
                retval.Add(New ToolRecord(dro))
            Next
            Return retval
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try

    End Function

    ''' <summary>
    ''' Each row becomes a record through EmployeeRecord's DataRow constructor; the list is empty
    ''' when the query returns no DataSet.
    ''' </summary>
    Public Function GetAllEmployees() As List(Of EmployeeRecord)
        ' Returns all employees in Employee table
        Dim strSQL As String = ""
        Dim retval As New List(Of EmployeeRecord)
        Try
            strSQL = "Select * from tblEmployees"
            m_ds = m_da.ExecuteQuery(strSQL)
            If m_ds IsNot Nothing Then
                For Each dro As DataRow In m_ds.Tables(0).Rows
                    retval.Add(New EmployeeRecord(dro))
                Next
            End If
            Return retval
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns tools with ToolStatus 512 for one employee whose Zone column equals Zone.
    ''' </summary>
    Public Function GetItemsCheckedInByEmployeeAndZone(ByVal EmployeeID As String, ByVal Zone As String) As List(Of ToolRecord)
        Dim strSQL As String = Nothing
        Dim retval As List(Of ToolRecord) = Nothing
        Try
            strSQL = "Select * from tblTools where ToolStatus=512 and Zone='" & SqlText(Zone) & "' and EmployeeID='" & SqlText(EmployeeID) & "'"
            m_ds = m_da.ExecuteQuery(strSQL)
            If m_ds IsNot Nothing Then
                retval = New List(Of ToolRecord)
            End If
            For Each dro As DataRow In m_ds.Tables(0).Rows
                retval.Add(New ToolRecord(dro))
            Next
            Return retval
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns tools with ToolStatus 512 whose Zone column matches, each with its check-in remark
    ''' attached. The For Each keeps its own row collection while GetCheckedInRemark replaces m_ds.
    ''' </summary>
    Public Function GetItemsCheckedInByZone(ByVal BeginDate As String, ByVal CurrentZone As String) As List(Of ToolRecord)
        Dim strSQL As String = Nothing
        Dim retval As List(Of ToolRecord) = Nothing
        Dim OneRec As ToolRecord
        Try
            strSQL = "Select * from tblTools where ToolStatus=512 and Zone='" & SqlText(CurrentZone) & "'"
            m_ds = m_da.ExecuteQuery(strSQL)
            If m_ds IsNot Nothing Then
                retval = New List(Of ToolRecord)
            End If
            For Each dro As DataRow In m_ds.Tables(0).Rows
                OneRec = New ToolRecord(dro)
                OneRec.Remarks = GetCheckedInRemark(OneRec)
                retval.Add(OneRec)
            Next
            Return retval
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns the Remarks of the tool's latest IN usage row, but only when that row's Zone and
    ''' WorkGroup equal the tool's CurrentZone and CurrentWorkGroup. Otherwise, and on any error, it
    ''' returns an empty string. The call overwrites m_ds.
    ''' </summary>
    Public Function GetCheckedInRemark(TR As ToolRecord) As String
        Dim retval As String = ""
        Dim strSQL As String = ""
        Dim ToolID As String = ""
        Try
            ToolID = TR.ToolId
            strSQL = "select top 1 * from tblToolsUsage where ToolID='" & SqlText(ToolID) & "' and ActionCode='" & CHAR_ACTION_CODE_IN & "' order by Timestamp desc"
            m_ds = m_da.ExecuteQuery(strSQL)
            If m_ds IsNot Nothing Then
                If m_ds.Tables(0).Rows.Count > 0 Then
                    Dim BigBrotherSays As DataRow = m_ds.Tables(0).Rows(0)
                    Dim LastZoneActivity As New ActivityRecord(BigBrotherSays)
                    If LastZoneActivity IsNot Nothing AndAlso LastZoneActivity.ActionCode = CHAR_ACTION_CODE_IN _
                        AndAlso LastZoneActivity.Zone = TR.CurrentZone AndAlso LastZoneActivity.WorkGroup = TR.CurrentWorkGroup Then
                        retval = LastZoneActivity.Remarks
                    End If
                End If
            End If
            Return retval
        Catch ex As Exception
            Return retval
        End Try
    End Function

    ''' <summary>
    ''' Looks up by TagID, while the one-argument overload looks up by ToolID; callers pick this one
    ''' by passing the extra string.
    ''' </summary>
    Public Function ToolExists(ByVal TagID As String, ByVal SendBlankStringForUniqueSig As String) As Boolean
        'Retrieve the Tool Record where ID = pToolID.
        'if the ID exists return true 
        Try
            m_ds = m_da.ExecuteQuery("Select * from tblTools where TagID='" & SqlText(TagID) & "'")
            If m_ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception  'some error occured in the select query so let's log it!
            AppLogger.LogMsg(Logger.LogLevel.Error, "{0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    Public Function ToolExists(ByVal ToolID As String) As Boolean

        Try
            m_ds = m_da.ExecuteQuery("Select * from tblTools where ToolID='" & SqlText(ToolID) & "'")
            If m_ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "{0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try

    End Function

    ''' <summary>
    ''' Updates when a tool with this ToolID exists and inserts otherwise. A False from either call
    ''' becomes an exception, which the Catch logs and rethrows wrapped, so this method returns True
    ''' or throws and never returns False.
    ''' </summary>
    Public Function SaveTool(ByVal TRex As ToolRecord) As Boolean
        'if exists then update else insert
        Try
            If ToolExists(TRex.ToolId) Then
                If UpdateTool(TRex) Then
                    Return True
                Else
                    Throw New System.Exception("UpdateTool Failed!")
                End If
            Else
                If InsertTool(TRex) Then
                    Return True
                Else
                    Throw New System.Exception("InsertTool Failed!")
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "{0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try

    End Function

    ''' <summary>
    ''' Rewrites every column of the tool's row from TRec and stamps LastSeenDateTime with the local
    ''' Now. True only when exactly one row matched the ToolID. LastUser and CurrentFENROZAMonitor
    ''' are read without checks, so both must be set.
    ''' </summary>
    Public Function UpdateTool(ByVal TRec As ToolRecord) As Boolean
        Dim sp As String = ""
        Dim Inspected As Integer = 0
        Dim Lanyard As Integer = 0
        Dim Contaminated As Integer = 0
        If TRec.Inspected Then Inspected = 1
        If TRec.Lanyard Then Lanyard = 1
        If TRec.Contaminated Then Contaminated = 1
        Try
            sp = "update tblTools set "
            sp = sp & "TagID = '" & SqlText(TRec.TagID) & "',"
            sp = sp & "Description = " & StringToInsertValue(TRec.Description, 50, True) & ","
            sp = sp & "SerialNumber = " & StringToInsertValue(TRec.SerialNumber, 50, True) & ","
            ' The status is stored as the enum member's name text, which IsToolCheckedInToZone
            ' compares against.
            sp = sp & "ToolStatus = '" & TRec.ToolStatus.ToString & "',"
            sp = sp & "CurrentZone = " & StringToInsertValue(TRec.CurrentZone, 50, True) & ","
            sp = sp & "CurrentWorkGroup = " & StringToInsertValue(TRec.CurrentWorkGroup, 50, True) & ","
            sp = sp & "LastUserID = '" & SqlText(TRec.LastUser.EmployeeId) & "',"
            sp = sp & "LastUserName = " & StringToInsertValue(TRec.LastUser.ToString, 50, True) & ","
            sp = sp & "LastSeenDateTime = '" & Now.ToString & "',"
            sp = sp & "inspected = " & Inspected.ToString & ","
            sp = sp & "Lanyard = " & Lanyard.ToString & ","
            sp = sp & "LastCalDate = '" & TRec.LastCalDate.ToShortDateString & "',"
            sp = sp & "CalDueDate = '" & TRec.CalDueDate.ToShortDateString & "',"
            sp = sp & "ExpectedReturnDate = '" & TRec.ExpectedReturnDate.ToShortDateString & "',"
            ' The stored Quantity is QtyCheckedInOut, not Quantity, whereas InsertTool writes
            ' Quantity.
            sp = sp & "Quantity = " & TRec.QtyCheckedInOut.ToString & ","
            sp = sp & "Contaminated = " & Contaminated.ToString & ","
            sp = sp & "CheckOutEmployeeID = " & StringToInsertValue(TRec.CurrentFENROZAMonitor.EmployeeId, 50, True) & ","
            sp = sp & "CheckOutEmployeeName = " & StringToInsertValue(TRec.CurrentFENROZAMonitor.Name, 50, True) & ","
            sp = sp & "Remarks = " & StringToInsertValue(TRec.Remarks, 1000, True)
            sp = sp & " where ToolID = '" & SqlText(TRec.ToolId) & "'"
            Return m_da.ExecuteNonQuery(sp) = 1
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "{0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Adds a new tblTools row from TR; unlike UpdateTool, it handles a missing LastUser or
    ''' CurrentFENROZAMonitor through the If() expressions. True only when one row was inserted.
    ''' </summary>
    Public Function InsertTool(ByRef TR As ToolRecord) As Boolean
        ' This function inserts the specified ToolRecord into the tool record table.  
        Dim Contaminated As Integer = 0
        Dim SendRetVal As Boolean
        Dim strSQL As String = ""

        Dim Inspected As Integer = 0
        Dim Lanyard As Integer = 0

        Try
            If TR.Inspected Then Inspected = 1
            If TR.Lanyard Then Lanyard = 1
            If TR.Contaminated Then Contaminated = 1
            ' Remarks is cut to 50 characters here, while UpdateTool allows 1000; LastSeenDateTime
            ' is the local Now as default text.
            strSQL = "Insert into tblTools (ToolID, TagID, Description, SerialNumber, ToolStatus, CurrentZone, CurrentWorkGroup," & _
               "LastUserName, Quantity, inspected, Lanyard, LastCalDate, CalDueDate, ExpectedReturnDate," & _
               "LastUserID, LastSeenDateTime,Contaminated, CheckOutEmployeeID, CheckOutEmployeeName, Remarks) " & _
               "Values(" & _
                StringToInsertValue(TR.ToolId, 50, False) & "," & _
                StringToInsertValue(TR.TagID, 50, True) & "," & _
                StringToInsertValue(TR.Description, 50, True) & "," & _
                StringToInsertValue(TR.SerialNumber, 50, True) & "," & _
                StringToInsertValue(TR.ToolStatus.ToString, 50, False) & "," & _
                StringToInsertValue(TR.CurrentZone, 50, True) & "," & _
                StringToInsertValue(TR.CurrentWorkGroup, 50, True) & "," & _
                If(TR.LastUser IsNot Nothing, StringToInsertValue(TR.LastUser.ToString, 50, True) & ",", StringToInsertValue("Null", 50, True) & ",") & _
                IntegerToInsertValue(TR.Quantity) & "," & _
                CStr(Inspected) & "," & _
                CStr(Lanyard) & "," & _
                "'" & TR.LastCalDate.ToShortDateString & "'," & _
                "'" & TR.CalDueDate.ToShortDateString & "'," & _
                "'" & TR.ExpectedReturnDate.ToShortDateString & "'," & _
                If(TR.LastUser IsNot Nothing, StringToInsertValue(TR.LastUser.EmployeeId, 50, True) & ",", StringToInsertValue("Null", 50, True) & ",") & _
                "'" & CStr(Now) & "'," & _
                CStr(Contaminated) & "," & _
                If(TR.CurrentFENROZAMonitor IsNot Nothing, StringToInsertValue(TR.CurrentFENROZAMonitor.EmployeeId, 50, True) & ",", StringToInsertValue("Null", 50, True) & ",") & _
                If(TR.CurrentFENROZAMonitor IsNot Nothing, StringToInsertValue(TR.CurrentFENROZAMonitor.Name, 50, True) & ",", StringToInsertValue("Null", 50, True) & ",") & _
                StringToInsertValue(TR.Remarks, 50, True) & ")"
            SendRetVal = m_da.ExecuteNonQuery(strSQL) = 1
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "{0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
        Return SendRetVal
    End Function

    ''' <summary>
    ''' Returns tools with ToolStatus 4.
    ''' </summary>
    Public Function GetLostTools() As List(Of ToolRecord)
        Dim Retval As New List(Of ToolRecord)
        Dim strSQL = ""
        Try
            strSQL = "Select * from tblTools where ToolStatus=4"
            m_ds = m_da.ExecuteQuery(strSQL)
            If m_ds IsNot Nothing Then
                For Each dro As DataRow In m_ds.Tables(0).Rows
                    Retval.Add(New ToolRecord(dro))
                Next
            End If
            Return Retval
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "{0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns tools with ToolStatus 128.
    ''' </summary>
    Public Function GetLongTermStorage() As List(Of ToolRecord)

        Dim Retval As New List(Of ToolRecord)
        Dim strSQL = ""
        Try
            strSQL = "Select * from tblTools where ToolStatus=128"
            m_ds = m_da.ExecuteQuery(strSQL)
            If m_ds IsNot Nothing Then
                For Each dro As DataRow In m_ds.Tables(0).Rows
                    Retval.Add(New ToolRecord(dro))
                Next
            End If
            Return Retval
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "{0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    Public Function GetContaminatedTools() As List(Of ToolRecord)
        'returns all tools currently contaminated
        Dim Retval As New List(Of ToolRecord)
        Dim strSQL As String = ""
        Try

            strSQL = "select * from tblTools where Contaminated = '1'"  '1 = CHAR_CONTAMINATED_TRUE
            m_ds = m_da.ExecuteQuery(strSQL)
            If m_ds IsNot Nothing Then
                For Each dro As DataRow In m_ds.Tables(0).Rows
                    Retval.Add(New ToolRecord(dro))
                Next

            End If
            Return Retval
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "{0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns contaminated OUT usage rows, newest first.
    ''' </summary>
    Public Function GetContaminatedActivityRecords() As List(Of ActivityRecord)
        Dim Retval As New List(Of ActivityRecord)
        Dim strSQL As String = ""
        Try
            strSQL = "select * from tblToolsUsage where Contaminated='1' and ActionCode='OUT' order by timestamp DESC"
            m_ds = m_da.ExecuteQuery(strSQL)
            If m_ds IsNot Nothing Then
                For Each dro As DataRow In m_ds.Tables(0).Rows
                    Retval.Add(New ActivityRecord(dro))
                Next
            End If
            Return Retval
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "{0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try

    End Function

    ''' <summary>
    ''' Sets both calibration dates on every row with this ToolID. The dates go through VB's
    ''' Date-to-String conversion, which follows the current culture. True when any row changed.
    ''' </summary>
    Public Function SetCalDates(ToolID As String, CalDate As DateTime, CalDueDate As DateTime) As Boolean
        Dim strSQL As String = ""
        Try
            strSQL = "Update tblTools set LastCalDate='" & CalDate & "', CalDueDate='" & CalDueDate & "' where ToolID='" & SqlText(ToolID) & "'"
            Return m_da.ExecuteNonQuery(strSQL) > 0
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "{0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Same pattern for ExpectedReturnDate alone.
    ''' </summary>
    Public Function SetExpectedReturnDate(ToolID As String, ExpectedDate As DateTime) As Boolean
        Dim strSQL As String = ""
        Try
            strSQL = "Update tblTools set ExpectedReturnDate='" & ExpectedDate & "' where ToolID='" & SqlText(ToolID) & "'"
            Return m_da.ExecuteNonQuery(strSQL) > 0
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "{0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns usage rows for one zone since the day of the configured BeginDate, in server order.
    ''' </summary>
    Public Function GetHistory(CurrentZone As String) As List(Of ActivityRecord)

        Dim RetVal As New List(Of ActivityRecord)
        Dim strSQL As String = ""
        Try
            strSQL = "select * from tblToolsUsage where Zone='" & SqlText(CurrentZone) & "' and TimeStamp >= '" _
                & App.Configuration.BeginDate.ToShortDateString & "'"
            m_ds = m_da.ExecuteQuery(strSQL)
            For Each dro As DataRow In m_ds.Tables(0).Rows
                RetVal.Add(New ActivityRecord(dro))
            Next
            Return RetVal

        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "{0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Sets ToolStatus to 64 for the tag. True only when exactly one row changed, so two tools
    ''' sharing a tag are both updated and False comes back. Errors are wrapped without being
    ''' logged.
    ''' </summary>
    Public Function DecommissionTag(ByVal TID As String) As Boolean
        ' This function removes the associated tag by changing the toolStatus to RETIRED, making changes invisible to user, not deleting a tag
        Dim strSQL As String = ""
        Try
            strSQL = "Update tblTools set ToolStatus=64 where TagID='" & SqlText(TID) & "'"
            Return m_da.ExecuteNonQuery(strSQL) = 1
        Catch ex As Exception
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Same as DecommissionTag, keyed on ToolID.
    ''' </summary>
    Public Function DecommissionTagByToolID(ByVal ToolID As String) As Boolean
        ' This function removes the associated tag by changing the toolStatus to RETIRED, making changes invisible to user, not deleting a tag

        Dim strSQL As String = ""
        Try
            strSQL = "Update tblTools set ToolStatus=64 where ToolID='" & SqlText(ToolID) & "'"
            Return m_da.ExecuteNonQuery(strSQL) = 1
        Catch ex As Exception
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try

    End Function

    ''' <summary>
    ''' BACKUP DATABASE runs on the server, so BackUpDir is the backup file path as the database
    ''' server sees it, not as this machine does. The database name comes from configuration and is
    ''' placed inside brackets.
    ''' </summary>
    Public Function BackUpDatabase(BackUpDir As String) As Boolean
        Dim strSQL As String = ""
        Dim RetCode As Integer = 0
        Try
            strSQL = "BACKUP DATABASE [" & App.Configuration.DBName & "] TO DISK = N'" & SqlText(BackUpDir) & "'"
            RetCode = m_da.ExecuteNonQuery(strSQL)
            ' BACKUP affects no rows, so a successful one reports -1; a failed one throws.
            Return RetCode = -1
        Catch ex As Exception
            AppLogger.LogMsg(Logger.LogLevel.Error, "{0}", ex.Message)
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Empties six tables in this order: usage, tools, closed borders, user activity, waste
    ''' receptacle inventory and waste station inventory. Zones, work groups, employees, remarks and
    ''' photos are kept.
    ''' </summary>
    Public Function DeleteEverythingForTools() As Boolean
        Dim strSQL As String = ""
        Try
            strSQL = "Delete from tblToolsUsage"
            m_da.ExecuteNonQuery(strSQL)
            strSQL = "Delete from tbltools"
            m_da.ExecuteNonQuery(strSQL)
            strSQL = "Delete from tblClosedBorders"
            m_da.ExecuteNonQuery(strSQL)
            strSQL = "Delete from tblUserActivity"
            m_da.ExecuteNonQuery(strSQL)
            strSQL = "Delete from tblWasteReceptacleInventory"
            m_da.ExecuteNonQuery(strSQL)
            strSQL = "Delete from tblWasteStationInventory"
            m_da.ExecuteNonQuery(strSQL)
            Return True
        Catch ex As Exception
            ' Each delete runs on its own, so when one throws, the tables before it stay empty and
            ' the rest keep their rows. The error is not logged and False is returned; DoEvents
            ' lets pending window messages run first.
            Application.DoEvents()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Replaces the Remarks of one usage row, found by its ID; Nothing becomes an empty string and
    ''' longer text is cut to 250 characters. True when any row changed; errors are logged and give
    ''' False.
    ''' </summary>
    Public Function ActivityRecrd_UpdateRemarks(ByVal pRemarks As String, pRecID As Integer) As Boolean
        Dim Result As Boolean = False
        Try
            Dim rowsAffected As Integer
            Dim sql As String
            sql = "Update tblToolsUsage Set Remarks={0} where ID={1}"
            Dim ReturnST As String = String.Format(sql, StringToInsertValue(pRemarks, 250, False), IntegerToInsertValue(pRecID))
            rowsAffected = m_da.ExecuteNonQuery(ReturnST)
            If rowsAffected > 0 Then
                Result = True
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Error in ActivityRecrd_UpdateRemarks for RecID = '{0}'", GardeNix.Utilities.getFullErrorMessage(ex))
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Rewrites the quantity, remarks, flags and disposition of the usage row whose ID is EntryID;
    ''' True when any row changed.
    ''' </summary>
    Public Function UpdateFENROZARecord(ByVal FENROZA_AR As ActivityRecord) As Boolean
        ' This function should update the corresponding activity record  
        Dim strSQL As String = ""
        Dim Inspected As Integer = 0
        Dim Lanyard As Integer = 0
        Dim Contaminated As Integer = 0
        Dim rtnVal As Integer

        Try
            ' An EntryID of 0 is only logged; the update still runs and can only touch a row whose
            ' ID is 0.
            If FENROZA_AR.EntryID = 0 Then
                AppLogger.LogMsg(Logger.LogLevel.Off, "EntryID = 0 Exception in UpdateFENROZARecord function!")
            End If
            If FENROZA_AR.Inspected Then
                Inspected = 1
            Else
                Inspected = 0
            End If
            If FENROZA_AR.Lanyard Then
                Lanyard = 1
            Else
                Lanyard = 0
            End If
            If FENROZA_AR.Contaminated Then
                Contaminated = 1
            End If
            ' Remarks is cut to 100 characters and may become Null; Quantity and ID are sent as
            ' quoted text for the server to convert.
            strSQL = "Update tblToolsUsage set Quantity='" & FENROZA_AR.Quantity.ToString & "', " _
             & "Remarks = " & StringToInsertValue(FENROZA_AR.Remarks, 100, True) & ", " _
             & "inspected = " & Inspected.ToString & ", " _
             & "Lanyard = " & Lanyard.ToString & ", " _
             & "Disposition = " & FENROZA_AR.Disposition.ToString & "," _
             & "Contaminated = " & Contaminated.ToString & " where ID = '" & FENROZA_AR.EntryID & "'"

            rtnVal = m_da.ExecuteNonQuery(strSQL)

            If rtnVal > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            AppLogger.LogMsgUncond(Logger.LogLevel.Off, "Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", GardeNix.Utilities.getFullErrorMessage(ex))
            Throw New System.Exception("Exception in " & (New System.Diagnostics.StackFrame()).GetMethod().Name & "()", ex)
        End Try
    End Function

End Class

''' <summary>
''' The database connection of the settings (server, database, user and password).
''' </summary>
Public Class clsDBUtils
    Public Shared Function GetConnectionString() As String
        ' A DBControl is built only to reach CreateConnectionString; its parameterless constructor
        ' also creates a DataAccess from App.Configuration.SQLConnectionString.
        Return New DBControl().CreateConnectionString(App.Configuration.DBServerName, App.Configuration.DBName, App.Configuration.DBUserID, App.Configuration.DBPassWord)
    End Function
End Class
