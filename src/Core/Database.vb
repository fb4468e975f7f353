Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ' Opens connections to the blood bank's database, named "BloodBank" in web.config.
    Friend Module Database

        Public Function Open() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("BloodBank").ConnectionString)
            connection.Open()
            Return connection
        End Function

        ' The rows that the query gives, in columns named as it names them: Mono's DataTable.Load and
        ' data adapters rename a column whose name differs from another's only by case.
        Public Function Fill(sql As String, ParamArray parameters() As NpgsqlParameter) As DataTable
            Dim table As New DataTable()
            Using connection = Open(), command As New NpgsqlCommand(sql, connection)
                command.Parameters.AddRange(parameters)
                Using reader = command.ExecuteReader()
                    For i = 0 To reader.FieldCount - 1
                        table.Columns.Add(reader.GetName(i), reader.GetFieldType(i))
                    Next
                    Dim values(reader.FieldCount - 1) As Object
                    While reader.Read()
                        reader.GetValues(values)
                        table.Rows.Add(values)
                    End While
                End Using
            End Using
            Return table
        End Function

    End Module

End Namespace
