' Looks up one record by serial number through a stored procedure and returns it as XML. The one
' method puts a status code in slot 0 of a three-slot string array and the serialized dataset in
' slot 1, working through the shared fields colParam, colParamName and DSObj.
Imports System.Data
Imports System.Data.SqlClient
Imports THEMEPROCBSFRW.FRW.TTErrorHandler
Imports TTDataAccess.FRW.TTDataAccess
Imports System.Data.OleDb
Imports THEMEPROCBSFRW.FRW.CBS_Config

Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports System.xml.Xsl
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports WELNONO.THEMEPROCBSGEN
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports System.Runtime.Remoting
Namespace DAL_INTACCTS
Public Class DAL_GriReg


#Region "Variable Declaration Part"
    'variable declaration


    Private DSObj As DataSet

    Private dsOM As New DataSet
    Private strLang As String = "en-US"

    Dim p_Result As Integer

    Private intResult As Integer
    Private colParam As Collection
    Private colParamName As Collection
    Private ColnEntVar() As Collection
    Private strTName As String

    Private XMLSchema As String

    Private StrRet(2) As String
    Private StrLclRet(2) As String

    Private strerrmsg As String = "<ERRMSG></ERRMSG>"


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
    Dim ObjTTdll As New StrManip
    Dim objTheDll As New StrManip
    Dim objXMLMsg As New clsXMLMessage
    Dim objxml As New clsXMLMessage
    Dim objBConfg As New CBS_Config
    Dim objUnAuth As New TTUnAuthorized
    Dim objbr As New BRValidation.ClsBRValidation

#End Region

#Region "Subroutine & Functions"
    ''' <summary>
    ''' The strUnqID parameter hides the field of the same name, so the field is neither read nor
    ''' changed. Returns {"-1", xml, Nothing} when the first table has rows, otherwise {"0",
    ''' Nothing, Nothing}.
    ''' </summary>
    Public Function FuncCRT_sModViewGrireg(ByVal strUnqID As String, ByVal strSlNo As String, ByVal StrXml As String) As String()
        Dim strreturn As String()
        ReDim strreturn(2)
        Try
            ' Only &gt; and &lt; are unescaped. Other entities such as &amp; stay encoded. For
            ' example, "&lt;A&gt;" becomes "<A>".
            Dim strPayDet As String = Replace(StrXml, "&gt;", ">")
            strPayDet = Replace(strPayDet, "&lt;", "<")
            colParamName = New Collection
            colParamName.Add("@p_Slno")
            colParam = New Collection
            colParam.Add(strSlNo)
            ' Runs CRT_sViewSGrireg under the caller's unique ID with the serial number as the
            ' only value in colParam; the result replaces whatever DSObj held before.
            DSObj = objTxn.FuncSPRtnDS(strUnqID, "CRT_sViewSGrireg", colParam)
            If DSObj.Tables.Count > 0 Then
                ' Only the first table is tested, but the whole dataset is serialized, so any
                ' extra tables also reach the XML. For example, one table with two rows gives "-1"
                ' plus XML of both rows.
                If DSObj.Tables(0).Rows.Count > 0 Then
                    strreturn(0) = "-1"
                    strreturn(1) = objTDll.FnDSToXML(DSObj)
                Else
                    strreturn(0) = "0"
                End If
            Else
                strreturn(0) = "0"
            End If
            Return strreturn
        Catch ex As Exception
            ' A bare Throw passes the original exception on with its stack trace, including the
            ' one raised if the call returns Nothing and Tables is read.
            Throw
        End Try
    End Function
#End Region
End Class
End Namespace
