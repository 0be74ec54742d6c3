' Fetches a record by serial number through the Ho_sFtchEduLon stored procedure and returns it as
' XML together with a status code. The one method refills the shared colParam and DSObj fields on
' each call.
Imports System.Data
Imports System.Data.SqlClient
Imports WELNONO.THEMEPROCBSGEN
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized

Namespace INTACCTS.DAL
Public Class DAL_Educationlon

#Region "Variable Declaration Part"

    Private DSObj As DataSet
    Private dsOM As New DataSet
    Private strLang As String = "en-US"
    Dim p_Result As Integer
    Private intResult As Integer
    Private colParam As Collection
    Private colParamName As Collection
    Private ColnEntVar() As Collection
    Private strTName As String
    Private StrErrMsg As String

    Private XMLSchema As String

    Private StrRet(2) As String
    Private StrLclRet(2) As String

    Private strxmlstring As String

    Private strUnqID As String
    Private strLogDtTime As String
    Private strUsrID As String
    Private strMnuID As String
    Private strScrID As String
    Private strLogDt As String
    Private strOPRTN As String

    Dim objBSyGen As New THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim objdb As New TTDataAccess.FRW.TTDataAccess.DataAccess
    Dim objTxn As New TTDataAccess.FRW.TTDataAccess.DAComCon
    Dim objTTDepr As New StrManip
    Dim objTDll As New StrManip
    Dim objXMLMsg As New clsXMLMessage
    Dim objBConfg As New CBS_Config
    Dim objUnAuth As New TTUnAuthorized
    Dim objbr As New BRValidation.ClsBRValidation
#End Region

#Region "Subroutine & functions"
    ''' <summary>
    ''' Returns a three-slot array: {"-1", xml, Nothing} when the first table has at least one row,
    ''' otherwise {"0", Nothing, Nothing}.
    ''' </summary>
    Public Function FnFtchEduAid(ByVal uniqueid As String, ByVal Slno As String) As String()
        Dim strproc As String()
        ReDim strproc(2)
        Try
            ' A fresh collection per call, holding only the serial number; no parameter names are
            ' supplied.
            colParam = New Collection
            colParam.Add(Slno)
            ' DSObj is replaced on each call, so it keeps only the latest result.
            DSObj = objTxn.FuncSPRtnDS(uniqueid, "Ho_sFtchEduLon", colParam)
            If DSObj.Tables.Count > 0 Then
                ' Only table 0 is tested, yet the whole dataset is serialized. E.g. a Slno
                ' matching one row gives slot 0 = "-1" and slot 1 = XML of that row.
                If DSObj.Tables(0).Rows.Count > 0 Then
                    strproc(0) = "-1"
                    strproc(1) = objTDll.FnDSToXML(DSObj)

                Else
                    strproc(0) = "0"
                End If
            Else
                strproc(0) = "0"
            End If
            Return strproc
        Catch ex As Exception  ' handled generic exceptions
            ' Rethrows the original exception with its stack trace; nothing is logged or
            ' converted.
            Throw
        End Try
    End Function
#End Region

End Class
End Namespace
