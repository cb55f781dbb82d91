Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>Runs SQL against the database that the "EMR" connection string names.</summary>
    Friend Module Database
        ''' <summary>
        ''' Opens a new connection on each call; the caller owns it and disposes it, as Query and
        ''' SaveGynaecology do with Using.
        ''' </summary>
        Function Open() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
            connection.Open()
            Return connection
        End Function

        ''' <summary>A command whose parameters @p0, @p1, ... take the values in turn.</summary>
        Function Command(connection As NpgsqlConnection, sql As String, ParamArray values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                ' Nothing becomes DBNull.Value, so an unset property is written as SQL NULL; names
                ' run p0, p1, ... in the order of the values, matching @p0, @p1 in the SQL.
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Function Query(sql As String, ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            ' The connection and command are disposed once the reader is loaded, so the returned
            ' table no longer depends on the database.
            Using connection As NpgsqlConnection = Open(), cmd As NpgsqlCommand = Command(connection, sql, values)
                Using reader As NpgsqlDataReader = cmd.ExecuteReader()
                    table.Load(reader)
                End Using
            End Using
            Return table
        End Function
    End Module
End Namespace
