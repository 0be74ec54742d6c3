' Stand-in for System.Data.OleDb, which works on Windows only: the DAL only creates and declares
' these, and never opens a connection through them.
Namespace System.Data.OleDb
    Public Class OleDbConnection
    End Class

    Public Class OleDbDataReader
    End Class
End Namespace
