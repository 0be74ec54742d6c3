' Holds private working fields for a data-access class, including result codes, parameter
' collections, context strings for user, screen and logging, and helper objects for XML messages,
' configuration and validation. Each helper declared with New is created for the instance at
' construction.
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
Namespace DAL_INTACCTS

Public Class DAL_PanelValuers
    Dim DSObj As Data.DataSet
    Dim dsOM As New DataSet
    Dim strLang As String = "en-US"
    Dim p_Result As Integer
    Dim intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar() As Collection
    ''' <summary>
    ''' All three names are Strings, since the single As clause applies to each, and none has an
    ''' initial value.
    ''' </summary>
    Dim strTName, StrErrMsg, XMLSchema As String
    ''' <summary>
    ''' StrRet(2) has three slots, indexed 0 through 2.
    ''' </summary>
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    Dim strUnqID As String
    Dim strLogDtTime As String
    Dim strUsrID As String
    Dim strMnuID As String
    Dim strScrID As String
    Dim strLogDt As String
    Dim strOPRTN As String
    Dim objBSyGen As New THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim objdb As New DataAccess
    Dim objTxn As New DAComCon
    Dim objTTDepr As New FRW.TTDeveloper.StrManip
    Dim objXMLMsg As New TTXMLMessage.clsXMLMessage
    Dim objBConfg As New FRW.CBS_Config.CBS_Config
    Dim objUnAuth As New FRW.TTUnAuthorized.TTUnAuthorized
    Dim objbr As New ClsBRValidation
End Class

End Namespace
