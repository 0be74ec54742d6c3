Imports Npgsql

''' <summary>Puts the rows a test needs into the database that db.sh started.</summary>
Module TestDb
    Sub Exec(ByVal strSQL As String, ByVal ParamArray values() As Object)
        Using cn As New NpgsqlConnection(Environment.GetEnvironmentVariable("WELNONO_CNSTR"))
            cn.Open()
            Using cmd As New NpgsqlCommand(strSQL, cn)
                For Each value As Object In values
                    cmd.Parameters.Add(New NpgsqlParameter With {.Value = value})
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Module
