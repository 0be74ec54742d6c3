' Declares the per-instance state of DAL_TRANIND: the DataSets, the parameter collections, the
' fixed-size return arrays, the temporary log fields and the framework helpers. Fields with As New
' are constructed together with each DAL_TRANIND. Every instance therefore holds separate
' data-access, transaction, string-handling, XML, configuration and validation objects.
Imports System.xml.XPath
Imports THEMEPROCBSFRW
Imports THEMEPROCBSFRW.FRW
Imports TTDataAccess.FRW.TTDataAccess

Namespace DAL_INTACCTS
Public Class DAL_TRANIND
    Private DSObj As DataSet
    Private dsOM As New DataSet
    Private strLang As String = "en-US"
    Private p_Result As Integer
    Private intResult As Integer
    Private colParam As Collection
    Private colParamName As Collection
    ''' <summary>
    ''' This array has no bounds, so it is Nothing until a ReDim sizes it.
    ''' </summary>
    Private ColnEntVar() As Collection
    Private strTName As String
    Private XMLSchema As String
    Private StrRet(2) As String
    Private StrLclRet(2) As String
    ''' <summary>
    ''' Starts as an empty ERRMSG element rather than Nothing, so the field is well-formed XML
    ''' before anything fills it.
    ''' </summary>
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
