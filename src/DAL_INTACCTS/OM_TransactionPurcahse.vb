' Declares the per-instance state of a purchase-transaction data-access class and no methods. The
' fields are datasets, parameter collections, three-slot return arrays, log and user identifier
' strings, and helper objects for data access, XML messages, string handling and validation. Every
' helper marked New is built when an instance is created.
Imports System.Data
Imports System.Data.SqlClient
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports TTDataAccess.FRW.TTDataAccess.DataAccess
Imports THEMEPROCBSFRW.FRW.TTErrorHandler.ErrorHandler
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports System.Data.OleDb


Namespace DAL_INTACCTS
Public Class OM_TransactionPurcahse

    Dim DSObj As DataSet
    Dim dsOM As New DataSet
    Dim strLang As String = "en-US"
    Dim p_Result As Int32
    Dim intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar() As Collection
    Dim strTName As String

    Dim XMLSchema As String

    Dim StrRet(2) As String
    Dim StrLclRet(2) As String

    ''' <summary>
    ''' Starts as an empty ERRMSG element rather than an empty string.
    ''' </summary>
    Dim strerrmsg As String = "<ERRMSG></ERRMSG>"
    ''' <summary>
    ''' In VB.NET one As clause here types all six names as String.
    ''' </summary>
    Dim strUnqID, strLogDtTime, strUsrID, strMnuID, strScrID, strLogDt As String
    Dim strOPRTN As String
    Dim objBSyGen As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim objdb As New DataAccess
    Dim objTxn As New DAComCon
    Dim objTTDepr As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip()
    ''' <summary>
    ''' These are separate StrManip instances of the same type, not aliases of one object.
    ''' </summary>
    Dim objTDll As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip()
    Dim ObjTTdll As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip()
    Dim objTheDll As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip()
    Dim objXMLMsg As New THEMEPROCBSFRW.FRW.TTXMLMessage.clsXMLMessage
    Dim objxml As New THEMEPROCBSFRW.FRW.TTXMLMessage.clsXMLMessage
    Dim objBConfg As New CBS_Config()
    Dim objUnAuth As New TTUnAuthorized()
    Dim objbr As New BRValidation.ClsBRValidation
End Class
End Namespace
