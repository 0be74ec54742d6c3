' Declares the fields of a data-access class: a dataset created empty, another dataset slot left
' as Nothing, parameter collections, fixed-size result arrays, session strings and helper objects.
' Because the helpers are instantiated in field initializers, each instance has its own set, and
' constructing the class constructs all of them.
Imports WELNONO.THEMEPROCBSGEN
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports WELNONO.BRValidation


Namespace DAL_INTACCTS
Public Class DAL_CLEAREGPRO
    Dim DSObj As DataSet
    Private dsOM As New DataSet
    Dim strLang As String = "en-US"
    '-------------------------------------------------------------------------
    Dim p_Result As Integer
    Dim intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar() As Collection
    Dim strTName As String
    Dim XMLSchema As String
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    ''' <summary>
    ''' This starts as an empty ERRMSG element, not Nothing, so code can read it before anything
    ''' else is assigned.
    ''' </summary>
    Dim strerrmsg As String = "<ERRMSG></ERRMSG>"
    '----'BOC FOR MISCELLANEOUS----
    Dim strUnqID, strLogDtTime As String
    Dim strUsrID, strMnuID, strScrID As String
    Dim strLogDt As String
    Dim strOPRTN As String
    'EOC FOR MISCELLANEOUS

    Dim objBSyGen As New clsTHEMEPROCBSGEN

    ''' <summary>
    ''' This and the helpers below are created per instance, so two instances never share them.
    ''' </summary>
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
    Dim objbr As New ClsBRValidation
End Class
End Namespace
