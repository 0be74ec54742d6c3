' Fetches one uniform record through a stored procedure and returns it as XML in a string array.
' FnFtchUniform builds a one-item parameter collection and runs the procedure via objTxn. It then
' converts the resulting dataset with objTDll.FnDSToXML. The colParam and DSObj fields are
' overwritten on each call.
Imports System.Data
Imports System.Data.OleDb
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports TTDataAccess.FRW.TTDataAccess.DataAccess
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports System.Xml
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized


Namespace INTACCTS.DAL
Public Class DAL_Uniforms
    Dim DSObj As DataSet
    Dim dsOM As New DataSet
    Dim strLang As String = "en-US"
    Dim p_Result As Int32
    Dim intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar() As Collection
    Dim strTName As String
    Dim StrErrMsg As String
    Dim XMLSchema As String

    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    Dim strxmlstring As String
    Dim strUnqID, strLogDtTime, strUsrID, strMnuID, strScrID, strLogDt As String
    Dim strOPRTN As String
    Dim objBSyGen As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim objdb As New DataAccess
    Dim objTxn As New DAComCon
    Dim objTTDepr As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip()
    Dim objTDll As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip()
    Dim objXMLMsg As New THEMEPROCBSFRW.FRW.TTXMLMessage.clsXMLMessage
    Dim objBConfg As New CBS_Config()
    Dim objUnAuth As New TTUnAuthorized()
    Dim objbr As New BRValidation.ClsBRValidation

    ''' <summary>
    ''' The result holds three slots. Slot 0 is "-1" when the first table has rows, with slot 1
    ''' holding the XML. Otherwise slot 0 is "0" and slot 1 stays Nothing. Slot 2 is never set.
    ''' </summary>
    Public Function FnFtchUniform(ByVal uniqueid As String, ByVal Slno As String) As String()
        Dim strRetVal(2) As String
        Try
            colParam = New Collection
            colParam.Add(Slno)
            ' uniqueid is passed through as the first argument; Slno is the only stored procedure
            ' parameter.
            DSObj = objTxn.FuncSPRtnDS(uniqueid, "HO_sFtchUniform", colParam)
            ' A dataset with no tables is reported the same as one with an empty first table.
            If DSObj.Tables.Count > 0 Then
                If DSObj.Tables(0).Rows.Count > 0 Then
                    strRetVal(0) = "-1"
                    strRetVal(1) = objTDll.FnDSToXML(DSObj)
                Else
                    strRetVal(0) = "0"
                End If
            Else
                strRetVal(0) = "0"
            End If

            Return strRetVal
        Catch ex As Exception
            Throw
        End Try
    End Function

End Class
End Namespace
