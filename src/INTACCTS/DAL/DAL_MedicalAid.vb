' Runs the HO_sFtchMedAid routine for one serial number through objTxn.FuncSPRtnDS and returns the
' rows as XML with a status flag. The rest of the class is working fields and helper objects
' created per instance. DSObj and colParam are fields overwritten by each call, so one instance
' should serve one call at a time.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data
Imports WELNONO.THEMEPROCBSGEN
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports WELNONO.DAL_THEMEPROCBS
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Namespace INTACCTS.DAL
Public Class DAL_MedicalAid


#Region "Intially declare the variables"
    Dim DSObj As DataSet
    Dim dsOM As New DataSet
    Dim strLang As String = "en-US"
    Dim p_Result As Integer
    Dim intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar As Collection()
    Dim strTName As String
    Dim StrErrMsg As String
    Dim XMLSchema As String
    Dim StrRet(2), StrLclRet(2) As String
    Dim strxmlstring As String
    Private strUnqID As String
    Private strLogDtTime As String
    Private strUsrID As String
    Private strMnuID As String
    Private strScrID As String
    Private strLogDt As String
    Private strOPRTN As String
    '-- Business layer object used for General functions for SystemYs
    Dim objBSyGen As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim objdb As New DataAccess
    Dim objTxn As New DAComCon
    Dim objTTDepr As New StrManip
    Dim objTDll As New StrManip
    Dim objXMLMsg As New clsXMLMessage
    Dim objBConfg As New CBS_Config
    Dim objUnAuth As New TTUnAuthorized
    Dim objbr As New WELNONO.BRValidation.ClsBRValidation
#End Region

    ''' <summary>
    ''' Index 0 is "-1" with the XML at index 1 when the first table has rows. It is "0" when there
    ''' are no tables or no rows, and index 1 then stays Nothing. This is the reverse of
    ''' FuncCUS_sSelCheckSum's flags. Example: one row gives {"-1", xml, Nothing}.
    ''' </summary>
    Public Function FnFtchMedAid(ByVal uniqueid As String, ByVal Slno As String) As String()
        Dim StrRtn(2) As String
        Try
            colParam = New Collection
            colParam.Add(Slno)
            ' Slno is the only parameter, and the result replaces whatever DSObj held from an
            ' earlier call.
            DSObj = objTxn.FuncSPRtnDS(uniqueid, "HO_sFtchMedAid", colParam)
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
        Catch ex As Exception
            Throw
        End Try
    End Function

End Class
End Namespace
