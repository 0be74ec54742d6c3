' Declares a data-access class made up only of fields: a working dataset, legacy collections,
' log-context strings and helper objects for stored-procedure calls, string and XML handling,
' configuration and validation.
Imports System.Data
Imports System.Data.SqlClient
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports TTDataAccess.FRW.TTDataAccess
Imports System.Data.OleDb
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports System.xml.Xsl
Imports THEMEPROCBSFRW.FRW.TTSeqCreator
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports WELNONO.THEMEPROCBSGEN
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports System.Runtime.Remoting
Namespace DAL_INTACCTS
Public Class DAL_FileReviewAbove15lakhs

#Region "Variable Declaration Part"

   
    Private DSObj As DataSet

    Private dsOM As New DataSet
    Private strLang As String = "en-US"

    Dim p_Result As Integer

    Private intResult As Integer
    ''' <summary>
    ''' These are Visual Basic Collection objects, whose items are indexed from 1.
    ''' </summary>
    Private colParam As Collection
    Private colParamName As Collection
    ''' <summary>
    ''' An array of collections declared without bounds, so it is Nothing until ReDim or assignment.
    ''' </summary>
    Private ColnEntVar() As Collection
    Private strTName As String

    Private XMLSchema As String

    ''' <summary>
    ''' Three slots each, indices 0 through 2.
    ''' </summary>
    Private StrRet(2) As String
    Private StrLclRet(2) As String

    ''' <summary>
    ''' Reading this before any assignment gives an empty ERRMSG element, not Nothing.
    ''' </summary>
    Private strerrmsg As String = "<ERRMSG></ERRMSG>"

    Private strUnqID As String
    Private strLogDtTime As String
    Private strUsrID As String
    Private strMnuID As String
    Private strScrID As String
    Private strLogDt As String
    Private strOPRTN As String


    ''' <summary>
    ''' Built once per instance by the field initializers; instances do not share them.
    ''' </summary>
    Dim objBSyGen As New THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim objdb As New TTDataAccess.FRW.TTDataAccess.DataAccess
    Dim objTxn As New TTDataAccess.FRW.TTDataAccess.DAComCon
    Dim objTTDepr As New StrManip
    Dim objTDll As New StrManip
    Dim ObjTTdll As New StrManip
    Dim objTheDll As New StrManip
    Dim objXMLMsg As New clsXMLMessage
    Dim objxml As New clsXMLMessage
    Dim objBConfg As New CBS_Config

    Dim objUnAuth As New TTUnAuthorized
    Dim objbr As New BRValidation.ClsBRValidation

#End Region

End Class
End Namespace
