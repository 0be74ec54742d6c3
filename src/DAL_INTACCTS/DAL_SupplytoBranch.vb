' Declares the per-instance state of DAL_SupplytoBranch: the working DataSets, the parameter
' collections, the fixed-size return arrays, the temporary log and user fields, and the framework
' helper objects. Every field declared As New is built when the class is instantiated. Each
' DAL_SupplytoBranch therefore owns its own data-access, transaction, string-handling, XML,
' configuration, authorization and validation objects, and two instances share none of them.
Imports System.xml.XPath
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW
Imports THEMEPROCBSFRW.FRW
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports THEMEPROCBSFRW.FRW.DBUtility
Imports THEMEPROCBSFRW.FRW.DataDictionaryManager
Namespace DAL_INTACCTS
Public Class DAL_SupplytoBranch
    Private DSObj As DataSet
    Private dsOM As New DataSet
    Private strLang As String = "en-US"
    Private p_Result As Integer
    Private intResult As Integer
    Private colParam As Collection
    Private colParamName As Collection
    ''' <summary>
    ''' This array is declared without bounds, so it stays Nothing until a ReDim sizes it.
    ''' </summary>
    Private ColnEntVar() As Collection
    Private strTName As String
    Private XMLSchema As String
    ''' <summary>
    ''' An upper bound of 2 gives three slots, indexes 0 to 2. StrLclRet below has the same shape.
    ''' </summary>
    Private StrRet(2) As String
    Private StrLclRet(2) As String
    Dim strerrmsg As String = "<ERRMSG></ERRMSG>"
    '----------------Temperorly Storing-------------
    Dim strUnqID As String
    Dim strLogDtTime As String
    Dim strUsrID As String
    Dim strMnuID As String
    Dim strScrID As String
    Dim strLogDt As String
    Dim strOPRTN As String

    '*****************Add CLS DECLARATION****************
    Private objBSyGen As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Private objdb As New TTDataAccess.FRW.TTDataAccess.DataAccess
    Private objTxn As New TTDataAccess.FRW.TTDataAccess.DAComCon

    Private objTTDepr As New FRW.TTDeveloper.StrManip
    Private objTDll As New FRW.TTDeveloper.StrManip
    Private ObjTTdll As New FRW.TTDeveloper.StrManip
    Private objTheDll As New FRW.TTDeveloper.StrManip
    Private objXMLMsg As New FRW.TTXMLMessage.clsXMLMessage
    Private objxml As New FRW.TTXMLMessage.clsXMLMessage
    Private objBConfg As New FRW.CBS_Config.CBS_Config
    Private objUnAuth As New FRW.TTUnAuthorized.TTUnAuthorized
    Private objbr As New WELNONO.BRValidation.ClsBRValidation

End Class
End Namespace
