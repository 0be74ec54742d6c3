' Stand-in for the outside framework's sequence creator (THEMEPROCBSFRW.FRW.TTSeqCreator). The
' sequences live in the PostgreSQL table SEQ_tSequence (stubs/SeqCreator.sql), one row per
' purpose, reached through the WELNONO_CNSTR setting.
Imports Npgsql

Namespace THEMEPROCBSFRW.FRW.TTSeqCreator

    Public Class clsDAL_SeqCreator
    End Class

    Public Class DAComCon_SeqCreator
        ''' <summary>The sequence's current value, or "" when the purpose has none.</summary>
        Public Function GetCurrentValue(ByVal uniqueid As String, ByVal strPurpose As String) As String
            Return FnRunScalar("SELECT CurrentValue FROM SEQ_tSequence WHERE Purpose = $1", strPurpose)
        End Function

        ''' <summary>Creates the purpose's sequence, or sets its properties anew if it exists.</summary>
        Public Sub InitializeSeqProperties(ByVal uniqueid As String, ByVal strPurpose As String, ByVal lngStart As Long, ByVal lngIncrement As Long, ByVal lngMaximum As Long)
            FnRunScalar("INSERT INTO SEQ_tSequence (Purpose, StartValue, Increment, MaxValue) VALUES ($1, $2, $3, $4) " &
                        "ON CONFLICT (Purpose) DO UPDATE SET StartValue = $2, Increment = $3, MaxValue = $4", strPurpose, lngStart, lngIncrement, lngMaximum)
        End Sub

        ''' <summary>The value that would come next: the start value while none is set, else current plus increment.</summary>
        Public Function GetNextValue(ByVal uniqueid As String, ByVal strPurpose As String) As String
            Return FnRunScalar("SELECT COALESCE(CurrentValue + Increment, StartValue) FROM SEQ_tSequence WHERE Purpose = $1", strPurpose)
        End Function

        ''' <summary>Stores strValue as the purpose's current value ("" for none).</summary>
        Public Sub SetNextValue(ByVal uniqueid As String, ByVal strValue As String, ByVal strPurpose As String)
            FnRunScalar("UPDATE SEQ_tSequence SET CurrentValue = NULLIF($1, '')::bigint WHERE Purpose = $2", strValue, strPurpose)
        End Sub

        Private Function FnRunScalar(ByVal strSQL As String, ByVal ParamArray values() As Object) As String
            Using cn As New NpgsqlConnection(Environment.GetEnvironmentVariable("WELNONO_CNSTR"))
                cn.Open()
                Using cmd As New NpgsqlCommand(strSQL, cn)
                    For Each value As Object In values
                        cmd.Parameters.Add(New NpgsqlParameter With {.Value = value})
                    Next
                    Return Convert.ToString(cmd.ExecuteScalar())
                End Using
            End Using
        End Function
    End Class

End Namespace
