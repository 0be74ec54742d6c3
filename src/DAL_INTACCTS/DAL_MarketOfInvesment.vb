' Declares working fields for a data-access class that has no methods: a DataSet slot, parameter
' collections, return arrays and log-context strings. The helper objects are created with each
' instance. Fields declared with Dim are private, so only this class could read them.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data
Imports WELNONO.THEMEPROCBSGEN
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports WELNONO.DAL_THEMEPROCBS
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.TTSeqCreator
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized

Namespace DAL_INTACCTS
Public Class DAL_MarketOfInvesment
#Region "Inttaly variable declaration"
    Dim DSObj As DataSet
    Dim dsOM As New DataSet

    ''' <summary>
    ''' Starts as en-US until assigned.
    ''' </summary>
    Dim strLang As String = "en-US"
    Dim p_Result As Integer
    Dim intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar As Collection()
    Dim strTName As String
    Dim XMLSchema As String
    ''' <summary>
    ''' Upper bound 2 gives three slots, indices 0 to 2.
    ''' </summary>
    Dim StrRet(2), StrLclRet(2) As String
    ''' <summary>
    ''' An empty ERRMSG element rather than Nothing.
    ''' </summary>
    Private strerrmsg As String = "<ERRMSG></ERRMSG>"
    Private strUnqID As String
    Private strLogDtTime As String
    Private strUsrID As String
    Private strMnuID As String
    Private strScrID As String
    Private strLogDt As String
    Private strOPRTN As String

    '-- Business layer object used for General functions for SystemYs
    Dim objBSyGen As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN

    Dim objdb As New DataAccess
    Dim objTxn As New DAComCon
    Dim objTTDepr As New StrManip
    Dim objTDll As New StrManip
    Dim ObjTTdll As New StrManip
    Dim objTheDll As New StrManip
    Dim objXMLMsg As New clsXMLMessage
    Dim objxml As New clsXMLMessage
    Dim objBConfg As New CBS_Config
    Dim objUnAuth As New TTUnAuthorized
    ''' <summary>
    ''' Fully qualified, because WELNONO.BRValidation is not among this file's imports.
    ''' </summary>
    Dim objbr As New WELNONO.BRValidation.ClsBRValidation

#End Region
End Class
End Namespace
