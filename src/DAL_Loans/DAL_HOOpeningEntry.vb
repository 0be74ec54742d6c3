' Declares a remotable data-access class with connection, reader and helper fields, an XmlSchema
' property, and a private helper that writes string values into named columns of a dataset's first
' table.
Imports System.Data
Imports System.Data.SqlClient
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports TTDataAccess.FRW.TTDataAccess
Imports System.Data.OleDb

Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports System.xml.Xsl
Imports WELNONO.DAL_THEMEPROCBS
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports WELNONO.THEMEPROCBSGEN
Imports System.Runtime.Remoting
Imports THEMEPROCBSFRW.FRW.TTSeqCreator
Namespace DAL_Loans

''' <summary>
''' Deriving from MarshalByRefObject lets remoting callers in another application domain use an
''' instance by reference.
''' </summary>
Public Class DAL_HOOpeningEntry : Inherits MarshalByRefObject

#Region "Variable Declaration Part"

    Private objTDll As New StrManip
    Dim objBnkSys As New DAL_THEMEPROCBS.clsTHEMEPROCBS
    Dim objTxn As New DAComCon
    ''' <summary>
    ''' objErr and objSeq have no New, so they are Nothing until assigned.
    ''' </summary>
    Dim objErr As ErrorHandler
    Dim objSeq As clsDAL_SeqCreator
    Dim CnobjSQL As New SqlConnection
    Dim CnobjOLE As New OleDbConnection
    Dim DSObj As DataSet
    Dim DRSQL As SqlDataReader
    Dim DROLE As OleDbDataReader
    Dim colResult() As Collection
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim lngRows As Long
    Dim lngCols As Long
    Dim lngloop As Long
    Dim intRecCnt As Integer
    Dim intResult As Integer

    Private P_CnStr As String

    Private P_strApp As String
    Private P_strPath As String
    Private P_strType As String
    Private P_blnLog As Boolean

    Dim objXMLMsg As New clsXMLMessage

    Dim p_Result As Integer
    Private StrRet(2) As String
    Private StrLclRet(2) As String

    Private StrErrMsg As String

    Private XMLSchema As String
    Private strMsgName As String
#End Region

#Region "Property"
    'Property is used to set and get the value for XmlSchema
    Public Property ScrXmlSchema() As String
        Get
            Return XMLSchema
        End Get
        Set(ByVal Value As String)
            XMLSchema = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Table 0 and row RowID must already exist, and each column must first be written with RowID
    ''' 0, which creates it. E.g. (ds, "Amt", "100", 0) adds Amt and sets row 0 to "100"; (ds,
    ''' "Amt", "250", 1) then only sets row 1.
    ''' </summary>
    Private Function FnAssignToDS(ByRef DSet As DataSet, ByVal ItmName As String, ByVal ItmVal As String, ByVal RowID As Integer)
        Try

            If RowID = 0 Then
                ' Adding a name the table already has raises DuplicateNameException, so each
                ' column may be written with RowID 0 only once.
                DSet.Tables(0).Columns.Add(ItmName, Type.GetType("System.String"))
            End If
            DSet.Tables(0).Rows(RowID).Item(ItmName) = ItmVal.ToString
        Catch
            Throw
        End Try
    End Function

End Class
End Namespace
