' Declares the fields of a data-access class in this namespace: dataset slots, parameter
' collections, three-slot result arrays, session strings and helper objects for data access,
' string handling, XML messages, configuration and validation, each created by a field initializer
' at construction.
Imports WELNONO.THEMEPROCBSGEN
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports WELNONO.BRValidation

Namespace INTACCTS.DAL
Public Class DAL_ChngAcctStatus
    Dim DSObj As DataSet
    Private dsOM As New DataSet
    Dim strLang As String = "en-US"
    '-------------------------------------------------------------------------
    Private p_Result As Integer
    Private intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar() As Collection
    Dim strTName As String
    ''' <summary>
    ''' This field has no initializer, so it reads as Nothing until it is assigned.
    ''' </summary>
    Private StrErrMsg As String
    Private XMLSchema As String
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    Dim strUnqID, strLogDtTime As String
    Dim strUsrID, strMnuID, strScrID As String
    Dim strLogDt As String
    Dim strOPRTN As String

    ''' <summary>
    ''' Field initializers like this one run on every New of the class.
    ''' </summary>
    Dim objBSyGen As New clsTHEMEPROCBSGEN
    Dim objdb As New DataAccess
    Dim objTxn As New DAComCon
    Dim objTTDepr As New StrManip
    Dim objXMLMsg As New clsXMLMessage
    Dim objBConfg As New CBS_Config
    Dim objUnAuth As New TTUnAuthorized
    Dim objbr As New ClsBRValidation
End Class
End Namespace
