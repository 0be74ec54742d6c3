' Declares two data-access classes. DAL_SLPLRegister derives from MarshalByRefObject so it can be
' reached by reference across application domains, and apart from its fields it exposes only
' ScrXmlSchema, which stores and returns a schema string. DAL_Solatium's FnFtchSolatium puts a
' serial number into a parameter Collection, runs a stored procedure through the DAComCon helper
' and turns the resulting DataSet into XML with a StrManip helper. Its result is a three-slot
' string array whose first element reports whether any rows came back.
Imports THEMEPROCBSFRW.FRW.TTERRORS
Imports WELNONO.DAL_THEMEPROCBS
Imports THEMEPROCBSFRW.FRW.TTSeqCreator
Imports THEMEPROCBSFRW.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.TTDescription
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports TTDataAccess.FRW.TTDataAccess
Namespace INTACCTS.DAL
''' <summary>
''' Because this class inherits MarshalByRefObject, callers in another application domain work
''' through a proxy to this instance rather than a copy of it.
''' </summary>
Public Class DAL_SLPLRegister
    Inherits MarshalByRefObject
    Dim objTDll As New StrManip
#Region "Global Variables Declarations"
    Dim objBnkSys As New DAL_THEMEPROCBS.clsTHEMEPROCBS
    Private objTxn As New DAComCon
    ''' <summary>
    ''' Declared without New, so it stays Nothing until something assigns it.
    ''' </summary>
    Private objSeq As clsDAL_SeqCreator
    Private objXMLMsg As New clsXMLMessage
    Private objTTDepr As New StrManip
    Private ObjTTdll As New StrManip
    Private objTheDll As New StrManip
    Private DSObj As DataSet
    Private colResult() As Collection
    Private colParam As Collection
    Private colParamName As Collection
    Private intResult As Integer
    Private p_Result As Integer
    Private StrRet(2) As String
    Private StrLclRet(2) As String

    Private StrErrMsg As String
    Private XMLSchema As String
    Private strLang As String = "en-US" ' Added for passing languages to Bsygen.Dll
    Private ColnEntVar() As Collection
    Private strTName As String
    Private strUnqID As String
    Private strLogDtTime As String
    Private strUsrID As String
    Private strMnuID As String
    Private strScrID As String
    Private strLogDt As String
    Private strOPRTN As String

#End Region

#Region "Property Declarations"

    ''' <summary>
    ''' Passes straight through to the XMLSchema field: the setter stores any value unchanged,
    ''' including Nothing, and the getter returns it.
    ''' </summary>
    Public Property ScrXmlSchema() As String
        Get
            Return Me.XMLSchema
        End Get
        Set(ByVal value As String)
            Me.XMLSchema = value
        End Set
    End Property


#End Region
End Class

Public Class DAL_Solatium

#Region "Global Variable Declaration"
    Dim dsOM As New DataSet
    Dim strLang As String = "en-US"
    Dim p_Result As Integer
    Dim intResult As Integer
    Dim colParam As Collection
    Dim colParamName As Collection
    Dim ColnEntVar() As Collection
    Dim strTName As String
    Private StrErrMsg As String

    Dim XMLSchema As String
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    Dim strxmlstring As String ''for SAVE,UPDATE,DELETE.


    Dim strUnqID As String
    Dim strLogDtTime As String
    Dim strUsrID As String
    Dim strMnuID As String
    Dim strScrID As String
    Dim strLogDt As String
    Dim strOPRTN As String

    Dim objBSyGen As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim DSObj As DataSet
    Dim objdb As New DataAccess
    Dim objTxn As New DAComCon
    Private objTTDepr As New StrManip
    Dim objTDll As New StrManip
    Private objXMLMsg As New clsXMLMessage

    'Added for Usage of STATIC PROPERTIES in the mentioned CBS_Config.dll
    Private objBConfg As New CBS_Config
    'Added for UnAuthorized Process Creator
    Private objUnAuth As New TTUnAuthorized
    Private objbr As New BRValidation.ClsBRValidation
#End Region
    ''' <summary>
    ''' Returns {"-1", XML, Nothing} when the procedure's first table has rows and {"0", Nothing,
    ''' Nothing} otherwise; element 1 is set only in the first case.
    ''' </summary>
    Public Function FnFtchSolatium(ByVal uniqueid As String, ByVal Slno As String) As String()
        Dim StrRetSum(2) As String
        Try
            ' colParam and DSObj are instance fields, so each call replaces the parameters and
            ' result set left by the previous call.
            colParam = New Collection
            colParam.Add(Slno)
            DSObj = objTxn.FuncSPRtnDS(uniqueid, "HO_sFtchSolatium", colParam)
            ' Checking the table count first stops Tables(0) from being read when the procedure
            ' returns no result set.
            If DSObj.Tables.Count > 0 Then
                If DSObj.Tables(0).Rows.Count > 0 Then
                    StrRetSum(0) = "-1"
                    StrRetSum(1) = objTDll.FnDSToXML(DSObj)
                Else
                    StrRetSum(0) = "0"
                End If
            Else
                StrRetSum(0) = "0"
            End If
            Return StrRetSum
        Catch ex As Exception
            ' Throw with no argument rethrows the same exception and keeps its original stack
            ' trace.
            Throw
        End Try
    End Function
End Class
End Namespace
