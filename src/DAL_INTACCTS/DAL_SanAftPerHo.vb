' Provides private per-instance state for a data-access class: datasets, integer result codes,
' parameter collections, user and log context strings, and helpers for string handling, XML
' messages, configuration, data access and validation. Fields with New initialisers receive fresh
' objects when the instance is constructed, while the others are Nothing or zero until assigned.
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
Public Class DAL_SanAftPerHo

    ''' <summary>
    ''' DSObj has no initialiser and is Nothing until a DataSet is assigned to it.
    ''' </summary>
    Dim DSObj As Data.DataSet
    Dim dsOM As New DataSet
    Dim strLang As String = "en-US"
    Dim p_Result As Integer
    Dim intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar() As Collection
    Dim strTName As String
    Dim XMLSchema As String
    Dim StrRet(2) As String
    ''' <summary>
    ''' Like StrRet, this has three elements, indices 0 to 2.
    ''' </summary>
    Dim StrLclRet(2) As String
    Dim strerrmsg As String ="<ERRMSG></ERRMSG>"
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
    Dim objTDll As New FRW.TTDeveloper.StrManip
    Dim ObjTTdll As New FRW.TTDeveloper.StrManip
    Dim objTheDll As New FRW.TTDeveloper.StrManip
    Dim objXMLMsg As New TTXMLMessage.clsXMLMessage
    Dim objxml As New clsXMLMessage
    Dim objBConfg As New FRW.CBS_Config.CBS_Config
    Dim objUnAuth As New FRW.TTUnAuthorized.TTUnAuthorized
    Dim objbr As New ClsBRValidation

End Class
End Namespace
