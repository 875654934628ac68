' Stand-in for System.Data.SqlServerCe (SQL Server Compact): only the members GardeNix.DataAccess
' calls. Each class wraps its Microsoft.Data.Sqlite twin, so the SQL runs on SQLite and the
' connection string is SQLite's ("Data Source=<file>").
Imports Microsoft.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Implements IDisposable
        Friend ReadOnly Inner As SqliteConnection

        Public Sub New(connectionString As String)
            Inner = New SqliteConnection(connectionString)
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class SqlCeCommand
        Implements IDisposable
        Friend ReadOnly Inner As New SqliteCommand
        Private _connection As SqlCeConnection

        Public Property CommandType As CommandType
            Get
                Return Inner.CommandType
            End Get
            Set(value As CommandType)
                Inner.CommandType = value
            End Set
        End Property

        Public Property CommandText As String
            Get
                Return Inner.CommandText
            End Get
            Set(value As String)
                Inner.CommandText = value
            End Set
        End Property

        Public Property CommandTimeout As Integer
            Get
                Return Inner.CommandTimeout
            End Get
            Set(value As Integer)
                Inner.CommandTimeout = value
            End Set
        End Property

        Public Property Connection As SqlCeConnection
            Get
                Return _connection
            End Get
            Set(value As SqlCeConnection)
                _connection = value
                Inner.Connection = If(value Is Nothing, Nothing, value.Inner)
            End Set
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Inner.ExecuteScalar()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class SqlCeDataAdapter
        Implements IDisposable
        Private ReadOnly _command As SqlCeCommand

        Public Sub New(selectCommand As SqlCeCommand)
            _command = selectCommand
        End Sub

        ''' <summary>Adds the result as table "Table" (as a data adapter names it) and returns its row count.</summary>
        Public Function Fill(dataSet As DataSet) As Integer
            Dim table As New DataTable("Table")
            ' ExecuteReader needs Inner to be open already, so callers must open the connection
            ' first. A real data adapter's Fill opens a closed connection itself and closes it
            ' again afterwards.
            Using reader = _command.Inner.ExecuteReader()
                For i = 0 To reader.FieldCount - 1
                    ' Every column is typed Object. A real adapter gives each column the .NET type
                    ' the reader reports for it.
                    table.Columns.Add(reader.GetName(i), GetType(Object))
                Next
                Dim values(reader.FieldCount - 1) As Object
                While reader.Read()
                    reader.GetValues(values)
                    table.Rows.Add(values)
                End While
            End Using
            dataSet.Tables.Add(table)
            Return table.Rows.Count
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
