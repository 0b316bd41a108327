Imports Mono.Data.Sqlite

Namespace Passwordstate

    ''' <summary>
    ''' Runs SQL against the database named by the "Security" connection string in web.config.
    ''' Values go in as parameters, each after its name: Query(Sql, "@Name", value, ...).
    ''' </summary>
    Friend Module Database

        ''' <summary>
        ''' Fill opens and closes the connection itself, so no Open call is needed. When nothing
        ''' matches, the table comes back with no rows rather than as Nothing.
        ''' </summary>
        Function Query(ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
            Dim dt As New DataTable
            Using conn As New SqliteConnection(ConfigurationManager.ConnectionStrings("Security").ConnectionString)
                Using adapter As New SqliteDataAdapter(CreateCommand(conn, Sql, Values))
                    adapter.Fill(dt)
                End Using
            End Using
            Return dt
        End Function

        ''' <summary>
        ''' ExecuteNonQuery needs an open connection, so it is opened here. Each call gets a
        ''' connection of its own, so two calls never share a transaction.
        ''' </summary>
        Sub Execute(ByVal Sql As String, ByVal ParamArray Values() As Object)
            Using conn As New SqliteConnection(ConfigurationManager.ConnectionStrings("Security").ConnectionString)
                conn.Open()
                CreateCommand(conn, Sql, Values).ExecuteNonQuery()
            End Using
        End Sub

        Private Function CreateCommand(ByVal conn As SqliteConnection, ByVal Sql As String, ByVal Values() As Object) As SqliteCommand
            Dim cmd As New SqliteCommand(Sql, conn)
            ' Values come in name/value pairs: ("@A", 1, "@B", 2) adds @A = 1 and @B = 2. No
            ' values adds no parameters, and an odd count makes Values(i + 1) throw
            ' IndexOutOfRangeException.
            For i As Integer = 0 To Values.Length - 1 Step 2
                cmd.Parameters.AddWithValue(Values(i), Values(i + 1))
            Next
            Return cmd
        End Function

    End Module

End Namespace
