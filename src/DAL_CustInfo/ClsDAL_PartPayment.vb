' Holds per-instance state for a data access class: database connections and readers, data sets,
' parameter and result collections, status strings, and helper objects from the shared framework
' and business libraries. Fields declared with New create their objects when an instance is
' constructed, and the others stay Nothing or zero until assigned. The only public member is
' ScrXmlSchema, which keeps a caller-supplied string in a private field.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Namespace DAL_CustInfo
    Public Class ClsDAL_PartPayment
        Private P_strType As String
        Private P_cnStr As String
        Private objXMLMsg As New THEMEPROCBSFRW.FRW.TTXMLMessage.clsXMLMessage
        Private objTheDll As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip
        Private ObjTHEMEPROCBS As New WELNONO.DAL_THEMEPROCBS.clsTHEMEPROCBS
        ''' <summary>
        ''' Created without a connection string and left closed, so ConnectionString has to be set
        ''' before Open is called.
        ''' </summary>
        Private cnSQL As New SqlConnection
        Private cnOLE As New OleDbConnection
        Private objErr As New THEMEPROCBSFRW.FRW.TTErrorHandler.ErrorHandler
        ''' <summary>
        ''' Declared without New, so it is Nothing until a reader is assigned, as are the other data
        ''' sets and collections declared without New.
        ''' </summary>
        Private drSqlRead As SqlDataReader
        Private droleRead As OleDbDataReader
        Private objTxn As New TTDataAccess.FRW.TTDataAccess.DAComCon
        Private DSobj As DataSet
        ''' <summary>
        ''' An unsized array of Collection, so it needs ReDim before any element can be stored.
        ''' </summary>
        Private colResult() As Collection
        Private _ScrXmlSchema As String
        Private ObjTTdll As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip
        Private StrRetValue As String
        Private colnEntVar() As Collection
        Private Result As Integer
        Private strerrmsg As String
        Private objxml As New THEMEPROCBSFRW.FRW.TTXMLMessage.clsXMLMessage
        ''' <summary>
        ''' A Visual Basic bound is the highest index, so this holds three strings at indices 0 to
        ''' 2.
        ''' </summary>
        Private StrLclRet(2) As String
        Private StrLclRtn(2) As String
        Private intResult As Integer
        Private dsup As New DataSet
        Private strxml As String
        Private strscreen As String
        Private strCrtdBy As String
        Private strTblName As String
        Private strxmlstring As String
        Private objTHEMEPROCBSGEN As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
        Private dss As DataSet
        Private dsby As DataSet
        Private objdss As DataSet
        Private colParam As Collection
        Private colparamname As Collection
        Private ds As New DataSet
        Private objseq As New THEMEPROCBSFRW.FRW.TTSeqCreator.DAComCon_SeqCreator
        Private strlang As String
        Private StrRet(2) As String
        Private mode As String
        Private objBr As New WELNONO.BRValidation.ClsBRValidation
        Private strCrtdDtTime As String
        Private _ScrXmlCaption As String

        ''' <summary>
        ''' Set stores the value with no check, so Nothing or any string comes back from Get
        ''' unchanged.
        ''' </summary>
        Public Property ScrXmlSchema() As String
            Get
                Return _ScrXmlSchema
            End Get
            Set(ByVal Value As String)
                _ScrXmlSchema = Value
            End Set
        End Property
    End Class
End Namespace
