' Stand-in for System.Data.SQLite.SQLiteCommand: runs the SQL text as given through a
' Microsoft.Data.Sqlite command on the wrapped connection.
Imports System.Data
Imports System.Data.Common
Imports Mds = Microsoft.Data.Sqlite

Namespace System.Data.SQLite

    Public NotInheritable Class SQLiteCommand
        Inherits DbCommand

        Private ReadOnly _inner As New Mds.SqliteCommand()
        Private _connection As SQLiteConnection
        Private _transaction As DbTransaction

        Public Sub New()
        End Sub

        Public Sub New(commandText As String)
            _inner.CommandText = commandText
        End Sub

        Public Sub New(commandText As String, connection As SQLiteConnection)
            _inner.CommandText = commandText
            _connection = connection
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _inner.CommandText
            End Get
            Set(value As String)
                _inner.CommandText = value
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return _inner.CommandTimeout
            End Get
            Set(value As Integer)
                _inner.CommandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return _inner.CommandType
            End Get
            Set(value As CommandType)
                _inner.CommandType = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return _inner.UpdatedRowSource
            End Get
            Set(value As UpdateRowSource)
                _inner.UpdatedRowSource = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return _inner.DesignTimeVisible
            End Get
            Set(value As Boolean)
                _inner.DesignTimeVisible = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(value As DbConnection)
                _connection = CType(value, SQLiteConnection)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _transaction
            End Get
            Set(value As DbTransaction)
                _transaction = value
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _inner.Parameters
            End Get
        End Property

        ' The same collection, typed so that callers have AddWithValue as with the original provider.
        Public Shadows ReadOnly Property Parameters As Mds.SqliteParameterCollection
            Get
                Return _inner.Parameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return _inner.CreateParameter()
        End Function

        ' Points the inner command at the wrapped connection just before it runs.
        Private Function Ready() As Mds.SqliteCommand
            _inner.Connection = If(_connection Is Nothing, Nothing, _connection.Inner)
            _inner.Transaction = CType(_transaction, Mds.SqliteTransaction)
            Return _inner
        End Function

        ' Microsoft.Data.Sqlite refuses SchemaOnly and KeyInfo; its reader gives the full schema
        ' table (with key columns) without them, which is what the command builder asks for.
        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            ' Because both flags are removed, the statement really runs and its rows are read,
            ' where the ADO.NET contract for SchemaOnly returns column information only.
            Return Ready().ExecuteReader(behavior And Not (CommandBehavior.SchemaOnly Or CommandBehavior.KeyInfo))
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Ready().ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Ready().ExecuteScalar()
        End Function

        Public Overrides Sub Prepare()
            Ready().Prepare()
        End Sub

        Public Overrides Sub Cancel()
            _inner.Cancel()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
