Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>
    ''' Purpose     : Connections to the pharmacy database named by the "Pharmacy" connection string
    ''' </summary>
    Friend Module Database

        ''' <summary>
        ''' Opens a new connection on each call. The caller owns it and must dispose it, as Fill and
        ''' SaveReOrderUpdation do through Using.
        ''' </summary>
        Public Function Open() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Pharmacy").ConnectionString)
            connection.Open()
            Return connection
        End Function

        ''' <summary>
        ''' Returns a new table holding all the rows of the query. The Using block closes the
        ''' connection only after the adapter has filled the table. An empty parameter list adds no
        ''' parameters.
        ''' </summary>
        Public Function Fill(ByVal sql As String, ByVal ParamArray parameters As NpgsqlParameter()) As DataTable
            Dim table As New DataTable
            Using connection As NpgsqlConnection = Open(), command As New NpgsqlCommand(sql, connection)
                command.Parameters.AddRange(parameters)
                Call New NpgsqlDataAdapter(command).Fill(table)
            End Using
            Return table
        End Function

    End Module

End Namespace
