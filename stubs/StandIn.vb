' Stand-in for SQL Server: an ADO.NET provider that hands each command to SQLite through
' Mono.Data.Sqlite. The SQL runs as given, but for the two T-SQL forms SQLite lacks:
' convert(varchar(8), X, 112) becomes strftime('%Y%m%d', X) and isnull( becomes ifnull(.

Public NotInheritable Class StandInFactory
    Inherits DbProviderFactory
    Public Shared ReadOnly Instance As New StandInFactory

    ''' <summary>
    ''' Only CreateConnection is overridden, so CreateCommand and the other factory methods give
    ''' Nothing from the base class, unlike SqlClientFactory.
    ''' </summary>
    Public Overrides Function CreateConnection() As DbConnection
        Return New StandInConnection
    End Function
End Class

Public Class StandInConnection
    Inherits DbConnection
    ReadOnly inner As New SqliteConnection

    Public Overrides Property ConnectionString As String
        Get
            Return inner.ConnectionString
        End Get
        Set(value As String)
            inner.ConnectionString = value
        End Set
    End Property
    Public Overrides ReadOnly Property Database As String
        Get
            Return inner.Database
        End Get
    End Property
    Public Overrides ReadOnly Property DataSource As String
        Get
            Return inner.DataSource
        End Get
    End Property
    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return inner.ServerVersion
        End Get
    End Property
    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return inner.State
        End Get
    End Property
    Public Overrides Sub Open()
        inner.Open()
    End Sub
    Public Overrides Sub Close()
        inner.Close()
    End Sub
    Public Overrides Sub ChangeDatabase(databaseName As String)
        inner.ChangeDatabase(databaseName)
    End Sub
    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
        Return inner.BeginTransaction(isolationLevel)
    End Function
    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New StandInCommand(inner.CreateCommand())
    End Function
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then inner.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

Public Class StandInCommand
    Inherits DbCommand
    ReadOnly inner As SqliteCommand

    Friend Sub New(ByVal cmd As SqliteCommand)
        inner = cmd
    End Sub

    Private Shared Function Translate(ByVal sql As String) As String
        sql = Regex.Replace(sql, "convert\s*\(\s*varchar\s*\(\s*8\s*\)\s*,\s*([^,()]+)\s*,\s*112\s*\)", "strftime('%Y%m%d',$1)", RegexOptions.IgnoreCase)
        Return Regex.Replace(sql, "\bisnull\s*\(", "ifnull(", RegexOptions.IgnoreCase)
    End Function

    Public Overrides Property CommandText As String
        Get
            Return inner.CommandText
        End Get
        Set(value As String)
            ' The getter returns the translated text, not the text that was set, unlike
            ' SqlCommand.
            inner.CommandText = Translate(value)
        End Set
    End Property
    Public Overrides Property CommandTimeout As Integer
        Get
            Return inner.CommandTimeout
        End Get
        Set(value As Integer)
            inner.CommandTimeout = value
        End Set
    End Property
    Public Overrides Property CommandType As CommandType
        Get
            Return inner.CommandType
        End Get
        Set(value As CommandType)
            inner.CommandType = value
        End Set
    End Property
    Public Overrides Property DesignTimeVisible As Boolean
    Public Overrides Property UpdatedRowSource As UpdateRowSource
    ''' <summary>
    ''' A connection set here is only stored, and the inner command keeps the connection it was made
    ''' from, unlike SqlCommand.
    ''' </summary>
    Protected Overrides Property DbConnection As DbConnection
    ''' <summary>
    ''' A transaction set here is also only stored and never reaches the inner command.
    ''' </summary>
    Protected Overrides Property DbTransaction As DbTransaction
    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return inner.Parameters
        End Get
    End Property
    Public Overrides Sub Cancel()
        inner.Cancel()
    End Sub
    Public Overrides Sub Prepare()
        inner.Prepare()
    End Sub
    Public Overrides Function ExecuteNonQuery() As Integer
        Return inner.ExecuteNonQuery()
    End Function
    Public Overrides Function ExecuteScalar() As Object
        Return inner.ExecuteScalar()
    End Function
    Protected Overrides Function CreateDbParameter() As DbParameter
        Return inner.CreateParameter()
    End Function
    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
        Return inner.ExecuteReader(behavior)
    End Function
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then inner.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
