Imports Npgsql

Namespace Global.DRALAREN_Damper_Selector_Database

    ''' <summary>
    ''' The SQL that the project library, the project and the damper catalogue run on their
    ''' PostgreSQL databases. Values go in as the parameters @p0, @p1, ... in the order given.
    ''' </summary>
    Friend Module Database

        Friend Function Execute(ByVal connectionString As String, ByVal sql As String, ByVal ParamArray values() As Object) As Object
            Using connection As New NpgsqlConnection(connectionString)
                connection.Open()
                Using command As New NpgsqlCommand(sql, connection)
                    For i As Integer = 0 To values.Length - 1
                        command.Parameters.AddWithValue("p" & i, values(i))
                    Next
                    Return command.ExecuteScalar()
                End Using
            End Using
        End Function

        Friend Sub Fill(ByVal connectionString As String, ByVal sql As String, ByVal table As DataTable)
            Using adapter As New NpgsqlDataAdapter(sql, connectionString)
                adapter.Fill(table)
            End Using
        End Sub

        ''' <summary>
        ''' Renames those of the tables prefix0 to prefix[last] that exist to prefix0, prefix1, ...
        ''' in their order, closing the gaps, and returns how many there are.
        ''' </summary>
        Friend Function ReNumberTables(ByVal connectionString As String, ByVal prefix As String, ByVal last As Integer) As Integer
            Dim count As Integer = 0
            For i As Integer = 0 To last
                If CBool(Execute(connectionString, "SELECT to_regclass(@p0) IS NOT NULL", prefix & i)) Then
                    If i <> count Then
                        Execute(connectionString, "ALTER TABLE " & prefix & i & " RENAME TO " & prefix & count)
                    End If
                    count += 1
                End If
            Next
            Return count
        End Function
    End Module
End Namespace
