' Stand-in for System.Data.SQLite.SQLiteConnection: takes the connection strings the program
' writes ("Data Source=...;Version=3;Password=...;") and hands on to Microsoft.Data.Sqlite, whose
' SQLite3 Multiple Ciphers library encrypts the file with the password.
Imports System.Data
Imports System.Data.Common
Imports Mds = Microsoft.Data.Sqlite

Namespace System.Data.SQLite

    Public NotInheritable Class SQLiteConnection
        Inherits DbConnection

        Private _connectionString As String = String.Empty
        Friend ReadOnly Inner As Mds.SqliteConnection

        ' Loads the SQLite3 Multiple Ciphers library once, before the first connection.
        Shared Sub New()
            SQLitePCL.Batteries_V2.Init()
        End Sub

        Public Sub New()
            Inner = New Mds.SqliteConnection()
        End Sub

        Public Sub New(connectionString As String)
            Me.New()
            Me.ConnectionString = connectionString
        End Sub

        ' Keeps Data Source and Password; drops Version and anything else. No pooling, so Close
        ' really closes the file, as with the original provider.
        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = If(value, String.Empty)
                Dim source As New DbConnectionStringBuilder() With {.ConnectionString = _connectionString}
                Dim target As New Mds.SqliteConnectionStringBuilder() With {.Pooling = False}
                If source.ContainsKey("Data Source") Then target.DataSource = CStr(source("Data Source"))
                If source.ContainsKey("Password") Then target.Password = CStr(source("Password"))
                Inner.ConnectionString = target.ConnectionString
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return Inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Public Overrides Sub Open()
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Public Shadows Function CreateCommand() As SQLiteCommand
            Return New SQLiteCommand(String.Empty, Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        ''' <summary>
        ''' The transaction handed back is Microsoft.Data.Sqlite's SqliteTransaction, not the
        ''' SQLiteTransaction that System.Data.SQLite returns; SQLiteCommand casts it back to that
        ''' inner type when it runs.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
