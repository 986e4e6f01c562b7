Namespace Passwordstate

    ''' <summary>
    ''' The site's SQLite database, named by web.config's connection string "Passwordstate".
    ''' </summary>
    Friend Module Database

        ''' <summary>Runs sql with the values as its parameters @p0, @p1, ... and gives the rows it returns.</summary>
        Function Query(sql As String, ParamArray values() As Object) As DataTable
            Using connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("Passwordstate").ConnectionString),
                  command As New SqliteCommand(sql, connection)
                For index = 0 To values.Length - 1
                    command.Parameters.AddWithValue("@p" & index, values(index))
                Next
                connection.Open()
                Dim rows As New DataTable
                rows.Load(command.ExecuteReader())
                Return rows
            End Using
        End Function

    End Module

End Namespace
