' Fetches top-score rows for a serial number through a stored procedure and returns them as XML
' inside a status array. FnFtchTopScr puts Slno into a new parameter collection and has the
' transaction helper run HO_sFtchTopScr, which returns a DataSet. It then converts that DataSet to
' XML with a StrManip helper. The parameter collection and the result DataSet are instance fields
' that each call overwrites, so two simultaneous calls on one instance would share them.
Imports System.Xml
Imports System.xml.XPath
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW
Imports THEMEPROCBSFRW.FRW
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports THEMEPROCBSFRW.FRW.DataDictionaryManager
Imports THEMEPROCBSFRW.FRW.DBUtility

Namespace INTACCTS.DAL
Public Class DAL_Topscores

    Private DSObj As DataSet
    Private dsOM As New DataSet
    Private strLang As String = "en-US"
    Private p_Result As Integer
    Private intResult As Integer
    Private colParam As Collection
    Private colParamName As Collection
    Private ColnEntVar() As Collection
    Private strTName As String
    Private StrErrMsg As String
    Private XMLSchema As String
    Private StrRet(2) As String
    Private StrLclRet(2) As String
    Dim strxmlstring As String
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
    Private objXMLMsg As New FRW.TTXMLMessage.clsXMLMessage

    Private objBConfg As New FRW.CBS_Config.CBS_Config
    Private objUnAuth As New FRW.TTUnAuthorized.TTUnAuthorized
    Private objbr As New WELNONO.BRValidation.ClsBRValidation

    ''' <summary>
    ''' Returns a three-slot array. Slot 0 is "-1" when the first table has rows, and slot 1 then
    ''' holds the XML of the whole DataSet. Slot 0 is "0" when no table comes back or the first
    ''' table is empty, and slot 1 stays Nothing. Slot 2 is not assigned on any path. For example,
    ''' one table with 5 rows gives {"-1", xml, Nothing}.
    ''' </summary>
    Public Function FnFtchTopScr(ByVal uniqueid As String, ByVal Slno As String) As String()
        Dim StrRtn(2) As String
        Try
            colParam = New Collection
            colParam.Add(Slno)
            ''------- Accepts Two Arguments SPname and Collection object -----
            DSObj = objTxn.FuncSPRtnDS(uniqueid, "HO_sFtchTopScr", colParam)
            If DSObj.Tables.Count > 0 Then
                If DSObj.Tables(0).Rows.Count > 0 Then
                    StrRtn(0) = "-1"
                    StrRtn(1) = objTDll.FnDSToXML(DSObj)
                Else
                    StrRtn(0) = "0"
                End If
            Else
                StrRtn(0) = "0"
            End If
            Return StrRtn
        Catch Excep As Exception
            ' Failures propagate as exceptions and are not reported through StrRtn.
            Throw
        End Try
    End Function
End Class
End Namespace
