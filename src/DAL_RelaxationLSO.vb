' Keeps private working state for a data-access class, including business-date and timestamp
' strings and helpers for data access, XML messages, configuration and validation, and exposes a
' screen XML schema string through a read-write property. Helpers declared with New are built per
' instance, and the other fields start as Nothing or zero.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports WELNONO.THEMEPROCBSGEN
Imports WELNONO.BRValidation
Imports THEMEPROCBS.PackageCode
Imports System.Linq.QueryableExtensions
Imports System.Linq.Dynamic
''' <summary>
''' This sits in namespace WELNONO, not DAL_INTACCTS like the related classes, so importing
''' DAL_INTACCTS does not bring it in.
''' </summary>
Public Class DAL_RelaxationLSO

    Dim DSObj As Data.DataSet
    Dim dsOM As New DataSet
    Dim strLang As String = "en-US"
    Dim p_Result As Integer
    Dim intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar() As Collection
    ''' <summary>
    ''' All three are Strings, because one As clause covers the whole list.
    ''' </summary>
    Dim strTName, StrErrMsg, XMLSchema As String
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    Dim strUnqID, strUsrID, strMnuID, strScrID, strLogDt As String
    Dim strOPRTN As String
    ''' <summary>
    ''' strDatetime is a String as well, since the As clause applies to both names.
    ''' </summary>
    Dim strBusnsDt, strDatetime As String
    Dim objBSyGen As New THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim objdb As New DataAccess
    Dim objTxn As New DAComCon
    Dim objTTDepr As New FRW.TTDeveloper.StrManip
    Dim objXMLMsg As New TTXMLMessage.clsXMLMessage
    Dim objBConfg As New FRW.CBS_Config.CBS_Config
    Dim objUnAuth As New FRW.TTUnAuthorized.TTUnAuthorized
    Dim objtll As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip

    Dim objbr As New ClsBRValidation
    Public Property ScrXmlSchema() As String
        Get
            ' Assigning to the property name sets the Get result, so this returns the stored
            ' XMLSchema, which is Nothing until the setter runs.
            ScrXmlSchema = XMLSchema
        End Get
        Set(ByVal Value As String)
            XMLSchema = Value
        End Set
    End Property
End Class
