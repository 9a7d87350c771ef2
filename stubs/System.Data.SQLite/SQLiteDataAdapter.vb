' Stand-in for System.Data.SQLite.SQLiteDataAdapter: the framework's DbDataAdapter with the
' RowUpdating and RowUpdated events raised, so a handler can use e.Command.Connection while
' Update still has it open.
Imports System.Data
Imports System.Data.Common

Namespace System.Data.SQLite

    Public NotInheritable Class SQLiteDataAdapter
        Inherits DbDataAdapter

        Public Event RowUpdating As EventHandler(Of RowUpdatingEventArgs)
        Public Event RowUpdated As EventHandler(Of RowUpdatedEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(commandText As String, connectionString As String)
            SelectCommand = New SQLiteCommand(commandText, New SQLiteConnection(connectionString))
        End Sub

        Protected Overrides Sub OnRowUpdating(value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, value)
        End Sub

        Protected Overrides Sub OnRowUpdated(value As RowUpdatedEventArgs)
            RaiseEvent RowUpdated(Me, value)
        End Sub

    End Class

End Namespace
