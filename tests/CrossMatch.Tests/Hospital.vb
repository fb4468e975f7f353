Imports Npgsql

' Rows that a test inserts under a hospital code of its own, so that no two tests share data.
Friend Class Hospital
    Private Const Connection As String = "Host=127.0.0.1;Port=5432;Database=bloodbank;Username=bloodbank;Password=bloodbank"

    Public ReadOnly Code As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 9).ToUpper()

    ' Runs the SQL with values bound to @p0, @p1, ... and returns the first value it gives.
    Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using connection As New NpgsqlConnection(Hospital.Connection), command As New NpgsqlCommand(sql, connection)
            connection.Open()
            For i = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return command.ExecuteScalar()
        End Using
    End Function

    ' Request R1 of patient P1 for units of PRBC, with bags B1, B2, ... of 350 ml cross-matched for it;
    ' the patient is admitted under ipNo when one is given.
    Sub AddRequest(units As Integer, bags As Integer, Optional ipNo As String = Nothing, Optional ended As Boolean = False)
        Scalar("INSERT INTO doctor VALUES (@p0, 'Dr. Rao', 'Surgery');" &
               "INSERT INTO patient VALUES (@p0, 'P1', 'ANITA KUMAR', 34, 'Female', 'B+');" &
               "INSERT INTO blood_request VALUES (@p0, 'R1', 'P1', @p0, 'Anaemia', now(), now(), @p1);" &
               "INSERT INTO blood_request_component VALUES (@p0, 'R1', 'PRBC', @p2)",
               Code, If(ended, "F", CObj(DBNull.Value)), units)
        If ipNo IsNot Nothing Then Scalar("INSERT INTO admission VALUES (@p0, @p1, 'P1', 'W1', NULL)", Code, ipNo)
        For number = 1 To bags
            Scalar("INSERT INTO blood_bag VALUES (@p0, @p1, 'PN' || @p1, 'PRBC', 'B+', 350);" &
                   "INSERT INTO cross_match (ho_code, request_code, bag_no) VALUES (@p0, 'R1', @p1)", Code, "B" & number)
        Next
    End Sub

    ' A nurse of this test, named name and the hospital code; gives the nurse's id.
    Function AddNurse(name As String) As Integer
        Return CInt(Scalar("INSERT INTO nurse SELECT COALESCE(MAX(nr_slno), 0) + 1, @p0 FROM nurse RETURNING nr_slno", name & " " & Code))
    End Function

    ' A column of bag B{number} of request R1.
    Function Bag(number As Integer, column As String) As Object
        Return Scalar("SELECT " & column & " FROM cross_match WHERE ho_code = @p0 AND request_code = 'R1' AND bag_no = @p1", Code, "B" & number)
    End Function

End Class
