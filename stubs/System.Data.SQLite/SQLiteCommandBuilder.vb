' Stand-in for System.Data.SQLite.SQLiteCommandBuilder: lets the framework's DbCommandBuilder
' write INSERT, UPDATE and DELETE for an SQLiteDataAdapter from its SELECT.
Imports System.Data
Imports System.Data.Common

Namespace System.Data.SQLite

    Public NotInheritable Class SQLiteCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New()
            QuotePrefix = "["
            QuoteSuffix = "]"
        End Sub

        Public Sub New(adapter As SQLiteDataAdapter)
            Me.New()
            DataAdapter = adapter
        End Sub

        ' Parameter types follow the values (Microsoft.Data.Sqlite infers them). The size taken from
        ' the schema (0) would make Microsoft.Data.Sqlite cut text to nothing; SQLite has no sizes.
        Protected Overrides Sub ApplyParameterInfo(parameter As DbParameter, row As DataRow, statementType As StatementType, whereClause As Boolean)
            parameter.Size = -1
        End Sub

        Protected Overrides Function GetParameterName(parameterOrdinal As Integer) As String
            Return "@param" & parameterOrdinal.ToString()
        End Function

        Protected Overrides Function GetParameterName(parameterName As String) As String
            Return "@" & parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(parameterOrdinal As Integer) As String
            Return "@param" & parameterOrdinal.ToString()
        End Function

        ' Called with the old adapter to unhook and with the new one to hook.
        Protected Overrides Sub SetRowUpdatingHandler(adapter As DbDataAdapter)
            Dim sqliteAdapter = CType(adapter, SQLiteDataAdapter)
            If adapter Is DataAdapter Then
                RemoveHandler sqliteAdapter.RowUpdating, AddressOf OnRowUpdating
            Else
                AddHandler sqliteAdapter.RowUpdating, AddressOf OnRowUpdating
            End If
        End Sub

        Private Sub OnRowUpdating(sender As Object, e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub

    End Class

End Namespace
