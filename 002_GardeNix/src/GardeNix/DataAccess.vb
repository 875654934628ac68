' Runs SQL text and stored procedures against SQL Server, ODBC or SQL Server CE through one
' instance API: a caller sets DataBaseType and ConnectionString, then calls one of the public
' Execute methods. Each public method checks the connection string, picks a provider branch by
' DataBaseType and hands the string to a Shared Run or RetFrom helper. That helper opens a fresh
' connection with a Create helper and passes it to a Ret helper that builds and runs one command.
' It then closes the connection with a Destroy helper in a Finally block. CommandTimeout and
' _autoCloseConnection are Shared, so every instance sees the same values. Errors are wrapped at
' each level with the failing method's name, so the InnerException chain follows the call path
' down to the provider's own exception.
#Disable Warning BC42105
#Disable Warning BC42105

Imports System.Data.SqlClient

Namespace GardeNix
''' <summary>
''' Instances hold only settings; every helper is Shared and receives the connection string as an
''' argument, so the work of one call never reaches another instance through a connection.
''' </summary>
Public Class DataAccess
    ''' <summary>
    ''' Chooses the provider branch in each public method's Select Case; SqlServer is the default
    ''' that DataBaseType starts with.
    ''' </summary>
    Public Enum enumDBType
        SqlServer
        [ODBC]
        [SQLServerCE]
    End Enum

#Region "Declares"
    ''' <summary>
    ''' Applied as seconds to every SqlCommand and OdbcCommand and to SQL CE scalar commands.
    ''' Because it is Shared, a change made for one long command also holds for every later call
    ''' from any instance until ResetCommandTimeout sets it back to 30.
    ''' </summary>
    Public Shared CommandTimeout As Integer = 30
    ''' <summary>
    ''' Shared, yet set from an instance constructor. The last constructor call that passes the flag
    ''' sets it. The Destroy methods release each call's own connection whatever it holds, since
    ''' none is used again.
    ''' </summary>
    Private Shared _autoCloseConnection As Boolean = False
    ''' <summary>
    ''' Set only by the four-argument constructor, one of them per DataBaseType.
    ''' </summary>
    Private sqlCon As SqlConnection
    Private OdbcCon As Odbc.OdbcConnection
    Private sqlCeCon As SqlServerCe.SqlCeConnection

#End Region

#Region "properties"
    ''' <summary>
    ''' Read on each call, so it can be changed between calls; no provider object is cached per
    ''' type.
    ''' </summary>
    Public DataBaseType As enumDBType = enumDBType.SqlServer
    ''' <summary>
    ''' Read at call time, not at construction, so it can be set after the parameterless
    ''' constructor; an empty or Nothing value makes each public method throw before any provider
    ''' code runs.
    ''' </summary>
    Public ConnectionString As String
    ''' <summary>
    ''' Becomes the DataSetName of each DataSet that ExecuteQuery and ExecuteSP return; the tables
    ''' inside are still named by Fill, so this does not rename them.
    ''' </summary>
    Public DSName As String = "Table"

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Leaves DataBaseType at SqlServer and ConnectionString unset; ConnectionString must be
    ''' assigned before any Execute call.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(ByVal DBType As enumDBType)
        Me.DataBaseType = DBType
    End Sub

    ''' <summary>
    ''' Enough for every Execute method: no connection is opened here, each call opens and closes
    ''' its own.
    ''' </summary>
    Public Sub New(ByVal DBType As enumDBType, ByVal CS As String)
        Me.DataBaseType = DBType
        Me.ConnectionString = CS
    End Sub

    ''' <summary>
    ''' KeepConnectionOpen is recorded in the shared flag. The per-call connections are still
    ''' closed after each call, for this and every other instance.
    ''' </summary>
    Public Sub New(ByVal DBType As enumDBType, ByVal CS As String, ByVal KeepConnectionOpen As Boolean)
        Me.DataBaseType = DBType
        Me.ConnectionString = CS
        _autoCloseConnection = KeepConnectionOpen

        ' Only this constructor builds an instance connection. For SQL CE it is also opened at
        ' once, so a CE string that cannot open fails here rather than at the first query; SQL
        ' Server and ODBC connections are only constructed.
        Select Case DBType
            Case enumDBType.ODBC
                OdbcCon = New Odbc.OdbcConnection(CS)
            Case enumDBType.SqlServer
                sqlCon = New SqlConnection(CS)
            Case enumDBType.SQLServerCE
                sqlCeCon = New SqlServerCe.SqlCeConnection(CS)
                sqlCeCon.Open()
        End Select
    End Sub

    ''' <summary>
    ''' Tests a real SQL Server open with the string passed in, whatever DataBaseType and
    ''' ConnectionString hold. It returns True only when Open succeeds and reports the Open state;
    ''' every failure, including a malformed string, is swallowed and gives False.
    ''' </summary>
    Public Function IsConnected(ByVal cs As String) As Boolean
        Dim sql As SqlConnection
        Dim result As Boolean = False

        Try
            ' An empty or Nothing string returns False without creating a connection.
            If cs = "" Then
                Return False
            Else
                Try
                    sql = New SqlConnection(cs)
                    Try
                        sql.Open()
                        If sql.State = ConnectionState.Open Then
                            result = True
                            ' The test connection is closed right after the state check; nothing
                            ' is kept open for later calls.
                            sql.Close()
                        End If
                    Catch ex As Exception
                    End Try
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
        Finally
            sql = Nothing
        End Try
        Return result
    End Function


    ''' <summary>
    ''' Returns the rows of a text query as a DataSet named DSName. The statement is sent as
    ''' written, so any literal values inside it must already be escaped, for example with
    ''' formatSQL.
    ''' </summary>
    Public Function ExecuteQuery(ByVal SqlStatement As String) As DataSet
        Dim ds As New DataSet
        Try
            ' Every public Execute method opens with this same guard, so the caller gets a plain
            ' message before any provider is chosen.
            If ConnectionString = "" Then Throw New Exception("DB connection string is empty, need to intialize connection object.  use New (DB type, connec. string) or set the connection string property")
            ds = New DataSet
            Select Case Me.DataBaseType
                ' Only the connection string, the statement and DSName travel from the instance to
                ' the Shared provider code.
                Case enumDBType.ODBC : ds = RetFromODBC(ConnectionString, SqlStatement, DSName)
                Case enumDBType.SqlServer : ds = RetFromSQL(ConnectionString, SqlStatement, DSName)
                Case enumDBType.SQLServerCE : ds = RetFromSQLCE(ConnectionString, SqlStatement, DSName)
            End Select
        Catch ex As Exception
            ' Wraps with this method's own name, taken from the current stack frame. For a SQL
            ' Server fill that fails on a bad column, the chain reads Error in ExecuteQuery
            ' DataAccess, then Error in RetSQL DataAccess, then Error executing SQL statement.,
            ' then the SqlException itself.
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            ' Assigning the result in Finally hands back the DataSet on success; on failure the
            ' assignment still runs, but the throw above carries on to the caller.
            ExecuteQuery = ds
        End Try
    End Function

    ''' <summary>
    ''' Runs a statement that returns no rows and passes back the provider's affected-row count from
    ''' the matching RunInsertOrUpdate helper.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal SqlStatement As String) As Integer
        Dim i As Integer
        Try
            If ConnectionString = "" Then Throw New Exception("DB connection string is empty, need to intialize connection object.  use New (DB type, connec. string) or set the connection string property")
            Select Case Me.DataBaseType
                Case enumDBType.ODBC : i = RunOdbcInsertOrUpdate(ConnectionString, SqlStatement)
                Case enumDBType.SqlServer : i = RunInsertOrUpdate(ConnectionString, SqlStatement)
                Case enumDBType.SQLServerCE : i = RunSQLCEInsertOrUpdate(ConnectionString, SqlStatement)
            End Select
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            ExecuteNonQuery = i
        End Try
    End Function

    ''' <summary>
    ''' Runs the SQL Server stored procedure named spName with Args and returns every result set it
    ''' produces in one DataSet.
    ''' </summary>
    Public Function ExecuteSP(ByVal SqlStatement As String, ByVal spName As String, ByVal Args() As SqlParameter) As DataSet
        Dim ds As New DataSet
        Try
            If ConnectionString = "" Then Throw New Exception("DB connection string is empty, need to intialize connection object.  use New (DB type, connec. string) or set the connection string property")
            Select Case Me.DataBaseType
                Case enumDBType.SqlServer : ds = RunMSSQLSP(ConnectionString, spName, Me.DSName, Args)
                Case enumDBType.ODBC
                Case enumDBType.SQLServerCE
            End Select
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            ExecuteSP = ds
        End Try
    End Function

    ''' <summary>
    ''' Runs a SQL Server stored procedure for its side effects and returns the affected-row count;
    ''' output parameters in arguments hold their values once the call returns.
    ''' </summary>
    Public Function executeSPNonQuery(ByVal spName As String, ByVal arguments() As SqlParameter) As Integer
        Dim i As Integer
        Try
            If ConnectionString = "" Then Throw New Exception("DB connection string is empty, need to intialize connection object.  use New (DB type, connec. string) or set the connection string property")
            Select Case Me.DataBaseType
                Case enumDBType.SqlServer : i = RunMSSQLSPNonQuery(ConnectionString, spName, arguments)
                Case enumDBType.ODBC
                Case enumDBType.SQLServerCE
            End Select
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            executeSPNonQuery = i
        End Try
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as a string, for example "42" from SELECT COUNT(*)
    ''' over 42 rows; numbers and dates come back in their ToString form.
    ''' </summary>
    Public Function executeScalar(ByVal sqlStatement As String) As String
        Dim s As String = ""
        Try
            If ConnectionString = "" Then Throw New Exception("DB connection string is empty, need to intialize connection object.  use New (DB type, connec. string) or set the connection string property")
            Select Case Me.DataBaseType
                Case enumDBType.ODBC : s = RunOdbcScalarQuery(ConnectionString, sqlStatement)
                Case enumDBType.SqlServer : s = RunScalarQuery(ConnectionString, sqlStatement)
                Case enumDBType.SQLServerCE : s = RunSQLCEScalarQuery(ConnectionString, sqlStatement)
            End Select
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            executeScalar = s
        End Try
    End Function

#End Region

#Region "Private Methods: Microsoft SQL"
    ''' <summary>
    ''' Opens a fresh connection, lets RetMSSQLSP run the procedure on it, and closes it in Finally
    ''' whether the call returns or throws.
    ''' </summary>
    Private Shared Function RunMSSQLSP(ByVal cs As String, ByVal spName As String, tableName As String, ByVal arguments() As SqlParameter) As DataSet
        Dim con As SqlConnection = Nothing
        Try
            con = CreateSqlConnection(cs)
            Return RetMSSQLSP(con, spName, tableName, arguments)
        Catch ex As Exception
            Throw ex
        Finally
            ' This inner Try keeps a failure while closing from replacing the procedure's result
            ' or its exception; the same guard appears in every Run and RetFrom helper.
            Try
                If con IsNot Nothing Then DestroySQLConnection(con)
            Catch ex As Exception
            End Try
            con = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Needs an already open connection, which stays owned by the caller. Building the command,
    ''' adding parameters and executing each have their own Try, so the wrapping message tells which
    ''' stage failed.
    ''' </summary>
    Private Shared Function RetMSSQLSP(ByRef con As Data.SqlClient.SqlConnection, ByVal spName As String, tableName As String, ByVal arguments() As SqlParameter) As DataSet
        Dim cmd As SqlCommand = Nothing
        Dim sqlDa As SqlDataAdapter = Nothing
        Dim ds As DataSet = Nothing
        Dim param As SqlParameter = Nothing
        Try
            Try
                cmd = New SqlCommand
                ' With StoredProcedure, CommandText is only a procedure name, so spName must not
                ' carry EXEC or argument text; values go in only through the parameter collection.
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = CommandTimeout
                cmd.CommandText = spName
                cmd.Connection = con
                ds = New DataSet(tableName)
                sqlDa = New SqlDataAdapter(cmd)
            Catch ex As Exception
                Throw New Exception("Error creating Command object.", ex)
            End Try

            Try
                ' Nothing for arguments means no parameters, and Nothing entries inside the array
                ' are skipped rather than added.
                If arguments IsNot Nothing Then
                    For Each param In arguments
                        If param IsNot Nothing Then cmd.Parameters.Add(param)
                    Next
                End If
            Catch ex As Exception
                Throw New Exception("Erro adding parameters.", ex)
            End Try

            Try
                ' Fill runs the procedure and adds one DataTable per result set to ds; since the
                ' connection is already open, Fill leaves it open for RunMSSQLSP to close.
                sqlDa.Fill(ds)
            Catch ex As Exception
                Throw New Exception("Error executing command object;" & spName, ex)
            End Try

            Return ds
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            ' The command and adapter are released here on both paths; the connection is left to
            ' the caller.
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
            If sqlDa IsNot Nothing Then sqlDa.Dispose()
            sqlDa = Nothing
            If ds IsNot Nothing Then ds.Dispose()
            ds = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same open, run, always-close steps as RunMSSQLSP, for a procedure run without a result set.
    ''' </summary>
    Private Shared Function RunMSSQLSPNonQuery(ByVal cs As String, ByVal spName As String, ByVal arguments() As SqlParameter) As Integer
        Dim con As SqlConnection = Nothing
        Try
            con = CreateSqlConnection(cs)
            Return RetMSSQLSPNonQuery(con, spName, arguments)
        Catch ex As Exception
            Throw ex
        Finally
            Try
                If con IsNot Nothing Then DestroySQLConnection(con)
            Catch ex As Exception
            End Try
            con = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the procedure command the same way as RetMSSQLSP, then returns ExecuteNonQuery's
    ''' affected-row count.
    ''' </summary>
    Private Shared Function RetMSSQLSPNonQuery(ByRef con As Data.SqlClient.SqlConnection, ByVal spName As String, ByVal arguments() As SqlParameter) As Integer
        Dim cmd As SqlCommand = Nothing
        Dim param As SqlParameter = Nothing
        Try
            Try
                cmd = New SqlCommand
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = DataAccess.CommandTimeout
                cmd.CommandText = spName
                cmd.Connection = con
            Catch ex As Exception
                Throw New Exception("Error creating Command object.", ex)
            End Try

            Try
                If arguments IsNot Nothing Then
                    For Each param In arguments
                        If param IsNot Nothing Then cmd.Parameters.Add(param)
                    Next
                End If
            Catch ex As Exception
                Throw New Exception("Erro adding parameters.", ex)
            End Try

            Try
                ' Returning inside this Try still runs the Finally below, so the command is
                ' disposed after the count has been read.
                Return cmd.ExecuteNonQuery()
            Catch ex As Exception
                Throw New Exception("Error executing command object.", ex)
            End Try
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same open, run, always-close steps, returning one value from a procedure as text.
    ''' </summary>
    Private Shared Function RunMSSQLSPSaler(ByVal cs As String, ByVal spName As String, ByVal arguments() As SqlParameter) As String
        Dim con As SqlConnection = Nothing
        Try
            con = CreateSqlConnection(cs)
            Return RetMSSQLSPSaler(con, spName, arguments)
        Catch ex As Exception
            Throw ex
        Finally
            Try
                If con IsNot Nothing Then DestroySQLConnection(con)
            Catch ex As Exception
            End Try
            con = Nothing
        End Try
    End Function

    Private Shared Function RetMSSQLSPSaler(ByRef con As Data.SqlClient.SqlConnection, ByVal spName As String, ByVal arguments() As SqlParameter) As String
        Dim cmd As SqlCommand = Nothing
        Dim param As SqlParameter = Nothing
        Try
            Try
                cmd = New SqlCommand
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = DataAccess.CommandTimeout
                cmd.CommandText = spName
                cmd.Connection = con
            Catch ex As Exception
                Throw New Exception("Error creating Command object.", ex)
            End Try

            Try
                If arguments IsNot Nothing Then
                    For Each param In arguments
                        If param IsNot Nothing Then cmd.Parameters.Add(param)
                    Next
                End If
            Catch ex As Exception
                Throw New Exception("Erro adding parameters.", ex)
            End Try

            Try
                ' There is no Nothing check here: when the procedure returns no rows,
                ' ExecuteScalar gives Nothing, ToString then throws, and the caller sees Error
                ' executing command object.
                Return cmd.ExecuteScalar().ToString
            Catch ex As Exception
                Throw New Exception("Error executing command object.", ex)
            End Try
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs a text query on SQL Server and retries the whole open-and-fill cycle for one kind of
    ''' SqlException, up to three attempts.
    ''' </summary>
    Private Shared Function RetFromSQL(ByVal cs As String, ByVal sqlStatement As String, tableName As String) As DataSet
        Dim con As SqlConnection = Nothing
        Dim monitor As Boolean = False
        Dim tries As Integer = 0
        ' Each pass opens a new connection, and the Finally below closes it before the next pass,
        ' so a retry never reuses the connection of a failed attempt.
        Do
            Try
                con = CreateSqlConnection(cs)
                RetFromSQL = RetSQL(con, sqlStatement, tableName)
                Exit Do
            Catch ex As Exception When TypeOf ex.GetBaseException() Is SqlException
                ' Only a message starting with the literal prefix tested here counts as a retry;
                ' any other SqlException is rethrown with Throw, which keeps its stack trace.
                If ex.GetBaseException.Message.StartsWith(""",""") Then
                    tries += 1
                Else
                    Throw
                End If
            Catch ex As Exception
                Throw ex
            Finally
                Try
                    If con IsNot Nothing Then DestroySQLConnection(con)
                Catch ex As Exception
                End Try
                con = Nothing
            End Try
        Loop While (Not monitor) And (tries <> 3)
    End Function
    ''' <summary>
    ''' Fills a DataSet from a text command on the open connection passed in; RetFromSQL opens that
    ''' connection and closes it afterwards.
    ''' </summary>
    Private Shared Function RetSQL(ByRef con As Data.SqlClient.SqlConnection, ByVal sqlStatement As String, tableName As String) As DataSet
        Dim cmd As SqlCommand = Nothing
        Dim sqlDa As SqlDataAdapter = Nothing
        Dim ds As DataSet = Nothing
        Try
            Try
                cmd = New SqlCommand
                ' Text type sends sqlStatement exactly as given; this helper takes no parameters,
                ' so values must already be part of the text.
                cmd.CommandType = CommandType.Text
                cmd.CommandTimeout = CommandTimeout
                cmd.CommandText = sqlStatement
                cmd.Connection = con
                ds = New DataSet(tableName)
                sqlDa = New SqlDataAdapter(cmd)
            Catch ex As Exception
                Throw New Exception("Error creating Command object.", ex)
            End Try

            Try
                ' Fill adds one table per result set; a statement that returns no result set
                ' leaves ds with no tables.
                sqlDa.Fill(ds)
            Catch ex As Exception
                Throw New Exception("Error executing SQL statement.", ex)
            End Try

            Return ds
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
            If sqlDa IsNot Nothing Then sqlDa.Dispose()
            sqlDa = Nothing
            If ds IsNot Nothing Then ds.Dispose()
            ds = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Open, run, always-close for a SQL Server text statement that returns no rows.
    ''' </summary>
    Private Shared Function RunInsertOrUpdate(ByVal cs As String, ByVal sqlStatement As String) As Integer
        Dim con As SqlConnection = Nothing
        Try
            con = CreateSqlConnection(cs)
            Return RetInsertOrUpdate(con, sqlStatement)
        Catch ex As Exception
            Throw ex
        Finally
            Try
                If con IsNot Nothing Then DestroySQLConnection(con)
            Catch ex As Exception
            End Try
            con = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns ExecuteNonQuery's count, such as 2 when an UPDATE changes two rows; the provider
    ''' gives -1 for statements other than INSERT, UPDATE and DELETE.
    ''' </summary>
    Private Shared Function RetInsertOrUpdate(ByRef con As Data.SqlClient.SqlConnection, ByVal sqlStatement As String) As Integer
        Dim cmd As SqlCommand = Nothing
        Try
            Try
                cmd = New SqlCommand
                cmd.CommandType = CommandType.Text
                cmd.CommandTimeout = CommandTimeout
                cmd.CommandText = sqlStatement
                cmd.Connection = con
            Catch ex As Exception
                Throw New Exception("Error creating Command object.", ex)
            End Try

            Try
                Return cmd.ExecuteNonQuery()
            Catch ex As Exception
                Throw New Exception("Error executing SQL statement.", ex)
            End Try
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Open, run, always-close for a SQL Server text query that returns one value.
    ''' </summary>
    Private Shared Function RunScalarQuery(ByVal cs As String, ByVal sqlStatement As String) As String
        Dim con As SqlConnection = Nothing
        Try
            con = CreateSqlConnection(cs)
            Return RetScalarQuery(con, sqlStatement)
        Catch ex As Exception
            Throw ex
        Finally
            Try
                If con IsNot Nothing Then DestroySQLConnection(con)
            Catch ex As Exception
            End Try
            con = Nothing
        End Try
    End Function
    Private Shared Function RetScalarQuery(ByRef con As Data.SqlClient.SqlConnection, ByVal sqlStatement As String) As String
        Dim cmd As SqlCommand = Nothing
        Try
            Try
                cmd = New SqlCommand
                cmd.CommandType = CommandType.Text
                cmd.CommandTimeout = CommandTimeout
                cmd.CommandText = sqlStatement
                cmd.Connection = con
            Catch ex As Exception
                Throw New Exception("Error creating Command object.", ex)
            End Try

            Try
                ' ExecuteScalar gives Nothing when the query returns no rows and DBNull for a NULL
                ' value. Nothing is turned into an empty string here, and DBNull.ToString also
                ' yields an empty string, so both cases read as empty.
                Dim val As Object = cmd.ExecuteScalar
                If val Is Nothing Then
                    Return ""
                End If

                Return val.ToString
            Catch ex As Exception
                Throw New Exception("Error executing command object.", ex)
            End Try
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted SQL literal by doubling each apostrophe, so
    ''' O'Brien becomes O''Brien. Only quotes change, so the caller still writes the surrounding
    ''' quotes; a Nothing argument throws and arrives wrapped.
    ''' </summary>
    Public Shared Function formatSQL(ByVal strSQL As String) As String
        Try
            Return strSQL.Replace("'", "''")
        Catch ex As Exception
            Throw New Exception("Error in " & New System.Diagnostics.StackFrame().GetMethod().Name & " DataAccess", ex)
        End Try
    End Function

    ''' <summary>
    ''' Restores the shared default after a caller raised CommandTimeout for a long command; the
    ''' change holds for every instance.
    ''' </summary>
    Public Shared Sub ResetCommandTimeout()
        CommandTimeout = 30
    End Sub

    ''' <summary>
    ''' Returns an open connection that the caller owns and must hand to DestroySQLConnection. Each
    ''' stage has its own message, so the chain shows whether the string was empty, the object could
    ''' not be built, or Open failed.
    ''' </summary>
    Private Shared Function CreateSqlConnection(ByVal cs As String) As SqlConnection
        Dim sqlConnect As SqlConnection
        Try
            ' A Nothing string fails this check as well, since VB string equality treats Nothing
            ' like an empty string.
            If cs = "" Then Throw New Exception("Connection string needs to be set. ")

            Try
                sqlConnect = New SqlConnection(cs)
            Catch ex As Exception
                Throw New Exception("Creating connection object.", ex)
            End Try

            Try
                sqlConnect.Open()
            Catch ex As Exception
                Throw New Exception("Opening Connection.", ex)
            End Try

            Return sqlConnect
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            ' Clears only the local variable after the return value has been taken, so the caller
            ' still gets the open connection.
            sqlConnect = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Closes the connection when its state is anything but Closed, then disposes it. ByRef lets
    ''' the last assignment clear the caller's variable as well, and a Nothing argument is simply
    ''' ignored.
    ''' </summary>
    Private Shared Sub DestroySQLConnection(ByRef con As SqlConnection)
        Try
            If con IsNot Nothing AndAlso (con.State <> ConnectionState.Closed) Then con.Close()
            If con IsNot Nothing Then con.Dispose()
            con = Nothing
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        End Try
    End Sub

#End Region

#Region "Private Methods: ODBC"
    ''' <summary>
    ''' ODBC form of the open, run, always-close steps for a query returning rows.
    ''' </summary>
    Private Shared Function RetFromODBC(ByVal cs As String, ByVal sqlStatement As String, tableName As String) As DataSet
        Dim Con As Odbc.OdbcConnection = Nothing
        Try
            Con = CreateODBCConnection(cs)
            Return RetODBC(Con, sqlStatement, tableName)
        Catch ex As Exception
            Throw ex
        Finally
            Try
                If Con IsNot Nothing Then DestroyODBCConnection(Con)
            Catch ex As Exception
            End Try
            Con = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Takes the connection ByVal, unlike the SQL Server helpers; the connection is a reference
    ''' type, so the command still runs on the caller's open connection.
    ''' </summary>
    Private Shared Function RetODBC(ByVal con As Data.Odbc.OdbcConnection, ByVal sqlStatement As String, tableName As String) As DataSet
        Dim cmd As Data.Odbc.OdbcCommand = Nothing
        Dim sqlDa As Data.Odbc.OdbcDataAdapter = Nothing
        Dim ds As DataSet = Nothing
        Try
            Try
                cmd = New Data.Odbc.OdbcCommand
                cmd.CommandType = CommandType.Text
                cmd.CommandTimeout = CommandTimeout
                cmd.CommandText = sqlStatement
                cmd.Connection = con
                ds = New DataSet(tableName)
                sqlDa = New Data.Odbc.OdbcDataAdapter(cmd)
            Catch ex As Exception
                Throw New Exception("Error creating Command object.", ex)
            End Try

            Try
                sqlDa.Fill(ds)
            Catch ex As Exception
                Throw New Exception("Error executing SQL statement.", ex)
            End Try

            Return ds
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing

            If sqlDa IsNot Nothing Then sqlDa.Dispose()
            sqlDa = Nothing

            If ds IsNot Nothing Then ds.Dispose()
            ds = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Open, run, always-close for an ODBC statement that returns no rows.
    ''' </summary>
    Private Shared Function RunOdbcInsertOrUpdate(ByVal cs As String, ByVal sqlStatement As String) As Integer
        Dim Con As Odbc.OdbcConnection = Nothing
        Try
            Con = CreateODBCConnection(cs)
            Return RetODBCNonQuery(Con, sqlStatement)
        Catch ex As Exception
            Throw ex
        Finally
            Try
                If Con IsNot Nothing Then DestroyODBCConnection(Con)
            Catch ex As Exception
            End Try
            Con = Nothing
        End Try
    End Function


    ''' <summary>
    ''' Returns the ODBC driver's affected-row count from ExecuteNonQuery.
    ''' </summary>
    Private Shared Function RetODBCNonQuery(ByVal con As Data.Odbc.OdbcConnection, ByVal sqlStatement As String) As Integer
        Dim cmd As Data.Odbc.OdbcCommand = Nothing
        Try
            Try
                cmd = New Data.Odbc.OdbcCommand
                cmd.CommandType = CommandType.Text
                cmd.CommandTimeout = CommandTimeout
                cmd.CommandText = sqlStatement
                cmd.Connection = con
            Catch ex As Exception
                Throw New Exception("Error creating Command object.", ex)
            End Try

            Try
                Return cmd.ExecuteNonQuery()
            Catch ex As Exception
                Throw New Exception("Error executing SQL statement.", ex)
            End Try
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
        End Try
    End Function

    ' RunODBCScalarQuery --> RetODBCScalarQuery
    Private Shared Function RunOdbcScalarQuery(ByVal cs As String, ByVal sqlStatement As String) As String
        Dim Con As Odbc.OdbcConnection = Nothing
        Try
            Con = CreateODBCConnection(cs)
            Return RetODBCScalarQuery(Con, sqlStatement)
        Catch ex As Exception
            Throw ex
        Finally
            Try
                If Con IsNot Nothing Then DestroyODBCConnection(Con)
            Catch ex As Exception
            End Try
            Con = Nothing
        End Try
    End Function
    Private Shared Function RetODBCScalarQuery(ByRef con As Data.Odbc.OdbcConnection, ByVal sqlStatement As String) As String
        Dim cmd As Data.Odbc.OdbcCommand = Nothing
        Try
            Try
                cmd = New Data.Odbc.OdbcCommand
                cmd.CommandType = CommandType.Text
                cmd.CommandTimeout = CommandTimeout
                cmd.CommandText = sqlStatement
                cmd.Connection = con
            Catch ex As Exception
                Throw New Exception("Error creating Command object.", ex)
            End Try

            Try
                ' Same empty-result handling as RetScalarQuery: no rows and a NULL value both come
                ' back as an empty string.
                Dim val As Object = cmd.ExecuteScalar
                If val Is Nothing Then
                    Return ""
                End If

                Return val.ToString
            Catch ex As Exception
                Throw New Exception("Error executing command object.", ex)
            End Try
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Here the empty-string check and the construction sit in the same Try as Open, so their
    ''' errors arrive wrapped a second time under Opening Connection, unlike in the SQL Server and
    ''' SQL CE creators.
    ''' </summary>
    Private Shared Function CreateODBCConnection(ByVal cs As String) As Odbc.OdbcConnection
        Dim Con As Odbc.OdbcConnection
        Try
            Try
                If cs = "" Then Throw New Exception("Connection string needs to be set. ")

                Try
                    Con = New Odbc.OdbcConnection(cs)
                Catch ex As Exception
                    Throw New Exception("Creating connection object.", ex)
                End Try

                Con.Open()
            Catch ex As Exception
                Throw New Exception("Opening Connection.", ex)
            End Try

            Return Con
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            Con = Nothing
        End Try
    End Function
    ''' <summary>
    ''' ByVal, so setting con to Nothing changes only this copy; the callers clear their own
    ''' variable afterwards.
    ''' </summary>
    Private Shared Sub DestroyODBCConnection(ByVal con As Odbc.OdbcConnection)
        Try
            If con IsNot Nothing AndAlso (con.State <> ConnectionState.Closed) Then con.Close()
            If con IsNot Nothing Then con.Dispose()
            con = Nothing
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        End Try
    End Sub
#End Region

#Region "Private Methods: SQL CE"
    ''' <summary>
    ''' SQL CE form of the steps; DestroySQLCEConnection is called without a Nothing check because
    ''' it tests for Nothing itself, which covers an open that failed.
    ''' </summary>
    Private Shared Function RetFromSQLCE(ByVal cs As String, ByVal sqlStatement As String, tableName As String) As DataSet
        Dim Con As SqlServerCe.SqlCeConnection = Nothing
        Try
            Con = CreateSQLCEConnection(cs)
            Return RetSQLCE(Con, sqlStatement, tableName)
        Catch ex As Exception
            Throw ex
        Finally
            Try
                DestroySQLCEConnection(Con)
            Catch ex As Exception
            End Try
            Con = Nothing
        End Try
    End Function
    ''' <summary>
    ''' No CommandTimeout is set on this command, so the shared value does not apply to SQL CE
    ''' queries.
    ''' </summary>
    Private Shared Function RetSQLCE(ByRef con As Data.SqlServerCe.SqlCeConnection, ByVal sqlStatement As String, tableName As String) As DataSet
        Dim cmd As Data.SqlServerCe.SqlCeCommand = Nothing
        Dim sqlDa As Data.SqlServerCe.SqlCeDataAdapter = Nothing
        Dim ds As DataSet = Nothing
        Try
            Try
                cmd = New Data.SqlServerCe.SqlCeCommand
                cmd.CommandType = CommandType.Text
                cmd.CommandText = sqlStatement
                cmd.Connection = con
                ds = New DataSet(tableName)
                sqlDa = New Data.SqlServerCe.SqlCeDataAdapter(cmd)
            Catch ex As Exception
                Throw New Exception("Error creating Command object.", ex)
            End Try

            Try
                sqlDa.Fill(ds)
            Catch ex As Exception
                Throw New Exception("Error executing SQL statement.", ex)
            End Try

            Return ds
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing

            If sqlDa IsNot Nothing Then sqlDa.Dispose()
            sqlDa = Nothing

            If ds IsNot Nothing Then ds.Dispose()
            ds = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Open, run, always-close for a SQL CE statement that returns no rows.
    ''' </summary>
    Private Shared Function RunSqlCEInsertOrUpdate(ByVal cs As String, ByVal sqlStatement As String) As Integer
        Dim con As SqlServerCe.SqlCeConnection = Nothing
        Try
            con = CreateSQLCEConnection(cs)
            Return RetSQLCEInsertOrUpdate(con, sqlStatement)
        Catch ex As Exception
            Throw ex
        Finally
            Try
                If con IsNot Nothing Then DestroySQLCEConnection(con)
            Catch ex As Exception
            End Try
            con = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Like RetSQLCE, this command keeps the provider's own default timeout.
    ''' </summary>
    Private Shared Function RetSQLCEInsertOrUpdate(ByRef con As Data.SqlServerCe.SqlCeConnection, ByVal sqlStatement As String) As Integer
        Dim cmd As Data.SqlServerCe.SqlCeCommand = Nothing
        Try
            Try
                cmd = New Data.SqlServerCe.SqlCeCommand
                cmd.CommandType = CommandType.Text
                cmd.CommandText = sqlStatement
                cmd.Connection = con
            Catch ex As Exception
                Throw New Exception("Error creating Command object.", ex)
            End Try

            Try
                Return cmd.ExecuteNonQuery()
            Catch ex As Exception
                Throw New Exception("Error executing SQL statement.", ex)
            End Try
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Open, run, always-close for a SQL CE query that returns one value.
    ''' </summary>
    Private Shared Function RunSQLCEScalarQuery(ByVal cs As String, ByVal sqlStatement As String) As String
        Dim con As SqlServerCe.SqlCeConnection = Nothing
        Try
            con = CreateSQLCEConnection(cs)
            Return RetSQLCEScalarQuery(con, sqlStatement)
        Catch ex As Exception
            Throw ex
        Finally
            Try
                If con IsNot Nothing Then DestroySQLCEConnection(con)
            Catch ex As Exception
            End Try
            con = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Unlike the other two SQL CE commands, this one takes the shared CommandTimeout.
    ''' </summary>
    Private Shared Function RetSQLCEScalarQuery(ByRef con As Data.SqlServerCe.SqlCeConnection, ByVal sqlStatement As String) As String
        Dim cmd As Data.SqlServerCe.SqlCeCommand = Nothing
        Try
            Try
                cmd = New Data.SqlServerCe.SqlCeCommand
                cmd.CommandType = CommandType.Text
                cmd.CommandTimeout = CommandTimeout
                cmd.CommandText = sqlStatement
                cmd.Connection = con
            Catch ex As Exception
                Throw New Exception("Error creating Command object.", ex)
            End Try

            Try
                ' Same empty-result mapping as RetScalarQuery.
                Dim val As Object = cmd.ExecuteScalar
                If val Is Nothing Then
                    Return ""
                End If

                Return val.ToString
            Catch ex As Exception
                Throw New Exception("Error executing command object.", ex)
            End Try
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns an open SQL CE connection, with the same staged messages as CreateSqlConnection; the
    ''' caller closes it through DestroySQLCEConnection.
    ''' </summary>
    Private Shared Function CreateSQLCEConnection(ByVal cs As String) As SqlServerCe.SqlCeConnection
        Dim Con As SqlServerCe.SqlCeConnection
        Try
            If cs = "" Then Throw New Exception("Connection string needs to be set. ")

            Try
                Con = New SqlServerCe.SqlCeConnection(cs)
            Catch ex As Exception
                Throw New Exception("Creating connection object.", ex)
            End Try

            Try
                Con.Open()
            Catch ex As Exception
                Throw New Exception("Opening Connection.", ex)
            End Try

            Return Con
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        Finally
            Con = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same close-then-dispose steps as DestroyODBCConnection; ByVal, so clearing con here does not
    ''' touch the caller's variable.
    ''' </summary>
    Private Shared Sub DestroySQLCEConnection(ByVal con As SqlServerCe.SqlCeConnection)
        Try
            If con IsNot Nothing AndAlso (con.State <> ConnectionState.Closed) Then con.Close()
            If con IsNot Nothing Then con.Dispose()
            con = Nothing
        Catch ex As Exception
            Throw New Exception("Error in " & New StackFrame().GetMethod().Name & " DataAccess", ex)
        End Try
    End Sub

#End Region

End Class
End Namespace
