' Declares the per-instance state of a data-access class and nothing more: dataset slots,
' parameter collections, result arrays, session strings and helper objects for data access, string
' handling, XML messages, configuration and validation. Every helper is created by a field
' initializer when the class is constructed, so each instance owns its own set.
Imports WELNONO.THEMEPROCBSGEN
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports WELNONO.BRValidation

Namespace DAL_INTACCTS
Public Class DAL_BrokerMaster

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
    ''' The upper bound of 2 gives three slots, at indices 0 to 2.
    ''' </summary>
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    ''' <summary>
    ''' This starts as an empty ERRMSG element rather than Nothing.
    ''' </summary>
    Dim strerrmsg As String = "<ERRMSG></ERRMSG>"
    '----'BOC FOR MISCELLANEOUS----
    Dim strUnqID, strLogDtTime As String
    Dim strUsrID, strMnuID, strScrID As String
    Dim strLogDt As String
    Dim strOPRTN As String

    Dim objBSyGen As New clsTHEMEPROCBSGEN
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
