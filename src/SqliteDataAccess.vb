''' <summary>
''' Contains methods for working with dataTables
''' </summary>
Public NotInheritable Class SqliteDataAccess

    Function TestConnection(ByVal strDBPath As String) As Boolean
        Dim sqlconn As New SQLite.SQLiteConnection
        Try
            sqlconn.ConnectionString = "Data Source=" & strDBPath & ";Version=3;Password=" & AppState.ProgramPath & ";"
            sqlconn.Open()
            sqlconn.Close()
            Return True
        Catch ex As Exception
            AppState.ShowError(ex.Message)
            Return False
        Finally
            If (Not sqlconn Is Nothing) Then
                sqlconn = Nothing
            End If
        End Try
    End Function

    Function ExecuteCommandBatch(ByVal arrColumnList As List(Of String), ByVal strDBPath As String, ByVal tableName As String, ByVal insertMode As Byte, ByVal startIndex As Byte) As Boolean
        Dim cmdSQLite As SQLite.SQLiteCommand
        Dim sqlconn As New SQLite.SQLiteConnection
        sqlconn.ConnectionString = "Data Source=" & strDBPath & ";Version=3;Password=" & AppState.ProgramPath & ";"
        sqlconn.Open()
        cmdSQLite = sqlconn.CreateCommand
        cmdSQLite.CommandText = String.Empty
        Try
            Dim intPos As Integer
            'Add the right Sql for either insert or update mode
            Select Case insertMode
                Case 0 'Insert Mode
                    cmdSQLite.CommandText = "INSERT INTO " & tableName & " VALUES("
                Case 1 'Update mode
                    cmdSQLite.CommandText = "INSERT INTO " & tableName & " SET " & startIndex.ToString & " = " & arrColumnList(0) & ";"
                Case Else
                    cmdSQLite.CommandText = "INSERT INTO " & tableName & " VALUES("
                    If arrColumnList Is Nothing Then
                        For intPos = startIndex To insertMode + startIndex - 1
                            cmdSQLite.CommandText &= "@Param" & intPos.ToString & ","
                        Next
                    Else
                        For intPos = startIndex To insertMode + startIndex - 1
                            cmdSQLite.CommandText &= "@Param" & intPos.ToString & " = " & arrColumnList(intPos - 1) & ","
                        Next
                    End If
                    cmdSQLite.CommandText = cmdSQLite.CommandText.TrimEnd(","c) & ")"
            End Select
            cmdSQLite.ExecuteNonQuery()
            cmdSQLite.Dispose()
            sqlconn.Close()
            Return True
        Catch ex As Exception
            AppState.ShowError(ex.Message)
            Return False
        Finally
            If Not sqlconn Is Nothing Then sqlconn = Nothing
            If Not cmdSQLite Is Nothing Then cmdSQLite = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Opens a database and returns a dataTable and SQLiteDataAdapter to use when editing it
    ''' </summary>
    Function FillDataTable(ByVal strSelectQuery As String, ByRef dt As DataTable, ByRef adapter As SQLite.SQLiteDataAdapter, ByVal keyColumnName As String, ByVal strDBLocation As String, ByVal tableName As String) As Boolean
        Try
            Dim strDBPath As String = "Data Source=" & strDBLocation & ";Version=3;Password=" & tableName & ";"
            Dim strAdapterQuery As String = "SELECT " & strSelectQuery

            'Create an adapter
            adapter = New SQLite.SQLiteDataAdapter(strAdapterQuery, strDBPath)

            'Add events for the adapter
            AppState.AttachRowUpdated(adapter)

            'Create a commandbuilder for the adapter
            Dim commb As New SQLite.SQLiteCommandBuilder(adapter)

            'Create a dataTable and fill it with the adapter
            dt = New DataTable
            adapter.Fill(dt)

            'Set the primary key column
            Dim pkColumn(1) As DataColumn
            pkColumn(0) = dt.Columns(keyColumnName)
            dt.PrimaryKey = pkColumn

            'Accept all changes in the dataTable
            'to create the base record
            dt.AcceptChanges()

            Return True
        Catch ex As Exception
            'An error has occured.
            AppState.ShowError(ex.Message & " Unable to connect to the database.")
            End
        End Try
        Exit Function
    End Function

    Function UpdateRecord(ByVal id As Integer, ByVal mode As Byte, ByVal colName As String, ByVal strDBLocation As String, ByVal strTableName As String) As Boolean
        Dim cmdSQLite As SQLite.SQLiteCommand = Nothing
        Dim connSQLite As New SQLite.SQLiteConnection
        Try
            connSQLite.ConnectionString = "Data Source=" & strDBLocation & ";Version=3;Password=" & AppState.ProgramPath & ";"
            connSQLite.Open()
            cmdSQLite = connSQLite.CreateCommand
            cmdSQLite.CommandText = "UPDATE " & strTableName & " SET " & mode.ToString & " = " & colName & " WHERE Id = " & id.ToString
            cmdSQLite.ExecuteNonQuery()
            cmdSQLite.Dispose()
            connSQLite.Close()
            Return True
        Catch ex As Exception
            AppState.ShowError(ex.Message)
            Return False
        Finally
            If Not connSQLite Is Nothing Then connSQLite = Nothing
            If Not cmdSQLite Is Nothing Then cmdSQLite = Nothing
        End Try
    End Function

End Class
