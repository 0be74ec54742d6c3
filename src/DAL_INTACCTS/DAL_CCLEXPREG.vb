' Defines a data-access class made up of fields only. Each instance carries its own dataset slots,
' parameter collections, three-slot result arrays, session strings and helper objects. The helpers
' are created with New in field initializers, so constructing the class also constructs every
' helper.
Imports WELNONO.THEMEPROCBSGEN
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports WELNONO.BRValidation


Namespace DAL_INTACCTS
Public Class DAL_CCLEXPREG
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
    ''' <summary>
    ''' The upper bound of 2 means three strings, at indices 0, 1 and 2. Each is Nothing until it is
    ''' set.
    ''' </summary>
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    Dim strerrmsg As String = "<ERRMSG></ERRMSG>"
    '----'BOC FOR MISCELLANEOUS----
    Dim strUnqID, strLogDtTime As String
    Dim strUsrID, strMnuID, strScrID As String
    Dim strLogDt As String
    Dim strOPRTN As String
    'EOC FOR MISCELLANEOUS


    Dim objBSyGen As New clsTHEMEPROCBSGEN
    ''' <summary>
    ''' Each New in these initializers runs once per instance of this class, before any constructor
    ''' body runs.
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
