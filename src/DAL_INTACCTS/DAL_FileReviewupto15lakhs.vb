' Declares a data-access class holding only state: dataset, collection and log-context fields plus
' helper objects for stored-procedure calls, XML messages, configuration and validation.
Imports System.Data
Imports System.Data.SqlClient
Imports TTDataAccess.FRW.TTDataAccess

Imports THEMEPROCBSFRW.FRW
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Namespace DAL_INTACCTS
Public Class DAL_FileReviewupto15lakhs

#Region "Variable Declaration Part"

    Private DSObj As DataSet
    Private dsOM As New DataSet
    Private strLang As String = "en-US"
    Dim p_Result As Integer
    Private intResult As Integer
    Private colParam As Collection
    Private colParamName As Collection
    ''' <summary>
    ''' Unbounded array of collections, Nothing until ReDim or assignment.
    ''' </summary>
    Private ColnEntVar() As Collection
    Private strTName As String
    ''' <summary>
    ''' No initializer, so this is Nothing until assigned, unlike strLang, which starts as en-US.
    ''' </summary>
    Private StrErrMsg As String

    Private XMLSchema As String

    ''' <summary>
    ''' Three slots each, indices 0 to 2.
    ''' </summary>
    Private StrRet(2) As String
    Private StrLclRet(2) As String

    Private strUnqID As String
    Private strLogDtTime As String
    Private strUsrID As String
    Private strMnuID As String
    Private strScrID As String
    Private strLogDt As String
    Private strOPRTN As String
    Private strxmlstring As String

    ''' <summary>
    ''' Each instance constructs its own copy of every helper below when it is created.
    ''' </summary>
    Dim objBSyGen As New THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim objdb As New TTDataAccess.FRW.TTDataAccess.DataAccess
    Dim objTxn As New TTDataAccess.FRW.TTDataAccess.DAComCon
    Dim objTTDepr As New StrManip

    Dim objXMLMsg As New clsXMLMessage
    Dim objBConfg As New CBS_Config

    Dim objUnAuth As New TTUnAuthorized
    Dim objbr As New BRValidation.ClsBRValidation

#End Region


End Class
End Namespace
