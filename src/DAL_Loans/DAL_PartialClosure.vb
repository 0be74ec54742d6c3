' Holds data-access state, exposes an XML schema string, and provides a helper that writes string
' items into the first table of a DataSet, creating that table's columns from the row-0 calls.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Namespace DAL_Loans

''' <summary>
''' Inheriting MarshalByRefObject lets callers in another AppDomain reach this instance through a
''' proxy instead of receiving a copy.
''' </summary>
Public Class DAL_PartialClosure : Inherits MarshalByRefObject
    Dim objTDll As New FRW.TTDeveloper.StrManip
    Dim objBnkSys As New WELNONO.DAL_THEMEPROCBS.clsTHEMEPROCBS
    Dim objTxn As New DAComCon
    Dim objErr As FRW.TTErrorHandler.ErrorHandler
    Dim objSeq As FRW.TTSeqCreator.clsDAL_SeqCreator
    ''' <summary>
    ''' Both connections are created unopened, with an empty connection string.
    ''' </summary>
    Dim CnobjSQL As New Data.SqlClient.SqlConnection 
    Dim CnobjOLE As New Data.OleDb.OleDbConnection 
    Dim DSObj As Data.DataSet 
    Dim colResult() As Collection
    Dim colParam, colParamName As Collection
    Dim DRSQL As SqlDataReader 
    Dim DROLE As OleDbDataReader
    Dim lngRows, lngCols, lngloop As Long  
    Dim intRecCnt, intResult As Integer 
    Dim P_CnStr, P_strApp, P_strPath, P_strType As String 
    Dim P_blnLog As Boolean 
    Dim objXMLMsg As New TTXMLMessage.clsXMLMessage
    Dim p_Result As Integer
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    Dim StrErrMsg As String
    Dim XMLSchema As String
    Dim strMsgName As String 

    Public Property ScrXmlSchema() As String
        Get
            ScrXmlSchema = XMLSchema
        End Get
        Set(ByVal Value As String)
            XMLSchema = Value
        End Set
    End Property
    ''' <summary>
    ''' Columns are added only when RowID is 0, so a name must first appear for row 0. For example,
    ''' (AMT, 100, 0) adds column AMT and sets row 0 to 100, and then (AMT, 250, 1) sets row 1. Both
    ''' rows must already exist, repeating a name at row 0 throws, and a name first seen at row 1
    ''' throws.
    ''' </summary>
    Private Function FnAssignToDS(ByRef DSet As DataSet, ByVal ItmName As String, ByVal ItmVal As String, ByVal RowID As Integer)
        Try
            If RowID = 0 Then DSet.Tables(0).Columns.Add(ItmName, Type.GetType("System.String"))
            DSet.Tables(0).Rows(RowID).Item(ItmName) = ItmVal.ToString()
        Catch ex As Exception
            ' Throw with no argument rethrows the original exception with its stack trace intact.
            Throw
        End Try
    End Function
End Class
End Namespace
