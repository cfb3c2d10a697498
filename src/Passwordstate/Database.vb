Namespace Passwordstate

    ''' <summary>
    ''' The one query helper: opens the "Passwordstate" connection from web.config and sends each
    ''' value as a parameter named @p0, @p1, ... in the order given.
    ''' </summary>
    Public Module Database

        ''' <summary>
        ''' Each call opens a new connection from the "Passwordstate" connection string and hands it
        ''' to the caller, who closes it with Using; a failed open throws to the caller.
        ''' </summary>
        Private Function Connect() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("Passwordstate").ConnectionString)
            connection.Open()
            Return connection
        End Function

        Private Function NewCommand(ByVal connection As NpgsqlConnection, ByVal sql As String, ByVal values As Object()) As NpgsqlCommand
            Dim command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return command
        End Function

        Public Function Query(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
            Dim dtResult As New DataTable
            Using connection As NpgsqlConnection = Connect()
                ' DataTable.Load reads every row before the reader and then the connection are
                ' closed, so the returned table stays usable after both are gone.
                Using reader As NpgsqlDataReader = NewCommand(connection, sql, values).ExecuteReader()
                    dtResult.Load(reader)
                End Using
            End Using
            Return dtResult
        End Function

        Public Sub Execute(ByVal sql As String, ByVal ParamArray values As Object())
            Using connection As NpgsqlConnection = Connect()
                ' The affected-row count is discarded, so a statement that matches nothing returns
                ' without any sign.
                NewCommand(connection, sql, values).ExecuteNonQuery()
            End Using
        End Sub

    End Module

End Namespace
