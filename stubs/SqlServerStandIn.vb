' Stand-in for SQL Server, which can't be had here: an ADO.NET provider factory that runs each
' query on a SQLite file through Mono.Data.Sqlite. Register it by invariant name in the App.config
' of the program that runs it; the connection string is Mono.Data.Sqlite's ("Data Source=file").
' Only the two T-SQL forms that the module's queries use and SQLite can't parse are rewritten:
' convert(varchar(8),x,112) and two-argument isnull.
Imports System.Data
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public NotInheritable Class SqlServerStandInFactory
    Inherits DbProviderFactory

    Public Shared ReadOnly Instance As New SqlServerStandInFactory

    Public Overrides Function CreateConnection() As DbConnection
        Return New SqliteConnection
    End Function

    Public Overrides Function CreateCommand() As DbCommand
        Return New StandInCommand
    End Function
End Class

''' <summary>
''' A SQLite command whose text is rewritten from T-SQL as it is set.
''' </summary>
Public NotInheritable Class StandInCommand
    Inherits DbCommand

    Private ReadOnly inner As New SqliteCommand

    Public Shared Function ToSqlite(ByVal sql As String) As String
        ' yyyymmdd, as style 112 gives it.
        sql = Regex.Replace(sql, "convert\s*\(\s*varchar\s*\(\s*8\s*\)\s*,\s*([^,()]+)\s*,\s*112\s*\)", "strftime('%Y%m%d',$1)", RegexOptions.IgnoreCase)
        Return Regex.Replace(sql, "\bisnull\s*\(", "ifnull(", RegexOptions.IgnoreCase)
    End Function

    Public Overrides Property CommandText As String
        Get
            Return inner.CommandText
        End Get
        Set(ByVal value As String)
            inner.CommandText = ToSqlite(value)
        End Set
    End Property

    Protected Overrides Property DbConnection As DbConnection
        Get
            Return inner.Connection
        End Get
        Set(ByVal value As DbConnection)
            inner.Connection = CType(value, SqliteConnection)
        End Set
    End Property

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return inner.Parameters
        End Get
    End Property

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return inner.CreateParameter()
    End Function

    Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
        Return inner.ExecuteReader(behavior)
    End Function

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then inner.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ' Not called by the module.
    Public Overrides Property CommandTimeout As Integer
    Public Overrides Property CommandType As CommandType = CommandType.Text
    Protected Overrides Property DbTransaction As DbTransaction
    Public Overrides Property DesignTimeVisible As Boolean
    Public Overrides Property UpdatedRowSource As UpdateRowSource

    Public Overrides Function ExecuteNonQuery() As Integer
        Return inner.ExecuteNonQuery()
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Return inner.ExecuteScalar()
    End Function

    Public Overrides Sub Cancel()
        inner.Cancel()
    End Sub

    Public Overrides Sub Prepare()
        inner.Prepare()
    End Sub
End Class
