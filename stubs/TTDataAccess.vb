' Stand-in for the outside data-access framework TTDataAccess. It reaches PostgreSQL through
' Npgsql instead of SQL Server; the connection string is the WELNONO_CNSTR environment variable.
Imports Npgsql

Namespace TTDataAccess.FRW.TTDataAccess

    Public Class DataAccess
        Public Enum UdtDataAccessType
            PostgreSQL = 1
        End Enum

        Public Property propDBType As UdtDataAccessType
    End Class

    Public Class DAComCon
        ''' <summary>
        ''' Runs the procedure as SELECT * FROM name($1, $2, ...), the values bound in the order
        ''' they were added, and returns its rows in a DataSet.
        ''' </summary>
        Public Function FuncSPRtnDS(ByVal uniqueid As String, ByVal strSPName As String, Optional ByVal colValues As Collection = Nothing) As DataSet
            Dim placeholders As New List(Of String)
            Using cn As New NpgsqlConnection(Environment.GetEnvironmentVariable("WELNONO_CNSTR"))
                Using cmd As New NpgsqlCommand()
                    cmd.Connection = cn
                    If colValues IsNot Nothing Then
                        For Each value As Object In colValues
                            cmd.Parameters.Add(New NpgsqlParameter With {.Value = If(value, DBNull.Value)})
                            placeholders.Add("$" & cmd.Parameters.Count)
                        Next
                    End If
                    cmd.CommandText = "SELECT * FROM " & strSPName & "(" & String.Join(", ", placeholders) & ")"
                    Dim ds As New DataSet
                    Using da As New NpgsqlDataAdapter(cmd)
                        da.Fill(ds)
                    End Using
                    Return ds
                End Using
            End Using
        End Function
    End Class

End Namespace
