' Declares instance state for a data access class with no methods or properties: data sets, result
' and parameter holders, string fields, and helper objects from the shared framework, message and
' business libraries. Dim at class level makes each field Private. Fields declared with New get
' their objects when an instance is constructed, and the others remain Nothing or zero until
' assigned.
Imports System.Data.SqlClient
Imports System.Data
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports TTDataAccess.FRW.TTSeqCreator
Imports WELNONO.BRValidation
Imports THEMEPROCBS.MessageCore
Imports WELNONO.THEMEPROCBSGEN

Namespace DAL_INTACCTS
    Public Class DAL_ScripMaster
        Dim DSObj As DataSet

        Dim dsOM As New DataSet
        ''' <summary>
        ''' Starts as the culture name en-US for each instance.
        ''' </summary>
        Dim strLang As String = "en-US"
        Dim p_Result, intResult As Integer
        Dim colParam, colParamName As Collection
        ''' <summary>
        ''' Unsized array of Collection that needs ReDim before use.
        ''' </summary>
        Dim ColnEntVar() As Collection
        Dim strTName, XMLSchema As String
        ''' <summary>
        ''' Both arrays hold three strings, at indices 0 to 2.
        ''' </summary>
        Dim StrRet(2), StrLclRet(2) As String
        ''' <summary>
        ''' Holds an ERRMSG element with no content until reassigned.
        ''' </summary>
        Dim strerrmsg As String = "<ERRMSG></ERRMSG>"
        Dim strUnqID, strLogDtTime As String
        Dim strUsrID, strMnuID, strScrID, strLogDt, strOPRTN As String
        Dim objBSyGen As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
        Dim objdb As New TTDataAccess.FRW.TTDataAccess.DataAccess
        Dim objTxn As New TTDataAccess.FRW.TTDataAccess.DAComCon

        Dim objTTDepr As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip
        Dim objTDll As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip
        Dim ObjTTdll As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip
        Dim objTheDll As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip
        Dim objXMLMsg As New THEMEPROCBSFRW.FRW.TTXMLMessage.clsXMLMessage
        Dim objxml As New THEMEPROCBSFRW.FRW.TTXMLMessage.clsXMLMessage
        Dim objBConfg As New THEMEPROCBSFRW.FRW.CBS_Config.CBS_Config
        Dim objUnAuth As New THEMEPROCBSFRW.FRW.TTUnAuthorized.TTUnAuthorized
        Dim objbr As New WELNONO.BRValidation.ClsBRValidation
    End Class
End Namespace
