' Fetches one record by serial number through a stored procedure and returns it as XML inside a
' three-slot string array. The method fills the instance fields colParam and DSObj on each call,
' so each call replaces the dataset left by the previous one. The status in slot 0 tells the
' caller whether slot 1 holds data.
Imports WELNONO.THEMEPROCBSGEN
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports WELNONO.BRValidation

Namespace INTACCTS.DAL
Public Class DAL_EducationAid
    Dim DSObj As DataSet
    Private dsOM As New DataSet
    Dim strLang As String = "en-US"
    '-------------------------------------------------------------------------
    Private p_Result As Integer
    Private intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar() As Collection
    Dim strTName As String
    Private StrErrMsg As String
    Private XMLSchema As String
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    Dim strxmlstring As String
    '----'BOC FOR MISCELLANEOUS----
    Dim strUnqID, strLogDtTime As String
    Dim strUsrID, strMnuID, strScrID As String
    Dim strLogDt As String
    Dim strOPRTN As String
    'EOC FOR MISCELLANEOUS

    Dim objBSyGen As New clsTHEMEPROCBSGEN
    Dim objdb As New DataAccess
    Dim objTxn As New DAComCon
    Dim objTTDepr As New StrManip
    Dim objTDll As New StrManip
    Dim objXMLMsg As New clsXMLMessage
    Dim objBConfg As New CBS_Config
    Dim objUnAuth As New TTUnAuthorized
    Dim objbr As New ClsBRValidation
    ''' <summary>
    ''' The procedure name and the single parameter are passed to the transaction helper along with
    ''' uniqueid. Slot 0 is "-1" when rows come back and "0" otherwise. Slot 2 is never set.
    ''' </summary>
    Public Function FnFtchEduAid(ByVal uniqueid As String, ByVal Slno As String) As String()
        Dim strRslt(2) As String
        Try
            ' A new collection is created on each call, so parameters from an earlier call are not
            ' carried over.
            colParam = New Collection
            colParam.Add(Slno)
            DSObj = objTxn.FuncSPRtnDS(uniqueid, "Ho_sFtchEduAid", colParam)
            ' This check keeps Tables(0) from being read on a dataset that has no tables. A first
            ' table with zero rows also ends in "0", and slot 1 is left as Nothing.
            If DSObj.Tables.Count > 0 Then
                If DSObj.Tables(0).Rows.Count > 0 Then
                    ' For example, one matching row returns {"-1", xml of the dataset, Nothing},
                    ' while no row returns {"0", Nothing, Nothing}.
                    strRslt(0) = "-1"
                    strRslt(1) = objTDll.FnDSToXML(DSObj)
                Else
                    strRslt(0) = "0"
                End If
            Else
                strRslt(0) = "0"
            End If
            Return strRslt
        Catch ex As Exception
            ' A bare Throw rethrows the same exception and keeps its original stack trace.
            Throw
        End Try
    End Function
End Class
End Namespace
