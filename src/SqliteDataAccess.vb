''' <summary>
''' Contains methods for working with dataTables
''' </summary>
Public NotInheritable Class SqliteDataAccess

    Function TestConnection(ByVal strDBPath As String) As Boolean
        Dim sqlconn As New SQLite.SQLiteConnection
        Try
            sqlconn.ConnectionString = "Data Source=" & strDBPath & ";Version=3;Password=" & AppState.DatabasePassword & ";"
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
        sqlconn.ConnectionString = "Data Source=" & strDBPath & ";Version=3;Password=" & AppState.DatabasePassword & ";"
        sqlconn.Open()
        cmdSQLite = sqlconn.CreateCommand
        cmdSQLite.CommandText = String.Empty
        Try
            Dim intPos As Integer
            'Add the right Sql for either insert or update mode
            Select Case insertMode
                Case 0 'Insert Mode
                    ' One value for each item of the list from startIndex on, as with a column count
                    cmdSQLite.CommandText = "INSERT INTO " & tableName & " VALUES("
                    For intPos = startIndex To arrColumnList.Count
                        cmdSQLite.CommandText &= "@Param" & intPos.ToString & ","
                        cmdSQLite.Parameters.AddWithValue("@Param" & intPos.ToString, arrColumnList(intPos - 1))
                    Next
                    cmdSQLite.CommandText = cmdSQLite.CommandText.TrimEnd(","c) & ")"
                Case 1 'Update mode
                    ' startIndex is the index of the column that takes the first value
                    Dim strColumn As String = ColumnName(cmdSQLite, tableName, startIndex)
                    cmdSQLite.CommandText = "UPDATE " & tableName & " SET [" & strColumn & "] = @Param1;"
                    cmdSQLite.Parameters.AddWithValue("@Param1", arrColumnList(0))
                Case Else
                    cmdSQLite.CommandText = "INSERT INTO " & tableName & " VALUES("
                    If arrColumnList Is Nothing Then
                        ' Without a list every column takes a null value
                        For intPos = startIndex To insertMode + startIndex - 1
                            cmdSQLite.CommandText &= "@Param" & intPos.ToString & ","
                            cmdSQLite.Parameters.AddWithValue("@Param" & intPos.ToString, DBNull.Value)
                        Next
                    Else
                        For intPos = startIndex To insertMode + startIndex - 1
                            cmdSQLite.CommandText &= "@Param" & intPos.ToString & ","
                            cmdSQLite.Parameters.AddWithValue("@Param" & intPos.ToString, arrColumnList(intPos - 1))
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
            If Not sqlconn Is Nothing Then sqlconn.Dispose()
            If Not cmdSQLite Is Nothing Then cmdSQLite.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Opens a database and returns a dataTable and SQLiteDataAdapter to use when editing it
    ''' </summary>
    Function FillDataTable(ByVal strSelectQuery As String, ByRef dt As DataTable, ByRef adapter As SQLite.SQLiteDataAdapter, ByVal keyColumnName As String, ByVal strDBLocation As String, ByVal password As String) As Boolean
        Try
            Dim connectionString As String = "Data Source=" & strDBLocation & ";Version=3;Password=" & password & ";"
            Dim strAdapterQuery As String = "SELECT " & strSelectQuery

            'Create an adapter
            adapter = New SQLite.SQLiteDataAdapter(strAdapterQuery, connectionString)

            'Add events for the adapter
            AppState.AttachRowUpdated(adapter)

            'Create a commandbuilder for the adapter
            Dim commandBuilder As New SQLite.SQLiteCommandBuilder(adapter)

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

    Function UpdateRecord(ByVal id As Integer, ByVal columnIndex As Byte, ByVal value As String, ByVal strDBLocation As String, ByVal strTableName As String) As Boolean
        Dim cmdSQLite As SQLite.SQLiteCommand = Nothing
        Dim connSQLite As New SQLite.SQLiteConnection
        Try
            connSQLite.ConnectionString = "Data Source=" & strDBLocation & ";Version=3;Password=" & AppState.DatabasePassword & ";"
            connSQLite.Open()
            cmdSQLite = connSQLite.CreateCommand
            Dim strColumn As String = ColumnName(cmdSQLite, strTableName, columnIndex)
            cmdSQLite.CommandText = "UPDATE " & strTableName & " SET [" & strColumn & "] = @value WHERE Id = @id"
            cmdSQLite.Parameters.AddWithValue("@value", value)
            cmdSQLite.Parameters.AddWithValue("@id", id)
            cmdSQLite.ExecuteNonQuery()
            cmdSQLite.Dispose()
            connSQLite.Close()
            Return True
        Catch ex As Exception
            AppState.ShowError(ex.Message)
            Return False
        Finally
            If Not connSQLite Is Nothing Then connSQLite.Dispose()
            If Not cmdSQLite Is Nothing Then cmdSQLite.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' The name of the table's column at a zero-based index, in the order that SELECT * gives.
    ''' </summary>
    Private Function ColumnName(ByVal cmdSQLite As SQLite.SQLiteCommand, ByVal tableName As String, ByVal index As Integer) As String
        cmdSQLite.CommandText = "SELECT * FROM " & tableName & " LIMIT 0"
        Using reader As Common.DbDataReader = cmdSQLite.ExecuteReader()
            Return reader.GetName(index)
        End Using
    End Function

End Class
