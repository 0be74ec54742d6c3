Namespace DAL_THEMEPROCBS
''' <summary>
''' The data-access settings, read from the environment: WELNONO_CNSTR holds the connection string
''' and WELNONO_DBTYPE the database type as a number.
''' </summary>
Public Class clsTHEMEPROCBS

    Public Function GetCnStr() As String
        Return Environment.GetEnvironmentVariable("WELNONO_CNSTR")
    End Function

    Public Function GetDBType() As String
        Return Environment.GetEnvironmentVariable("WELNONO_DBTYPE")
    End Function

End Class
End Namespace
