' Holds per-instance state for a data-access class: datasets, parameter collections, return
' arrays, and helper objects created with New for each instance. The only member, ScrXmlSchema,
' stores a string in the XMLSchema field and returns it unchanged.
Imports System.Data
Imports System.Data.SqlClient
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports TTDataAccess.FRW.TTDataAccess.DataAccess
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized


Public Class DALINTAcctMaster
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
    ''' <summary>
    ''' In VB a bound of 2 gives three slots, indices 0 to 1 to 2.
    ''' </summary>
    Dim StrRet(2) As String
    Dim StrLclRet(2) As String
    Dim strUnqID, strUsrID, strMnuID, strScrID As String
    Dim strLogDt As String
    Dim strOPRTN As String
    Dim strBusnsDt As String
    Dim strDatetime As String
    ''' <summary>
    ''' Each helper below is created on its own when the class is instantiated, so two instances
    ''' never share one.
    ''' </summary>
    Dim objBSyGen As New WELNONO.THEMEPROCBSGEN.clsTHEMEPROCBSGEN
    Dim objdb As New DataAccess
    Dim objTxn As New DAComCon
    Dim objTTDepr As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip()
    Dim objXMLMsg As New THEMEPROCBSFRW.FRW.TTXMLMessage.clsXMLMessage
    Dim objBConfg As New CBS_Config()
    Dim objUnAuth As New TTUnAuthorized()
    Dim objtll As New THEMEPROCBSFRW.FRW.TTDeveloper.StrManip()
    Dim objbr As New BRValidation.ClsBRValidation

#Region " Create Screen Controls XML "

    ''' <summary>
    ''' No parsing or validation; the getter returns exactly the last value set, or Nothing if never
    ''' set.
    ''' </summary>
    Public Property ScrXmlSchema() As String
        Get
            Return (XMLSchema)
        End Get
        Set(ByVal Value As String)
            XMLSchema = Value
        End Set
    End Property


#End Region

End Class
