' Declares the state of a data-access class: an empty dataset, an unassigned dataset slot,
' parameter collections, three-slot result arrays, session strings and one instance of each helper
' for data access, strings, XML messages, configuration and validation. The helpers are created by
' field initializers at construction.
Imports WELNONO.THEMEPROCBSGEN
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports WELNONO.BRValidation

Namespace DAL_INTACCTS
Public Class DAL_DelegationOfLoanSanctioning

    '----- for general usage ----
    Dim DSObj As DataSet
    Private dsOM As New DataSet
    Dim strLang As String = "en-US"
    '-------------------------------------------------------------------------
    Private p_Result As Integer
    ''' <summary>
    ''' Integer fields start at 0.
    ''' </summary>
    Private intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar() As Collection
    Dim strTName As String
    ''' <summary>
    ''' There is no initializer, so this is Nothing until it is assigned.
    ''' </summary>
    Private StrErrMsg As String
    Private XMLSchema As String
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    Dim strUnqID, strLogDtTime As String
    Dim strUsrID, strMnuID, strScrID As String
    Dim strLogDt As String
    Dim strOPRTN As String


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
