' Declares a remotable data-access class that holds helper objects, a working dataset, parameter
' collections, status and message fields, log-context strings and an XmlSchema property.
Imports System.Data
Imports System.Data.SqlClient
Imports THEMEPROCBSFRW.FRW.TTDeveloper
Imports THEMEPROCBSFRW.FRW.TTFunc_Proc
Imports TTDataAccess.FRW
Imports TTDataAccess.FRW.TTDataAccess
Imports THEMEPROCBSFRW.FRW
Imports THEMEPROCBSFRW.FRW.CBS_Config
Imports THEMEPROCBSFRW.FRW.TTSeqCreator
Imports THEMEPROCBSFRW.FRW.TTXMLMessage
Imports THEMEPROCBSFRW.FRW.TTUnAuthorized
Imports THEMEPROCBSFRW.FRW.BRFunc_Proc
Imports System.xml
Imports System.Xml.XPath
Imports WELNONO.DAL_THEMEPROCBS
Imports WELNONO.THEMEPROCBSGEN
Imports System.Math
Imports System.Runtime.Remoting
Namespace INTACCTS.DAL
''' <summary>
''' Inheriting MarshalByRefObject lets a remoting client in another application domain call an
''' instance by reference through a proxy.
''' </summary>
Public Class DAL_FileRevReg : Inherits MarshalByRefObject

    Private objTDll As New StrManip
    Dim objBnkSys As New WELNONO.DAL_THEMEPROCBS.clsTHEMEPROCBS
    Dim objTxn As New DAComCon
    ''' <summary>
    ''' Declared without New, so it is Nothing until assigned.
    ''' </summary>
    Dim objSeq As clsDAL_SeqCreator
    Dim objXMLMsg As New clsXMLMessage
    Dim objTTDepr As New StrManip
    Dim ObjTTdll As New StrManip
    Dim objTheDll As New StrManip

    Private DSObj As DataSet

    Private colResult() As Collection
    Private colParam As Collection
    Private colParamName As Collection

    Private intResult As Integer
    Private p_Result As Integer
    ''' <summary>
    ''' Upper bound 2: three slots each, indices 0 to 2.
    ''' </summary>
    Private StrRet(2) As String


    Private StrLclRet(2) As String
    Private StrErrMsg As String
    Private XMLSchema As String

    Private strLang As String = "en-US"

    ''' <summary>
    ''' Unbounded array, Nothing until ReDim or assignment.
    ''' </summary>
    Private ColnEntVar() As Collection
    Private strTName As String

    Private strUnqID As String
    Private strLogDtTime As String
    Private strUsrID As String
    Private strMnuID As String
    Private strScrID As String
    Private strLogDt As String
    Private strOPRTN As String


#Region "Property"
    'Property is used to set and get the value for XmlSchema
    Public Property ScrXmlSchema() As String
        Get
            Return XMLSchema
        End Get
        Set(ByVal Value As String)
            ' Stores the value as given, without checks; the getter returns Nothing until it is
            ' first set.
            XMLSchema = Value
        End Set
    End Property
#End Region

End Class
End Namespace
